Option Strict On
Option Explicit On

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ImageResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCultureValue As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Squirrel.Resources", GetType(ImageResources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Returns the culture used for all resource lookups using this strongly typed resource class.
    '''</summary>
    Friend ReadOnly Property ResourceCulture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCultureValue
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Sub SetResourceCulture(value As Global.System.Globalization.CultureInfo)
        resourceCultureValue = value
    End Sub

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap01() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520702978), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap02() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520702990), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap03() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703994), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap04() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703968), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap05() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703953), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap06() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703937), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap07() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703922), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap08() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703934), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap09() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703917), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap10() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703898), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap11() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703882), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap12() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703862), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ResourceBitmap13() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject(StringResolver.GetString(520703845), resourceCultureValue)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
End Module
