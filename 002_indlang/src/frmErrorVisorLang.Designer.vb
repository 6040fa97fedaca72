Option Strict On
Option Explicit On



'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Public Class frmErrorVisorLang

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("frmErrorVisorLang", GetType(frmErrorVisorLang).Assembly)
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
    '''  Looks up a localized string similar to File in use by another app.
    '''</summary>
    Public Shared ReadOnly Property ErrorHelper_errorTypeEnum_FileInUseException() As String
        Get
            Return ResourceManager.GetString("ErrorHelper_errorTypeEnum_FileInUseException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to File not decrypted.
    '''</summary>
    Public Shared ReadOnly Property ErrorHelper_errorTypeEnum_FileNotDecryptedException() As String
        Get
            Return ResourceManager.GetString("ErrorHelper_errorTypeEnum_FileNotDecryptedException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to File not found.
    '''</summary>
    Public Shared ReadOnly Property ErrorHelper_errorTypeEnum_FileNotFoundException() As String
        Get
            Return ResourceManager.GetString("ErrorHelper_errorTypeEnum_FileNotFoundException", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Operation cancelled by the user.
    '''</summary>
    Public Shared ReadOnly Property ErrorHelper_errorTypeEnum_OperationCancelledByUser() As String
        Get
            Return ResourceManager.GetString("ErrorHelper_errorTypeEnum_OperationCancelledByUser", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Other.
    '''</summary>
    Public Shared ReadOnly Property ErrorHelper_errorTypeEnum_Other() As String
        Get
            Return ResourceManager.GetString("ErrorHelper_errorTypeEnum_Other", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Unknown.
    '''</summary>
    Public Shared ReadOnly Property ErrorHelper_errorTypeEnum_Unknown() As String
        Get
            Return ResourceManager.GetString("ErrorHelper_errorTypeEnum_Unknown", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to nº.
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_chErrNumber() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_chErrNumber", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Message.
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_chErrorMessage() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_chErrorMessage", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Error type.
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_chErrtype() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_chErrtype", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Name.
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_chName() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_chName", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Full path.
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_chPath() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_chPath", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Type.
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_chType() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_chType", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Error visor.
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_lbl_Title() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_lbl_Title", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Please click on each item for display the error message....
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_lblInfoClickToGetMessage() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_lblInfoClickToGetMessage", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Name.
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_lblTit_filename() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_lblTit_filename", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Error visor.
    '''</summary>
    Public Shared ReadOnly Property frmErrorVisor_Text() As String
        Get
            Return ResourceManager.GetString("frmErrorVisor_Text", resourceCulture)
        End Get
    End Property
End Class
