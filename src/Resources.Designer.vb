Option Strict On
Option Explicit On



'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
Namespace My.Resources
<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")> _
Friend Class Resources

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("daltavo.Resources", GetType(Resources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property about_background4() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("about_background4", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property


    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property api_background() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("api_background", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property audio_options_background() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("audio_options_background", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property beta_share2() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("beta-share2", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property gaming_background() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("gaming_background", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property msg() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("msg", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to 10.
    '''</summary>
    Friend Shared ReadOnly Property rxNumberOfUses() As String
        Get
            Return ResourceManager.GetString("rxNumberOfUses", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property splash_Vista_32bit() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("splash_Vista_32bit", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property splash_Vista_64bit() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("splash_Vista_64bit", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property splash_XP_32bit() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("splash_XP_32bit", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property taboptions_background() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("taboptions_background", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property training_small_background1() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("training_small_background1", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property training_small_background2() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("training_small_background2", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Shared ReadOnly Property training_small_background3() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("training_small_background3", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
    '''</summary>
    Friend Shared ReadOnly Property welcome() As System.IO.UnmanagedMemoryStream
        Get
            Return ResourceManager.GetStream("welcome", resourceCulture)
        End Get
    End Property
End Class
End Namespace
