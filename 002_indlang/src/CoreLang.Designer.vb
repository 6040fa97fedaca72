Option Strict On
Option Explicit On



'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Public Class CoreLang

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CoreLang", GetType(CoreLang).Assembly)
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
    '''  Looks up a localized string similar to You cannot encrypt &apos;%1&apos; because is an encrypted file.
    '''</summary>
    Public Shared ReadOnly Property Crypto_EncryptOrDecryptFile_FileCanNotEncryptedException() As String
        Get
            Return ResourceManager.GetString("Crypto_EncryptOrDecryptFile_FileCanNotEncryptedException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to %1 is not an encrypted file.
    '''</summary>
    Public Shared ReadOnly Property Crypto_EncryptOrDecryptFile_FileNotEncryptedException() As String
        Get
            Return ResourceManager.GetString("Crypto_EncryptOrDecryptFile_FileNotEncryptedException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to The output encrypted file &apos;%1&apos; already exists.
    '''</summary>
    Public Shared ReadOnly Property Crypto_OutputFileExistsException() As String
        Get
            Return ResourceManager.GetString("Crypto_OutputFileExistsException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to The output encrypted file &apos;%1&apos; is in use.
    '''</summary>
    Public Shared ReadOnly Property Crypto_OutputFileInUseByAnotherProcessException() As String
        Get
            Return ResourceManager.GetString("Crypto_OutputFileInUseByAnotherProcessException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to The encrypted file &apos;%1&apos; was deleted during encryption.
    '''</summary>
    Public Shared ReadOnly Property Crypto_OutputFileNotFoundDuringEncriptionException() As String
        Get
            Return ResourceManager.GetString("Crypto_OutputFileNotFoundDuringEncriptionException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to The password is wrong, operation aborted.
    '''</summary>
    Public Shared ReadOnly Property Crypto_PwdDecryptionException() As String
        Get
            Return ResourceManager.GetString("Crypto_PwdDecryptionException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to The password is empty.
    '''</summary>
    Public Shared ReadOnly Property Crypto_PwdEmptyException() As String
        Get
            Return ResourceManager.GetString("Crypto_PwdEmptyException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cancel.
    '''</summary>
    Public Shared ReadOnly Property frmDlg_Cancel() As String
        Get
            Return ResourceManager.GetString("frmDlg_Cancel", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to No.
    '''</summary>
    Public Shared ReadOnly Property frmDlg_No() As String
        Get
            Return ResourceManager.GetString("frmDlg_No", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Yes.
    '''</summary>
    Public Shared ReadOnly Property frmDlg_Si() As String
        Get
            Return ResourceManager.GetString("frmDlg_Si", resourceCulture)
        End Get
    End Property
End Class
