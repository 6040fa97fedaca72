' Fills the password control's checkbox caption, tooltips, title, button and reenter label from
' UCPwdControllerLang when the control loads, and again each time myAppEvents raises
' LanguageChangedEvent.
Imports ind.lang

Public Class UCPwdCtrl

    Private Sub UCPwdCtrl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Calling the handler directly sets the texts before any language change is raised.
        myAppEvents_LanguageChangedEvent()
    End Sub

#Region "AppEvent"

    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        chkShowPwd.Text = UCPwdControllerLang.ChkPwdShow
        ToolTip1.SetToolTip(Me.chkShowPwd, UCPwdControllerLang.ChkPwdShow_TT)
        ToolTip1.SetToolTip(Me.txtPassDecrypt, UCPwdControllerLang.txtPassDecrypt_TT)

        lbl_pwdTitle.Text = UCPwdControllerLang.lbl_pwdTitle
        btnContinue.Text = UCPwdControllerLang.btnContinue
        lblReenterPassword.Text = UCPwdControllerLang.lblReenterPassword
    End Sub

#End Region

End Class
