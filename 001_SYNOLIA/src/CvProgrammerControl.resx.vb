''' <summary>
''' Typed access to resources embedded in this assembly. The DebuggerNonUserCode attribute makes the
''' debugger step over these members by default.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend NotInheritable Class ProgrammerResources

    ''' <summary>
    ''' Created on the first call to GetResourceManager and reused for every later lookup.
    ''' </summary>
    Private Shared resourceMan As System.Resources.ResourceManager

    ''' <summary>
    ''' Stays Nothing until SetResourceCulture is called. A Nothing culture makes the
    ''' ResourceManager use the current thread's UI culture.
    ''' </summary>
    Private Shared resourceCulture As System.Globalization.CultureInfo

    ''' <summary>
    ''' Every useful member is Shared; this constructor does nothing.
    ''' </summary>
    Friend Sub New()
    End Sub

    ''' <summary>
    ''' Every GetResourceBytes function goes through this accessor, so the manager is built on the
    ''' first resource request of any kind, and later calls skip construction.
    ''' </summary>
    Friend Shared Function GetResourceManager() As System.Resources.ResourceManager
        ' The manager is built lazily, so the base name is looked up only when a resource is first
        ' requested.
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            ' The base name comes from StringResources.LookupString, and the manager searches this
            ' class's own assembly for it. The new manager is held in a local and only then stored
            ' in the shared field, so the field goes straight from Nothing to a finished instance.
            Dim temp As System.Resources.ResourceManager = New System.Resources.ResourceManager(StringResources.LookupString(1433209614), GetType(ProgrammerResources).Assembly)
            resourceMan = temp
        End If
        ' Nothing in the class ever sets resourceMan back to Nothing, so once the manager has been
        ' built, every later call returns that same instance.
        Return resourceMan
    End Function

    ''' <summary>
    ''' Returns whatever reference SetResourceCulture last stored, or Nothing if it was never
    ''' called.
    ''' </summary>
    Friend Shared Function GetResourceCulture() As System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    ''' <summary>
    ''' The culture set here applies to every later GetResourceBytes call, since each one passes
    ''' resourceCulture.
    ''' </summary>
    Friend Shared Sub SetResourceCulture(ByVal value As System.Globalization.CultureInfo)
        ' Passing Nothing here makes later lookups use the current thread's UI culture again.
        ' Nothing here validates or changes the value passed in.
        resourceCulture = value
    End Sub

    ''' <summary>
    ''' Each GetResourceBytes function fetches one named resource as a byte array. GetObject returns
    ''' Nothing for a name it cannot find, and that is passed back unchanged. A resource stored as
    ''' another type makes the CType cast throw InvalidCastException.
    ''' </summary>
    Friend Shared Function GetResourceBytes01() As Byte()
        ' The resource name is looked up again through StringResources.LookupString on every call,
        ' because this class does not cache it. If the requested culture has no entry for the
        ' name, ResourceManager falls back to less specific cultures, ending with the neutral
        ' resources.
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433172268), resourceCulture)
        ' CType turns a Nothing result into a Nothing array instead of throwing, so callers must
        ' check for Nothing before reading a length or bytes.
        Return CType(obj, Byte())
    End Function

    ''' <summary>
    ''' Works the same way as GetResourceBytes01. Each of these functions differs only in the
    ''' numeric key it passes to StringResources.LookupString.
    ''' </summary>
    Friend Shared Function GetResourceBytes02() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209618), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes03() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209824), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes04() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209806), resourceCulture)
        Return CType(obj, Byte())
    End Function

    ''' <summary>
    ''' Like its neighbours, this reads the shared resourceCulture at call time. A
    ''' SetResourceCulture call made between two fetches can therefore make them return bytes from
    ''' different cultures.
    ''' </summary>
    Friend Shared Function GetResourceBytes05() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209820), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes06() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209768), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes07() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209780), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes08() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209729), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes09() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209964), resourceCulture)
        Return CType(obj, Byte())
    End Function

    ''' <summary>
    ''' GetResourceManager is called afresh here rather than held in a local field, so even the
    ''' first call to any GetResourceBytes function builds the manager.
    ''' </summary>
    Friend Shared Function GetResourceBytes10() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209975), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes11() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209924), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes12() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209903), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes13() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209914), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes14() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209863), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes15() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209874), resourceCulture)
        Return CType(obj, Byte())
    End Function

    ''' <summary>
    ''' The key passed here is distinct from every other key in this class. That does not guarantee
    ''' the strings it resolves to are distinct, so two functions could fetch the same resource.
    ''' </summary>
    Friend Shared Function GetResourceBytes16() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210109), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes17() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210056), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes18() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210067), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes19() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210046), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes20() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433209993), resourceCulture)
        Return CType(obj, Byte())
    End Function

    ''' <summary>
    ''' The bytes come straight from GetObject with no copy made in this class, so whether a caller
    ''' gets a fresh array depends on the ResourceManager.
    ''' </summary>
    Friend Shared Function GetResourceBytes21() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210004), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes22() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210239), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes23() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210187), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes24() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210199), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes25() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210146), resourceCulture)
        Return CType(obj, Byte())
    End Function

    ''' <summary>
    ''' Adding another resource means repeating this pattern with a new key. Existing callers are
    ''' unaffected because each function resolves its own name independently.
    ''' </summary>
    Friend Shared Function GetResourceBytes26() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210125), resourceCulture)
        Return CType(obj, Byte())
    End Function

    Friend Shared Function GetResourceBytes27() As Byte()
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433210137), resourceCulture)
        ' This is the last accessor. An InvalidCastException here, like in the others, means the
        ' stored resource is not a byte array, not that the name lookup failed.
        Return CType(obj, Byte())
    End Function
End Class
