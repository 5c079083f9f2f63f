'''<summary>
'''    A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend NotInheritable Class ImageResources3

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
    End Sub

    '''<summary>
    '''    Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Shared Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New PlaceholderResourceManager(StringResources.LookupString(1433219336), GetType(ImageResources3).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''    Returns the culture used for resource lookups.
    '''</summary>
    Friend Shared Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''    Overrides the current thread's CurrentUICulture property for all
    '''    resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Shared Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap001() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219345), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap002() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219556), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap003() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219575), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap004() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219530), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap005() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219549), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap006() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219536), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap007() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219491), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap008() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219510), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap009() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219465), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap010() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219484), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap011() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219695), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap012() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219682), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap013() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219701), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap014() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219656), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap015() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219675), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap016() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219630), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap017() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219617), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap018() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219636), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap019() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219591), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap020() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219610), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap021() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219816), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap022() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219832), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap023() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219778), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap024() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219751), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap025() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219765), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap026() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219715), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap027() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219728), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap028() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219937), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap029() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219918), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap030() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219929), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap031() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219901), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap032() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219845), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap033() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219858), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap034() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220093), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap035() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220045), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap036() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220056), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap037() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220006), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap038() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220020), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap039() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219970), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap040() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219985), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap041() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220218), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap042() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220163), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap043() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220140), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap044() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220158), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap045() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220105), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap046() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220119), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap047() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220325), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap048() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220339), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap049() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220317), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap050() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220268), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap051() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220278), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap052() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220230), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap053() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220244), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap054() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220452), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap055() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220468), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap056() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220420), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap057() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220398), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap058() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220408), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap059() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220359), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap060() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220373), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap061() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220605), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap062() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220549), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap063() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220525), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap064() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220536), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap065() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220481), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap066() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220714), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap067() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220686), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap068() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220697), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap069() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220644), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap070() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220623), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap071() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220634), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap072() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220862), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap073() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220807), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap074() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220818), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap075() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220797), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap076() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220746), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap077() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220759), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap078() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220989), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap079() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220953), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap080() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220927), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap081() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433220869), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap082() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221099), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap083() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221105), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap084() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221037), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap085() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221043), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap086() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221017), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap087() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221247), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap088() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221188), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap089() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221161), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap090() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221132), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap091() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221359), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap092() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221362), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap093() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221333), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap094() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221302), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap095() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221278), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap096() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221475), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap097() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221492), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap098() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221462), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap099() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221388), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap100() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221402), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap101() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221609), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap102() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221624), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap103() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221574), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap104() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221589), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap105() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221539), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap106() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221555), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap107() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221505), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap108() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221743), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap109() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221757), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap110() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221706), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap111() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221720), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap112() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221668), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap113() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221637), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap114() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221862), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap115() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221832), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap116() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221802), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap117() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221772), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap118() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221786), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap119() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221992), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap120() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222006), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap121() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221956), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap122() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221970), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap123() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221920), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap124() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221902), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap125() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433221916), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap126() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222122), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap127() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222136), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap128() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222086), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap129() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222100), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap130() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222049), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap131() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222030), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap132() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222043), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap133() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222248), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap134() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222261), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap135() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222211), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap136() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222225), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap137() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222207), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap138() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222156), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap139() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222169), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap140() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222375), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap141() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222389), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap142() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222339), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap143() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222352), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap144() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222333), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap145() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222282), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap146() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222295), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap147() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222501), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap148() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222515), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap149() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222465), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap150() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222447), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap151() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222460), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap152() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222410), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap153() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222424), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap154() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222630), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap155() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222644), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap156() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222593), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap157() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222575), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap158() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222589), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap159() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222539), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap160() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222553), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap161() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222759), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap162() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222773), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap163() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222722), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap164() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222703), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap165() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222716), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap166() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222665), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap167() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222678), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap168() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222883), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap169() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222897), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap170() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222879), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap171() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222829), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap172() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222843), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap173() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222793), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap174() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222807), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap175() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223013), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap176() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223027), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap177() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222977), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap178() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222959), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap179() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222973), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap180() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222923), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap181() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433222937), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap182() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223143), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap183() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223152), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap184() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223134), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap185() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223084), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap186() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223098), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap187() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223048), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap188() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223062), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap189() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215076), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap190() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215090), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap191() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215040), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap192() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215022), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap193() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215036), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap194() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433214986), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap195() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433214999), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap196() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215204), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap197() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215218), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap198() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215168), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap199() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215150), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap200() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215163), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap201() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215112), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap202() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215125), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap203() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215329), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap204() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215310), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap205() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215323), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap206() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215272), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap207() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215285), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap208() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215234), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap209() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215471), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap210() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215484), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap211() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215433), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap212() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215446), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap213() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215395), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap214() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215408), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap215() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215389), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap216() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215594), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap217() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215607), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap218() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215556), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap219() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215569), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap220() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215550), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap221() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215499), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap222() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215512), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap223() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215719), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap224() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215734), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap225() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215685), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap226() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215700), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap227() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215651), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap228() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215666), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap229() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215617), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap230() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215854), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap231() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215867), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap232() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215818), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap233() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215833), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap234() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215784), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap235() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215799), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap236() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215748), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap237() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215761), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap238() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215968), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap239() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215951), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap240() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215966), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap241() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215917), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap242() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215932), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap243() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215881), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap244() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433215894), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap245() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216098), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap246() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216079), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap247() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216092), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap248() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216041), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap249() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216054), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap250() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216003), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap251() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216016), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap252() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216251), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap253() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216200), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap254() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216213), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap255() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216164), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap256() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216179), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap257() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216130), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap258() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216145), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap259() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216382), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap260() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216326), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap261() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216338), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap262() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216318), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap263() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216269), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap264() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216284), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap265() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216491), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap266() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216506), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap267() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216457), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap268() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216472), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap269() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216423), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap270() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216438), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap271() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216389), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap272() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216404), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap273() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216611), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap274() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216626), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap275() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216577), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap276() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216592), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap277() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216575), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap278() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216526), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap279() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216538), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap280() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216742), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap281() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216757), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap282() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216732), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap283() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216675), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap284() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216650), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap285() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216657), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap286() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216888), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap287() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216863), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap288() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216806), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap289() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216781), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap290() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216790), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap291() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217023), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap292() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216966), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap293() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216932), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap294() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216909), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap295() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433216918), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap296() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217148), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap297() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217091), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap298() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217066), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap299() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217073), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap300() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217049), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap301() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217248), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap302() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217223), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap303() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217198), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap304() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217203), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap305() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217180), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap306() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217386), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap307() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217400), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap308() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217371), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap309() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217313), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap310() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217284), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap311() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217516), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap312() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217530), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap313() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217497), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap314() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217464), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap315() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217430), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap316() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217652), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap317() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217619), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap318() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217586), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap319() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217552), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap320() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217742), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap321() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217751), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap322() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217698), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap323() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217673), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap324() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217900), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap325() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217871), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap326() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217884), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap327() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217833), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap328() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217847), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap329() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217792), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap330() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218030), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap331() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218043), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap332() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217992), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap333() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217956), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap334() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433217923), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap335() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218175), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap336() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218124), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap337() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218137), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap338() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218086), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap339() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218099), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap340() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218048), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap341() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218283), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap342() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218297), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap343() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218246), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap344() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218259), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap345() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218209), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap346() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218191), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap347() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218204), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap348() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218409), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap349() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218422), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap350() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218371), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap351() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218384), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap352() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218338), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap353() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218305), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap354() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218528), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap355() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218503), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap356() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218516), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap357() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218465), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap358() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218446), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap359() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218459), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap360() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218667), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap361() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218683), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap362() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218635), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap363() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218650), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap364() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218601), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap365() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218617), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap366() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218569), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap367() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218585), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap368() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218788), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap369() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218804), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap370() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218756), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap371() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218771), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap372() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218722), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap373() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218738), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap374() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218689), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap375() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218915), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap376() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218929), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap377() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218904), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap378() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218854), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap379() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218868), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap380() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218843), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap381() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219042), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap382() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219038), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap383() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433219005), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap384() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433218969), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap385() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227389), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap386() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227340), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap387() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227352), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap388() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227322), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap389() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227273), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap390() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227287), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap391() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227493), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap392() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227508), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap393() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227459), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap394() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227474), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap395() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227452), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap396() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227398), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap397() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227408), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap398() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227642), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap399() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227593), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap400() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227608), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap401() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227559), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap402() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227574), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap403() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227523), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap404() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227536), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap405() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227773), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap406() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227720), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap407() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227734), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap408() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227684), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap409() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227699), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap410() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227650), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap411() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227664), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap412() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227903), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap413() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227854), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap414() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227868), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap415() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227819), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap416() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227833), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap417() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227783), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap418() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227798), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap419() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228005), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap420() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228020), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap421() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227971), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap422() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227986), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap423() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227937), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap424() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227919), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap425() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433227934), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap426() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228141), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap427() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228156), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap428() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228107), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap429() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228122), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap430() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228072), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap431() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228086), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap432() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228037), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap433() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228051), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap434() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228287), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap435() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228231), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap436() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228244), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap437() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228193), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap438() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228174), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap439() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228187), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap440() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228393), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap441() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228407), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap442() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228357), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap443() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228370), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap444() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228351), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap445() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228301), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap446() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228316), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap447() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228523), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap448() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228538), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap449() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228487), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap450() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228498), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap451() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228477), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap452() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228424), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap453() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228434), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap454() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228669), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap455() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228617), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap456() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228628), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap457() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228577), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap458() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228559), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap459() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228572), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap460() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228777), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap461() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228790), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap462() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228739), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap463() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228752), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap464() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228733), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap465() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228685), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap466() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228693), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap467() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228898), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap468() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228912), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap469() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228893), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap470() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228843), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap471() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228855), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap472() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228805), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap473() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228819), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap474() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229030), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap475() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229044), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap476() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229020), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap477() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228965), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap478() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228942), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap479() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433228951), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap480() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229152), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap481() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229129), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap482() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229137), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap483() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229113), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap484() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229057), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap485() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229290), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap486() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229299), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap487() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229279), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap488() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229231), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap489() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229240), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap490() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229189), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap491() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229202), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap492() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229439), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap493() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229387), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap494() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229400), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap495() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229348), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap496() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229361), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap497() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229342), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap498() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229547), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap499() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229560), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap500() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229513), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap501() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229526), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap502() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229474), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap503() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229455), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap504() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229468), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap505() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229672), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap506() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229681), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap507() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229662), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap508() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229611), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap509() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229624), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap510() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229573), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap511() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229586), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap512() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229823), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap513() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229772), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap514() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229785), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap515() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229734), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap516() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229747), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap517() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229696), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap518() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229932), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap519() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229945), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap520() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229894), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap521() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229907), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap522() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229887), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap523() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229836), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap524() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229849), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap525() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230054), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap526() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230066), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap527() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230047), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap528() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229996), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap529() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230009), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap530() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229957), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap531() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433229969), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap532() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230205), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap533() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230154), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap534() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230165), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap535() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230114), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap536() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230094), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap537() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230107), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap538() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230312), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap539() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230324), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap540() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230273), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap541() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230254), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap542() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230265), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap543() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230214), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap544() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230226), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap545() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230463), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap546() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230411), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap547() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230422), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap548() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230369), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap549() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230350), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap550() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230363), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap551() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230566), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap552() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230540), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap553() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230552), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap554() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230499), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap555() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230477), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap556() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230490), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap557() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230695), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap558() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230705), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap559() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230687), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap560() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230637), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap561() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230651), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap562() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230601), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap563() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230619), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap564() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230828), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap565() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230844), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap566() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230794), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap567() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230806), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap568() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230759), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap569() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230771), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap570() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230749), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap571() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230975), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap572() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230921), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap573() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230939), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap574() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230894), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap575() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230880), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap576() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230898), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap577() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230851), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap578() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230870), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap579() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231081), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap580() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231094), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap581() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231046), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap582() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231056), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap583() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231034), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap584() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433230980), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap585() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231214), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap586() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231221), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap587() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231168), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap588() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231139), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap589() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231111), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap590() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231125), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap591() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231330), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap592() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231302), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap593() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231273), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap594() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231286), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap595() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433231258), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap596() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223294), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap597() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223233), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap598() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223215), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap599() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223229), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap600() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223179), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap601() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223192), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap602() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223398), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap603() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223411), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap604() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223360), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap605() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223341), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap606() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223356), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap607() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223306), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap608() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223321), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap609() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223528), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap610() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223543), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap611() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223490), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap612() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223470), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap613() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223483), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap614() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223428), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap615() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223660), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap616() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223626), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap617() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223640), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap618() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223590), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap619() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223603), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap620() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223581), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap621() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223786), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap622() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223801), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap623() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223751), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap624() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223765), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap625() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223715), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap626() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223730), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap627() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223685), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap628() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223700), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap629() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223906), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap630() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223897), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap631() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223855), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap632() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223864), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap633() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223811), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap634() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223824), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap635() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224061), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap636() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224010), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap637() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224020), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''    Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared Function GetBitmap638() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223998), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function
End Class
