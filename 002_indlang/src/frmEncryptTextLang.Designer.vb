Option Strict On
Option Explicit On



'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Public Class frmEncryptTextLang

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("frmEncryptTextLang", GetType(frmEncryptTextLang).Assembly)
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
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Encrypt.
    '''</summary>
    Public Shared ReadOnly Property btnCrypt() As String
        Get
            Return ResourceManager.GetString("btnCrypt", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Decrypt.
    '''</summary>
    Public Shared ReadOnly Property btnDecrypt() As String
        Get
            Return ResourceManager.GetString("btnDecrypt", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Copy to clipboard.
    '''</summary>
    Public Shared ReadOnly Property copytoclipboard() As String
        Get
            Return ResourceManager.GetString("copytoclipboard", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Encrypt/Clear text.
    '''</summary>
    Public Shared ReadOnly Property formText() As String
        Get
            Return ResourceManager.GetString("formText", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Text to encrypt.
    '''</summary>
    Public Shared ReadOnly Property lbl_textTitle() As String
        Get
            Return ResourceManager.GetString("lbl_textTitle", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Encrypt/Clear text.
    '''</summary>
    Public Shared ReadOnly Property lbl_Title() As String
        Get
            Return ResourceManager.GetString("lbl_Title", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Result.
    '''</summary>
    Public Shared ReadOnly Property lblTitleResult() As String
        Get
            Return ResourceManager.GetString("lblTitleResult", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to You should enter a text to decrypt.
    '''</summary>
    Public Shared ReadOnly Property messageNeededtxtToDecrypt() As String
        Get
            Return ResourceManager.GetString("messageNeededtxtToDecrypt", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Please enter text to encrypt.
    '''</summary>
    Public Shared ReadOnly Property messageNeededtxtToEncrypt() As String
        Get
            Return ResourceManager.GetString("messageNeededtxtToEncrypt", resourceCulture)
        End Get
    End Property
End Class
