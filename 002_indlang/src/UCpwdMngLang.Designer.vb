Option Strict On
Option Explicit On

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Public Class UCpwdMngLang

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UCpwdMngLang", GetType(UCpwdMngLang).Assembly)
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

    Public Shared ReadOnly Property autotypeMesage_instrucctions() As String
        Get
            Return ResourceManager.GetString("autotypeMesage_instrucctions", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property autotypeMesage_Specialkeys() As String
        Get
            Return ResourceManager.GetString("autotypeMesage_Specialkeys", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property autotypeMesage_Specialkeys_common() As String
        Get
            Return ResourceManager.GetString("autotypeMesage_Specialkeys_common", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property autotypeMesage_Standardfields() As String
        Get
            Return ResourceManager.GetString("autotypeMesage_Standardfields", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property autotypeMesage1() As String
        Get
            Return ResourceManager.GetString("autotypeMesage1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property autotypeMesage2() As String
        Get
            Return ResourceManager.GetString("autotypeMesage2", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnAddEntry_tt() As String
        Get
            Return ResourceManager.GetString("btnAddEntry_tt", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnAddEntry_tt1() As String
        Get
            Return ResourceManager.GetString("btnAddEntry_tt1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnAutoType() As String
        Get
            Return ResourceManager.GetString("btnAutoType", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnAutoType1() As String
        Get
            Return ResourceManager.GetString("btnAutoType1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnAutoTypeMni() As String
        Get
            Return ResourceManager.GetString("btnAutoTypeMni", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnAutoTypeMni_TT() As String
        Get
            Return ResourceManager.GetString("btnAutoTypeMni_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnAutoTypeMni_TT1() As String
        Get
            Return ResourceManager.GetString("btnAutoTypeMni_TT1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnAutoTypeMni1() As String
        Get
            Return ResourceManager.GetString("btnAutoTypeMni1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnCopypwd_tt() As String
        Get
            Return ResourceManager.GetString("btnCopypwd_tt", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnCopypwd_tt1() As String
        Get
            Return ResourceManager.GetString("btnCopypwd_tt1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnCopyURL() As String
        Get
            Return ResourceManager.GetString("btnCopyURL", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnCopyURL1() As String
        Get
            Return ResourceManager.GetString("btnCopyURL1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnCopyUserName_tt() As String
        Get
            Return ResourceManager.GetString("btnCopyUserName_tt", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnCopyUserName_tt1() As String
        Get
            Return ResourceManager.GetString("btnCopyUserName_tt1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnOpenWebsite_tt() As String
        Get
            Return ResourceManager.GetString("btnOpenWebsite_tt", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnOpenWebsite_tt1() As String
        Get
            Return ResourceManager.GetString("btnOpenWebsite_tt1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnOpenWebsiteMniTop() As String
        Get
            Return ResourceManager.GetString("btnOpenWebsiteMniTop", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnOpenWebsiteMniTop1() As String
        Get
            Return ResourceManager.GetString("btnOpenWebsiteMniTop1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnPwdManagerOpen() As String
        Get
            Return ResourceManager.GetString("btnPwdManagerOpen", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnPwdManagerOpen1() As String
        Get
            Return ResourceManager.GetString("btnPwdManagerOpen1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnShowPwd_TT() As String
        Get
            Return ResourceManager.GetString("btnShowPwd_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnShowPwd_TT1() As String
        Get
            Return ResourceManager.GetString("btnShowPwd_TT1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnViewGroups_TT() As String
        Get
            Return ResourceManager.GetString("btnViewGroups_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property btnViewGroups_TT1() As String
        Get
            Return ResourceManager.GetString("btnViewGroups_TT1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property chkShowPwd() As String
        Get
            Return ResourceManager.GetString("chkShowPwd", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property chkShowPwd1() As String
        Get
            Return ResourceManager.GetString("chkShowPwd1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property formAddEntryText() As String
        Get
            Return ResourceManager.GetString("formAddEntryText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property formAddEntryText1() As String
        Get
            Return ResourceManager.GetString("formAddEntryText1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property imgCleanAutotypeField_TT() As String
        Get
            Return ResourceManager.GetString("imgCleanAutotypeField_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property imgKeyboard_TT() As String
        Get
            Return ResourceManager.GetString("imgKeyboard_TT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lblEntryGroup() As String
        Get
            Return ResourceManager.GetString("lblEntryGroup", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lblEntryGroup1() As String
        Get
            Return ResourceManager.GetString("lblEntryGroup1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lblNotes() As String
        Get
            Return ResourceManager.GetString("lblNotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lblNotes1() As String
        Get
            Return ResourceManager.GetString("lblNotes1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lblPnlAutotypeTitle() As String
        Get
            Return ResourceManager.GetString("lblPnlAutotypeTitle", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lblPnlAutotypeTitleSub() As String
        Get
            Return ResourceManager.GetString("lblPnlAutotypeTitleSub", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property pwdManagerTabButton() As String
        Get
            Return ResourceManager.GetString("pwdManagerTabButton", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property pwdManagerTabButton1() As String
        Get
            Return ResourceManager.GetString("pwdManagerTabButton1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryAutoType_tt() As String
        Get
            Return ResourceManager.GetString("txtEntryAutoType_tt", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryName() As String
        Get
            Return ResourceManager.GetString("txtEntryName", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryName_empty() As String
        Get
            Return ResourceManager.GetString("txtEntryName_empty", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryName_empty1() As String
        Get
            Return ResourceManager.GetString("txtEntryName_empty1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryName1() As String
        Get
            Return ResourceManager.GetString("txtEntryName1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwd() As String
        Get
            Return ResourceManager.GetString("txtEntryPwd", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwd_empty() As String
        Get
            Return ResourceManager.GetString("txtEntryPwd_empty", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwd_empty1() As String
        Get
            Return ResourceManager.GetString("txtEntryPwd_empty1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwd1() As String
        Get
            Return ResourceManager.GetString("txtEntryPwd1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwdRepeat() As String
        Get
            Return ResourceManager.GetString("txtEntryPwdRepeat", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwdRepeat_diferent() As String
        Get
            Return ResourceManager.GetString("txtEntryPwdRepeat_diferent", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwdRepeat_diferent1() As String
        Get
            Return ResourceManager.GetString("txtEntryPwdRepeat_diferent1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwdRepeat_empty() As String
        Get
            Return ResourceManager.GetString("txtEntryPwdRepeat_empty", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwdRepeat_empty1() As String
        Get
            Return ResourceManager.GetString("txtEntryPwdRepeat_empty1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryPwdRepeat1() As String
        Get
            Return ResourceManager.GetString("txtEntryPwdRepeat1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURL() As String
        Get
            Return ResourceManager.GetString("txtEntryURL", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURL1() As String
        Get
            Return ResourceManager.GetString("txtEntryURL1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsBank() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsBank", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsBank1() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsBank1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsComputer() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsComputer", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsComputer1() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsComputer1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsCreditCard() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsCreditCard", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsCreditCard1() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsCreditCard1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsEmail() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsEmail", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsEmail1() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsEmail1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsGeneric() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsGeneric", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryURLAsGeneric1() As String
        Get
            Return ResourceManager.GetString("txtEntryURLAsGeneric1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryUserName() As String
        Get
            Return ResourceManager.GetString("txtEntryUserName", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryUserName_empty() As String
        Get
            Return ResourceManager.GetString("txtEntryUserName_empty", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryUserName_empty1() As String
        Get
            Return ResourceManager.GetString("txtEntryUserName_empty1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property txtEntryUserName1() As String
        Get
            Return ResourceManager.GetString("txtEntryUserName1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_btn_cancel() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_btn_cancel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_btn_cancel1() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_btn_cancel1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_btn_ok() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_btn_ok", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_btn_ok1() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_btn_ok1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_Title_ForEdit() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_Title_ForEdit", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_Title_ForEdit1() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_Title_ForEdit1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_Title_ForNew() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_Title_ForNew", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_Title_ForNew1() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_Title_ForNew1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_TitleSub_ForEdit() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_TitleSub_ForEdit", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_TitleSub_ForEdit1() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_TitleSub_ForEdit1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_TitleSub_ForNew() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_TitleSub_ForNew", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UCAddEntry_TitleSub_ForNew1() As String
        Get
            Return ResourceManager.GetString("UCAddEntry_TitleSub_ForNew1", resourceCulture)
        End Get
    End Property
End Class
