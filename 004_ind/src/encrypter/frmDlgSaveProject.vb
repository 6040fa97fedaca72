' Save-project prompt with OK, Cancel and ignore-changes buttons. Each click handler sets the
' form's DialogResult from the clicked button's own DialogResult and then closes, so the choice is
' returned as the form's DialogResult. The title comes from UILang and is set on Load and on every
' LanguageChangedEvent.
Imports ind.lang

Namespace encrypter
Public Class frmDlgSaveProject
    Inherits FrmAppEvents

    Enum FocusButton As Byte
        cancelBtn = 0
        OkBtn
    End Enum

    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        Me.Text = UILang.frmMain_mniProjectSave
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = OK_Button.DialogResult
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Cancel_Button.DialogResult
        Me.Close()
    End Sub

    Private Sub btn_IgnoreChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_IgnoreChanges.Click
        Me.DialogResult = btn_IgnoreChanges.DialogResult
        Me.Close()
    End Sub

    Private Sub frmDlgSaveProject_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Update all UI texts
        myAppEvents_LanguageChangedEvent()
    End Sub

    ''' <summary>
    ''' Only cancelBtn focuses Cancel. Any other value, including OkBtn (1), focuses OK and gives it
    ''' tab index 0.
    ''' </summary>
    Public Sub setFocusOnBtn(focusOn As FocusButton)
        If (focusOn = FocusButton.cancelBtn) Then
            Cancel_Button.Focus()
            Cancel_Button.TabIndex = 0
            OK_Button.TabIndex = 1
        Else
            OK_Button.Focus()
            OK_Button.TabIndex = 0
            Cancel_Button.TabIndex = 1
        End If
    End Sub
End Class
End Namespace
