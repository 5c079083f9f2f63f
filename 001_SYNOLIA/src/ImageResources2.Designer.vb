Imports System

'''<summary>
'''  A strongly-typed resource module, for looking up localized bitmaps.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ImageResources2

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this module.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New PlaceholderResourceManager(StringResources.LookupString(1433223946), GetType(ImageResources2).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource module.
    '''</summary>
    Friend Sub SetResourceCulture(value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetBitmap1() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433223954), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap2() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224182), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap3() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224136), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap4() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433185077), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap5() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224155), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap6() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224098), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap7() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433185032), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap8() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224112), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap9() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224091), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap10() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224299), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap11() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224309), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap12() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224263), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap13() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224275), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap14() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224229), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap15() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224241), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap16() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224193), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap17() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224427), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap18() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224442), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap19() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224387), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap20() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224404), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap21() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224383), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap22() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224368), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap23() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224347), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap24() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224553), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap25() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224561), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap26() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224515), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap27() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224491), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap28() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224506), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap29() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224457), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap30() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224472), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap31() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224701), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap32() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224643), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap33() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224660), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap34() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224608), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap35() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224625), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap36() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224600), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap37() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224801), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap38() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224820), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap39() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224771), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap40() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224784), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap41() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224739), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap42() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433185057), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap43() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224758), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmap44() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.LookupString(1433224733), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function
End Module
