Option Strict On
Option Explicit On


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module ImageResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    Public SharedObject As Object

    '''<summary>
    '''  Retorna la instancia de ResourceManager almacenada en caché utilizada por esta clase.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TFMClient___Fenravan_Tfm.Resources", GetType(ImageResources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
    '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Byte[].
    '''</summary>
    Friend ReadOnly Property RawBytes() As Byte()
        Get
            Dim obj As Object = ResourceManager.GetObject("@cl24", resourceCulture)
            Return CType(obj, Byte())
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureE() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("@cl40", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureF() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("@cl41", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureG() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("@cl68", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureH() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("@cl70", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureJ() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("PictureJ", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureK() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("@cl75", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureL() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("@cl93", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureM() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("amr", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureN() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("newPiopBtton", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureO() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("NewView", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property PictureP() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("@sig", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ImageExtra() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("fus", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
End Module
