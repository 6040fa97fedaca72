Imports ind.cte
Imports ind.crypt
Imports ind.lang
Imports ind.win

''' <summary>
''' Encrypts or decrypts a text with the user password (AppVars.AppPassword); the result can be
''' copied to the clipboard. The encrypted text is Base64, so it can be pasted back to decrypt.
''' </summary>
Public Class frmEncryptText

    Public WithEvents myAppEvents As New AppEventsClass

    Private Sub frmEncryptText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Textos segun el idioma seleccionado
        myAppEvents_LanguageChangedEvent()
    End Sub

    Private Sub btnCrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrypt.Click
        Try
            If Me.txtText.Text.Trim = "" Then
                Msg.mWarning(frmEncryptTextLang.messageNeededtxtToEncrypt)
                Exit Sub
            End If

            'Encriptamos con la contraseña del usuario
            Dim myCrypto As New Crypto(AppVars.AppPassword)
            Me.txtResult.Text = myCrypto.enCryptData(Me.txtText.Text)
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A text that is not Base64, or was encrypted with another password, ends in the error box.
    ''' </summary>
    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecrypt.Click
        Try
            If Me.txtText.Text.Trim = "" Then
                Msg.mWarning(frmEncryptTextLang.messageNeededtxtToDecrypt)
                Exit Sub
            End If

            'Desencriptamos con la contraseña del usuario
            Dim myCrypto As New Crypto(AppVars.AppPassword)
            Me.txtResult.Text = myCrypto.DecryptData(Me.txtText.Text.Trim)
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub

    Private Sub btnCopyToClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyToClipboard.Click
        Try
            ' An empty result leaves the clipboard as it is (SetText refuses an empty text).
            If Me.txtResult.Text <> "" Then
                Clipboard.SetText(Me.txtResult.Text)
            End If
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub

    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        Me.Text = frmEncryptTextLang.formText
        Me.lbl_Title.Text = frmEncryptTextLang.lbl_Title
        Me.lbl_textTitle.Text = frmEncryptTextLang.lbl_textTitle
        Me.lblTitleResult.Text = frmEncryptTextLang.lblTitleResult
        Me.btnCrypt.Text = frmEncryptTextLang.btnCrypt
        Me.btnDecrypt.Text = frmEncryptTextLang.btnDecrypt
        Me.btnCopyToClipboard.Text = frmEncryptTextLang.copytoclipboard
    End Sub

End Class
