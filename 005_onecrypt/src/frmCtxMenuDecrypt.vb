' Collects a password for one encrypt or decrypt action through a modal dialog. A caller picks the
' mode with configure, which sets the image, localized texts and button colour, and shows the
' confirmation box only for encryption. The continue handler then uses that box's visibility to
' decide whether a matching second entry is required. The dialog closes with OK only after
' validation passes.
Imports ind.encrypter
Imports ind.win
Imports ind.crypt

Public Class frmCtxMenuDecrypt
    ''' <summary>
    ''' Declared WithEvents so the Handles clause below can bind to its language-changed event.
    ''' </summary>
    Public WithEvents myAppEvents As New ind.encrypter.AppEventsClass

    Public Sub New()
        ' El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    Private Sub frmCtxMenuDecrypt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs the same handler that the language-changed event triggers, so loading the form and
        ' a later language switch go through one path.
        myAppEvents_LanguageChangedEvent()
    End Sub

    ''' <summary>
    ''' The continue check relies on txtPwdConfirm.Visible, which only this method sets, so the mode
    ''' must be chosen here before the user can click continue.
    ''' </summary>
    Public Sub configure(action As Crypto.CryptoActionEnum)
        lblReenterPassword.Text = ind.lang.frmCtxMenuDecryptLang.lblReenterPassword
        chkShowPwd.Text = ind.lang.frmCtxMenuDecryptLang.chkShowPwd

        If action = Crypto.CryptoActionEnum.encrypt Then
            Me.imgMain.Image = My.Resources.security_lock_64
            Me.Text = ind.lang.frmCtxMenuDecryptLang.title_Encrypt
            btnContinue.Text = ind.lang.frmCtxMenuDecryptLang.btnContinue_Encrypt
            btnContinue.BackColor = Color.IndianRed
            Cancel_Button.Text = ind.lang.frmCtxMenuDecryptLang.Cancel_Button
            Me.lbl_pwdTitle.Text = ind.lang.frmCtxMenuDecryptLang.lbl_pwdTitle_Encrypt
            Me.txtPwdConfirm.Visible = True
        Else
            Me.imgMain.Image = My.Resources.security_unlock_64
            Me.Text = ind.lang.frmCtxMenuDecryptLang.title_decrypt
            btnContinue.Text = ind.lang.frmCtxMenuDecryptLang.btnContinue_decrypt
            Cancel_Button.Text = ind.lang.frmCtxMenuDecryptLang.Cancel_Button
            btnContinue.BackColor = Color.DarkOrange
            Me.lbl_pwdTitle.Text = ind.lang.frmCtxMenuDecryptLang.lbl_pwdTitle_decrypt
            Me.txtPwdConfirm.Visible = False
        End If
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click

        ' Trim makes a whitespace-only entry count as empty, so "   " is rejected the same as no
        ' input.
        If txtPassDecrypt.Text.Trim = "" Then
            Msg.mWarning(ind.lang.UCPwdControllerLang.ValidatePassword_empty_msg, "")
            txtPassDecrypt.Focus()
            ' The form stays open: only a valid entry sets OK and closes it below.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        If txtPwdConfirm.Visible Then
            If txtPwdConfirm.Text.Trim = "" Then
                Msg.mWarning(ind.lang.UCPwdControllerLang.ValidatePasswordConfirm_Pwd1_msg, "")
                txtPwdConfirm.Focus()
                Me.DialogResult = Windows.Forms.DialogResult.None
                Exit Sub
            End If

            ' Both sides are trimmed before comparing, so "key " and "key" count as a match.
            If txtPassDecrypt.Text.Trim <> txtPwdConfirm.Text.Trim Then
                Msg.mWarning(ind.lang.UCPwdControllerLang.ValidatePassword_PwdNotCoincident_msg, ind.lang.UCPwdControllerLang.ValidatePassword_msg_title)
                Me.DialogResult = Windows.Forms.DialogResult.None
                Exit Sub
            End If
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Returns whatever DialogResult the Cancel button itself is assigned, rather than a fixed
        ' value.
        Me.DialogResult = Cancel_Button.DialogResult
        Me.Close()
    End Sub

    Private Sub chkShowPwd_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowPwd.CheckedChanged
        ' Both boxes switch together, so the confirmation is always masked or shown the same way
        ' as the password.
        If chkShowPwd.Checked Then
            Me.txtPassDecrypt.PasswordChar = ""
            Me.txtPwdConfirm.PasswordChar = ""
        Else
            Me.txtPassDecrypt.PasswordChar = "*"
            Me.txtPwdConfirm.PasswordChar = "*"
        End If
    End Sub

    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent

    End Sub

End Class
