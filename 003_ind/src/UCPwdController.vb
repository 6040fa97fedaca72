' Password prompt control that either unlocks the application with an existing password or lets
' the user choose, confirm and optionally store a new one. A password is checked by decrypting a
' stored check value with the typed text and comparing the result with a fixed phrase. Choosing a
' password encrypts that phrase with it and saves the result in the settings when storing is on.
' The pwdAction field drives a small state machine: normal mode unlocks or sets a password in one
' step, while the shared changePassword dialog starts in changepwd, verifies the old password,
' then moves to setNewPassword for the new one. Success is announced through the application's
' password-correct event or, in the dialog, through the parent form's DialogResult.
Partial Public Class UCPwdController
    Inherits AppBaseUC
#Region "Properties"

    ''' <summary>
    ''' Current step of the flow. bContinue picks the validator from it and advances changepwd to
    ''' setNewPassword once the old password passes, and the language handler picks the title and
    ''' button texts from it. changePassword sets it on a new instance before showing that instance.
    ''' </summary>
    Private pwdAction As pwdActionEnum = pwdActionEnum.normalProcess

#End Region

    ''' <summary>
    ''' Language texts are applied first, then the strength meter is tied to the first password box
    ''' and the store option is restored from settings. Setting Checked raises
    ''' chkStorePwd_CheckedChanged when the value actually changes.
    ''' </summary>
    Private Sub UCPwdController_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        myAppEvents_LanguageChangedEvent()
        PasswordStrengthControl1.txtPwdAtach = txtPassDecrypt
        chkStorePwd.Checked = ind.settings.SettingsShortcut.SettingsLink.storepwdCheck
    End Sub

    ''' <summary>
    ''' Shows the prompt again whenever a wrong or cleared password is reported, including the event
    ''' raised by deletePwdStored.
    ''' </summary>
    Private Sub passwordIncorrectHandler() Handles myAppEvents.passwordIncorrect
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' pnl1 and pnl2 are shown one at a time, following which of the two password boxes has focus.
    ''' </summary>
    Private Sub txtPassDecrypt_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtPassDecrypt.Enter
        pnl1.Visible = True
        pnl2.Visible = False
    End Sub

    Private Sub txtPassDecrypt_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtPassDecrypt.Leave
        pnl1.Visible = False
    End Sub

    Private Sub txtPwdConfirm_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtPwdConfirm.Enter
        pnl1.Visible = False
        pnl2.Visible = True
    End Sub

    Private Sub txtPwdConfirm_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtPwdConfirm.Leave
        pnl2.Visible = False
    End Sub

    ''' <summary>
    ''' Returns True only when decrypting the stored check value with the typed password yields the
    ''' fixed phrase. In normal mode, success makes the typed text the application password, hides
    ''' the control and raises the password-correct event. In changepwd, success clears the box and
    ''' switches the layout to entering a new password, and bContinue advances the state. Every
    ''' warning path and every caught exception returns False.
    ''' </summary>
    Private Function ValidatePassword() As Boolean
        Try
            If txtPassDecrypt.Text.Trim() = "" Then
                ind.win.Msg.mWarning(ind.lang.UCPwdControllerLang.ValidatePassword_empty_msg, "")
                txtPassDecrypt.Focus()
                Return False
            End If
            If txtPassDecrypt.Text.Trim() <> "" Then
                ' The stored check value is held in a local; AppPassword is replaced by the typed
                ' password only after a successful check in normal mode.
                Dim storedCheck As String = ind.settings.SettingsShortcut.SettingsLink.storedpwd.Trim()
                ' With storing off, the old password of Change password is checked against the one
                ' in use.
                If storedCheck = "" AndAlso pwdAction = pwdActionEnum.changepwd Then
                    ' Encrypting the phrase with the password in use builds the same kind of value
                    ' a stored password has. The old password typed in the change dialog is
                    ' therefore checked the same way whether or not it was stored.
                    storedCheck = New ind.crypt.Crypto(ind.cte.AppVars.AppPassword).enCryptData("EnUnLugarDeLaManchaDeCuyoNombreNoQuieroAcordarmeNacioUnHidalgoCaballero")
                End If
                ' Empty here only when nothing is stored and the mode is not changepwd. There is
                ' nothing to check against, so focus moves to the confirm box and False is
                ' returned without a message.
                If storedCheck = "" Then
                    txtPwdConfirm.Focus()
                    Return False
                End If
                Dim strDecrypted As String
                ' The typed password is the key. A wrong key can end either in a mismatching
                ' result, handled just below, or in a CryptographicException, caught at the end
                ' with its own wrong-password message.
                Dim oCrypto As New ind.crypt.Crypto(txtPassDecrypt.Text.Trim())
                strDecrypted = oCrypto.DecryptData(storedCheck)
                If "EnUnLugarDeLaManchaDeCuyoNombreNoQuieroAcordarmeNacioUnHidalgoCaballero" <> strDecrypted Then
                    ' A failed check clears the validated flag, so the application stays
                    ' unvalidated.
                    ind.cte.AppVars.UserValidated = False
                    ind.win.Msg.mWarning(ind.lang.UCPwdControllerLang.ValidatePassword_msg, ind.lang.UCPwdControllerLang.ValidatePassword_msg_title)
                    Return False
                End If
                If pwdAction = pwdActionEnum.normalProcess Then
                    ind.cte.AppVars.AppPassword = txtPassDecrypt.Text.Trim()
                    ind.cte.AppVars.UserValidated = True
                    ' Both boxes are cleared so the plain password does not remain in the controls
                    ' after unlocking.
                    txtPassDecrypt.Text = ""
                    txtPwdConfirm.Text = ""
                    Me.Visible = False
                    ind.encrypter.AppEventsClass.raisePasswordIScorrectEvent()
                    Return True
                End If
                If pwdAction = pwdActionEnum.changepwd Then
                    txtPassDecrypt.Text = ""
                    txtPassDecrypt.Focus()
                    txtPwdConfirm.Visible = True
                    lblInfoPwd.Visible = True
                    lblReenterPassword.Visible = True
                    btnDeletePwd.Visible = False
                    lblInfoPwd.Visible = False
                    lbl_pwdTitle.Text = ind.lang.UCPwdControllerLang.lbl_pwdTitleNewPwd
                    btnContinue.Text = ind.lang.UCPwdControllerLang.btnContinue_changepwd
                    ' The dialog title also follows the step, since this mode runs inside the form
                    ' built by changePassword.
                    Me.ParentForm.Text = ind.lang.UCPwdControllerLang.lbl_pwdTitleNewPwd
                    Return True
                End If
            End If
        Catch exCrypto As System.Security.Cryptography.CryptographicException
            ind.win.Msg.mError(ind.lang.UCPwdControllerLang.ValidatePassword_Wrong_msg, "")
        Catch ex As Exception
            ind.win.Msg.mError(ex.Message, "")
        End Try
        Return False
    End Function

    Private Sub txtPassDecrypt_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtPassDecrypt.KeyDown
        Try
            ' Enter submits when only one field is shown and moves to the confirm field when both
            ' are shown.
            If e.KeyValue = Keys.Enter Then
                If Not txtPwdConfirm.Visible Then
                    bContinue()
                    e.Handled = True
                    Return
                End If
                If txtPwdConfirm.Visible Then
                    txtPwdConfirm.Focus()
                    e.Handled = True
                    Return
                End If
            Else
                ' Any other key rechecks the text with ValidatePasswordQuality, passing 8 and four
                ' 2s, and the catch below shows any exception it throws. KeyDown fires before the
                ' pressed key's character reaches the box, so the checked text does not yet
                ' include that key.
                ind.crypt.Crypto.ValidatePasswordQuality(txtPassDecrypt.Text.Trim(), 8, 2, 2, 2, 2)
            End If
        Catch ex As Exception
            ind.win.Msg.mError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the confirm box always submits, in every mode.
    ''' </summary>
    Private Sub txtPwdConfirm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtPwdConfirm.KeyDown
        Try
            If e.KeyValue = Keys.Enter Then
                bContinue()
            End If
        Catch ex As Exception
            ind.win.Msg.mError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Accepts a new password when both boxes are filled and equal after trimming, then makes it
    ''' the application password and marks the user validated. When storing is checked, it saves the
    ''' fixed phrase encrypted with the new password, which is the value ValidatePassword later
    ''' decrypts. When storing is unchecked, the settings are not written.
    ''' </summary>
    Private Function ValidatePasswordConfirm() As Boolean
        Try
            If txtPassDecrypt.Text.Trim() = "" Then
                ind.win.Msg.mWarning(ind.lang.UCPwdControllerLang.ValidatePassword_empty_msg, "")
                txtPassDecrypt.Focus()
                Return False
            End If
            If txtPwdConfirm.Text.Trim() = "" Then
                ind.win.Msg.mWarning(ind.lang.UCPwdControllerLang.ValidatePasswordConfirm_Pwd1_msg, "")
                txtPwdConfirm.Focus()
                Return False
            End If
            ' The comparison uses trimmed text, so "abc " and "abc" count as equal, and the
            ' trimmed value is what becomes the password.
            If txtPassDecrypt.Text.Trim() <> txtPwdConfirm.Text.Trim() Then
                ind.win.Msg.mWarning(ind.lang.UCPwdControllerLang.ValidatePassword_PwdNotCoincident_msg, ind.lang.UCPwdControllerLang.ValidatePassword_msg_title)
                Return False
            End If
            ind.cte.AppVars.AppPassword = txtPassDecrypt.Text.Trim()
            ind.cte.AppVars.UserValidated = True
            txtPassDecrypt.Text = ""
            txtPwdConfirm.Text = ""
            If chkStorePwd.Checked Then
                Dim strEncrypted As String
                Dim oCrypto As New ind.crypt.Crypto(ind.cte.AppVars.AppPassword)
                strEncrypted = oCrypto.enCryptData("EnUnLugarDeLaManchaDeCuyoNombreNoQuieroAcordarmeNacioUnHidalgoCaballero")
                ind.settings.SettingsShortcut.SettingsLink.storedpwd = strEncrypted
            End If
            ' Only normal mode hides the control and raises the event; in setNewPassword,
            ' bContinue sets the dialog result instead.
            If pwdAction = pwdActionEnum.normalProcess Then
                Me.Visible = False
                ind.encrypter.AppEventsClass.raisePasswordIScorrectEvent()
            End If
            Return True
        Catch ex As Exception
            ind.win.Msg.mError(ex.Message, "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Unchecking while a password is stored asks before deleting it. Yes clears the stored value
    ''' and switches to the choose-password layout. No re-checks the box, which re-enters this
    ''' handler through the Else branch. In every path, the setting ends up holding the box's final
    ''' state.
    ''' </summary>
    Private Sub chkStorePwd_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkStorePwd.CheckedChanged
        If Not chkStorePwd.Checked Then
            Dim strStored As String = ind.settings.SettingsShortcut.SettingsLink.storedpwd.Trim()
            If strStored <> "" Then
                If ind.win.Msg.mQuestion(ind.lang.UCPwdControllerLang.ValidatePasswordConfirm_PwdStore_msg & vbCr & ind.lang.UCPwdControllerLang.ValidatePasswordConfirm_PwdStore1_msg, "") = DialogResult.Yes Then
                    ind.settings.SettingsShortcut.SettingsLink.storedpwd = ""
                    validatePwdConfiguration()
                Else
                    chkStorePwd.Checked = True
                End If
            End If
            ind.settings.SettingsShortcut.SettingsLink.storepwdCheck = chkStorePwd.Checked
        Else
            ind.settings.SettingsShortcut.SettingsLink.storepwdCheck = chkStorePwd.Checked
        End If
    End Sub

    ''' <summary>
    ''' Lays out the control from the settings. With nothing stored, it asks the user to choose a
    ''' password and shows the confirm box; otherwise it asks for the existing one and offers
    ''' deletion. bContinue depends on this, because the confirm box's visibility decides which
    ''' validator normal mode runs.
    ''' </summary>
    Friend Sub validatePwdConfiguration()
        Dim strStored As String = ind.settings.SettingsShortcut.SettingsLink.storedpwd.Trim()
        If strStored = "" Then
            lbl_pwdTitle.Text = ind.lang.UCPwdControllerLang.lbl_pwdTitleChoose
            txtPwdConfirm.Visible = True
            lblInfoPwd.Visible = True
            lblReenterPassword.Visible = True
            btnDeletePwd.Visible = False
            txtPassDecrypt.Focus()
        Else
            lbl_pwdTitle.Text = ind.lang.UCPwdControllerLang.lbl_pwdTitle
            txtPwdConfirm.Visible = False
            lblInfoPwd.Visible = False
            lblReenterPassword.Visible = False
            btnDeletePwd.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Each time the control becomes visible, focus returns to the first password box.
    ''' </summary>
    Private Sub UCPwdController_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            txtPassDecrypt.Focus()
        End If
    End Sub

    Private Sub btnContinue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnContinue.Click
        bContinue()
    End Sub

    ''' <summary>
    ''' Runs the step for the current mode. In the change dialog, the first press runs in changepwd;
    ''' if ValidatePassword succeeds, the mode becomes setNewPassword. The second press runs
    ''' ValidatePasswordConfirm and, if that passes, sets the parent form's DialogResult to OK,
    ''' which closes the modal dialog.
    ''' </summary>
    Private Sub bContinue()
        If pwdAction = pwdActionEnum.normalProcess Then
            If txtPwdConfirm.Visible Then
                ValidatePasswordConfirm()
            Else
                ValidatePassword()
            End If
        ElseIf pwdAction = pwdActionEnum.changepwd Then
            If ValidatePassword() Then
                pwdAction = pwdActionEnum.setNewPassword
            End If
        ElseIf pwdAction = pwdActionEnum.setNewPassword Then
            If ValidatePasswordConfirm() Then
                btnContinue.DialogResult = DialogResult.OK
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    Private Sub chkShowPwd_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowPwd.CheckedChanged
        If chkShowPwd.Checked Then
            ' ChrW(0) as PasswordChar shows plain text; both boxes always switch together.
            txtPassDecrypt.PasswordChar = ChrW(0)
            txtPwdConfirm.PasswordChar = ChrW(0)
        Else
            txtPassDecrypt.PasswordChar = "*"c
            txtPwdConfirm.PasswordChar = "*"c
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then builds a fixed-border modal form around a new instance in
    ''' changepwd mode. validatePwdConfiguration lays the control out from the settings, and the
    ''' following lines hide the store and delete options, which this flow does not offer. The form
    ''' is disposed once ShowDialog returns, whatever the result.
    ''' </summary>
    Public Shared Sub changePassword()
        Try
            Dim dlgResult As DialogResult
            Dim frmPwd As Form
            Dim frmQuestion As frmDlg
            Dim strMsg As String = ind.lang.UCPwdControllerLang.MessagePwdChange
            frmQuestion = ind.win.Msg.mQuestionDlg(strMsg, ind.lang.UCPwdControllerLang.lbl_pwdTitleNewPwd, ind.win.Msg.MessageIconEnum.Question, frmDlg.FocusButtonEnum.Yes)
            frmQuestion.setFocusOnBtn(frmDlg.FocusButtonEnum.Yes)
            dlgResult = frmQuestion.ShowDialog()
            ' The question form is disposed as soon as its answer is read, and only Yes continues.
            frmQuestion.Dispose()
            If dlgResult <> DialogResult.Yes Then
                Return
            End If
            frmPwd = New Form()
            frmPwd.Icon = My.Resources.Resources.lock_server
            frmPwd.FormBorderStyle = FormBorderStyle.FixedDialog
            frmPwd.Text = ind.lang.UCPwdControllerLang.lbl_pwdTitleNewPwd
            frmPwd.MinimizeBox = False
            frmPwd.MaximizeBox = False
            Dim ucPwd As New UCPwdController()
            ucPwd.pwdAction = pwdActionEnum.changepwd
            ' The form is sized from the control's designed size before the control is docked to
            ' fill it.
            frmPwd.Width = ucPwd.Width + 10
            frmPwd.Height = ucPwd.Height + 20
            ucPwd.Dock = DockStyle.Fill
            ucPwd.lbl_pwdTitle.Text = ind.lang.UCPwdControllerLang.lbl_pwdTitleOldPwd
            ucPwd.validatePwdConfiguration()
            frmPwd.Controls.Add(ucPwd)
            ucPwd.chkStorePwd.Visible = False
            ucPwd.btnDeletePwd.Visible = False
            ucPwd.lblInfoPwd.Visible = True
            ucPwd.Visible = True
            dlgResult = frmPwd.ShowDialog()
            frmPwd.Dispose()
        Catch ex As Exception
            ind.win.Msg.mError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' After a Yes, clears the stored check value and the store option, then switches to the
    ''' choose-password layout and shows the control. The stored value is cleared before the box is
    ''' unchecked, so chkStorePwd_CheckedChanged finds nothing stored, does not ask a second time,
    ''' and only records the unchecked state. The raised password-incorrect event also reaches
    ''' passwordIncorrectHandler.
    ''' </summary>
    Public Sub deletePwdStored()
        Try
            If ind.win.Msg.mQuestion(ind.lang.UCPwdControllerLang.DeletePassword1_msg & vbCr & ind.lang.UCPwdControllerLang.DeletePassword2_msg, "") = DialogResult.Yes Then
                ind.settings.SettingsShortcut.SettingsLink.storedpwd = ""
                chkStorePwd.Checked = False
                validatePwdConfiguration()
                ind.encrypter.AppEventsClass.raisePasswordIncorrectEvent()
                Me.Visible = True
            End If
        Catch ex As Exception
            ind.win.Msg.mError(ex, "")
        End Try
    End Sub

    Private Sub btnDeletePwd_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles btnDeletePwd.LinkClicked
        deletePwdStored()
    End Sub

    ''' <summary>
    ''' Reapplies all texts, then overrides the title, info and button texts for the current mode. A
    ''' language change in the middle of the change flow therefore keeps the wording of the current
    ''' step.
    ''' </summary>
    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        btnDeletePwd.Text = ind.lang.UCPwdControllerLang.btnDeletePwd
        ToolTip1.SetToolTip(PasswordStrengthControl1, ind.lang.UCPwdControllerLang.PasswordStrengthControl1_TT)
        chkShowPwd.Text = ind.lang.UCPwdControllerLang.ChkPwdShow
        ToolTip1.SetToolTip(chkShowPwd, ind.lang.UCPwdControllerLang.ChkPwdShow_TT)
        ToolTip1.SetToolTip(txtPassDecrypt, ind.lang.UCPwdControllerLang.txtPassDecrypt_TT)
        ToolTip1.SetToolTip(txtPwdConfirm, ind.lang.UCPwdControllerLang.txtPwdConfirm_TT)
        chkStorePwd.Text = ind.lang.UCPwdControllerLang.chkPwdStore
        ToolTip1.SetToolTip(chkStorePwd, ind.lang.UCPwdControllerLang.chkPwdStore_TT)
        btnContinue.Text = ind.lang.UCPwdControllerLang.btnContinue
        lblReenterPassword.Text = ind.lang.UCPwdControllerLang.lblReenterPassword
        lblInfoPwd.Text = ind.lang.UCPwdControllerLang.lblInfoPwd
        If pwdAction = pwdActionEnum.normalProcess Then
            lbl_pwdTitle.Text = ind.lang.UCPwdControllerLang.lbl_pwdTitle
            lblInfoPwd.Text = ind.lang.UCPwdControllerLang.lblInfoPwd
            btnContinue.Text = ind.lang.UCPwdControllerLang.btnContinue
        ElseIf pwdAction = pwdActionEnum.changepwd Then
            lbl_pwdTitle.Text = ind.lang.UCPwdControllerLang.lbl_pwdTitleOldPwd
            lblInfoPwd.Text = ind.lang.UCPwdControllerLang.lblInfoPwdChangePwd
            btnContinue.Text = ind.lang.UCPwdControllerLang.btnContinue
        ElseIf pwdAction = pwdActionEnum.setNewPassword Then
            lbl_pwdTitle.Text = ind.lang.UCPwdControllerLang.lbl_pwdTitleNewPwd
            lblInfoPwd.Text = ind.lang.UCPwdControllerLang.lblInfoPwdChangePwd
            btnContinue.Text = ind.lang.UCPwdControllerLang.btnContinue_changepwd
        End If
    End Sub

    ''' <summary>
    ''' Values follow the order of the change flow: changepwd is followed by setNewPassword, and
    ''' normalProcess stands alone.
    ''' </summary>
    Private Enum pwdActionEnum As Byte
        normalProcess = 0
        changepwd = 1
        setNewPassword = 2
    End Enum

End Class
