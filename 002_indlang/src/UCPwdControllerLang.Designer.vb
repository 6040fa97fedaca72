Option Strict On
Option Explicit On


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Public Class UCPwdControllerLang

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UCPwdControllerLang", GetType(UCPwdControllerLang).Assembly)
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

    Public Shared ReadOnly Property btnContinue() As String
        Get
            Return ResourceManager.GetString("btnContinue", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnContinue_changepwd() As String
        Get
            Return ResourceManager.GetString("btnContinue_changepwd", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnDeletePwd() As String
        Get
            Return ResourceManager.GetString("btnDeletePwd", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChkPwdShow() As String
        Get
            Return ResourceManager.GetString("ChkPwdShow", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChkPwdShow_TT() As String
        Get
            Return ResourceManager.GetString("ChkPwdShow_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property chkPwdStore() As String
        Get
            Return ResourceManager.GetString("chkPwdStore", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property chkPwdStore_TT() As String
        Get
            Return ResourceManager.GetString("chkPwdStore_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeleteEntryMessage() As String
        Get
            Return ResourceManager.GetString("DeleteEntryMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeletePassword1_msg() As String
        Get
            Return ResourceManager.GetString("DeletePassword1_msg", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeletePassword2_msg() As String
        Get
            Return ResourceManager.GetString("DeletePassword2_msg", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lbl_pwdTitle() As String
        Get
            Return ResourceManager.GetString("lbl_pwdTitle", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lbl_pwdTitleChoose() As String
        Get
            Return ResourceManager.GetString("lbl_pwdTitleChoose", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lbl_pwdTitleNewPwd() As String
        Get
            Return ResourceManager.GetString("lbl_pwdTitleNewPwd", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lbl_pwdTitleOldPwd() As String
        Get
            Return ResourceManager.GetString("lbl_pwdTitleOldPwd", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lblInfoPwd() As String
        Get
            Return ResourceManager.GetString("lblInfoPwd", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lblInfoPwdChangePwd() As String
        Get
            Return ResourceManager.GetString("lblInfoPwdChangePwd", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lblReenterPassword() As String
        Get
            Return ResourceManager.GetString("lblReenterPassword", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MessagePwdChange() As String
        Get
            Return ResourceManager.GetString("MessagePwdChange", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PasswordStrengthControl1_TT() As String
        Get
            Return ResourceManager.GetString("PasswordStrengthControl1_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtPassDecrypt_TT() As String
        Get
            Return ResourceManager.GetString("txtPassDecrypt_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtPwdConfirm_TT() As String
        Get
            Return ResourceManager.GetString("txtPwdConfirm_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidatePassword_empty_msg() As String
        Get
            Return ResourceManager.GetString("ValidatePassword_empty_msg", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidatePassword_msg() As String
        Get
            Return ResourceManager.GetString("ValidatePassword_msg", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidatePassword_msg_title() As String
        Get
            Return ResourceManager.GetString("ValidatePassword_msg_title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidatePassword_PwdNotCoincident_msg() As String
        Get
            Return ResourceManager.GetString("ValidatePassword_PwdNotCoincident_msg", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidatePassword_Wrong_msg() As String
        Get
            Return ResourceManager.GetString("ValidatePassword_Wrong_msg", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidatePasswordConfirm_Pwd1_msg() As String
        Get
            Return ResourceManager.GetString("ValidatePasswordConfirm_Pwd1_msg", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidatePasswordConfirm_PwdStore_msg() As String
        Get
            Return ResourceManager.GetString("ValidatePasswordConfirm_PwdStore_msg", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidatePasswordConfirm_PwdStore1_msg() As String
        Get
            Return ResourceManager.GetString("ValidatePasswordConfirm_PwdStore1_msg", resourceCulture)
        End Get
    End Property
End Class
