' Message dialog whose button and checkbox captions come from frmDlgLang. They are applied once on
' Load and again whenever the inherited myAppEvents raises LanguageChangedEvent. Message keeps the
' text unchanged and shows it in lblMessage. The OK and Cancel handlers copy their button's
' DialogResult to the form before closing. setFocusOnBtn picks which button starts focused and
' first in tab order.
Imports ind.lang

Namespace encrypter
Public Class frmDlg
    Inherits FrmAppEvents

    ''' <summary>
    ''' Many aliases share two values. Any member equal to 0 (for example noButton or btn2) selects
    ''' Cancel in setFocusOnBtn, and any member equal to 1 selects OK. OkBtn is 1 because it follows
    ''' cancelBtn = 0.
    ''' </summary>
    Enum FocusButtonEnum As Byte
        cancelBtn = 0
        OkBtn
        Cancel = 0
        btnCancel = 0
        noButton = 0
        btn2 = 0
        OK = 1
        Yes = 1
        YesButtonFocused = 1
        btnOk = 1
        btn1 = 1
    End Enum

    Private originalMessage As String


    Public Property Message() As String
        Get
            Return originalMessage
        End Get
        Set(ByVal value As String)
            originalMessage = value
            If (value.Length < 100) Then
            End If
            lblMessage.Text = value
        End Set
    End Property

    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        ' Update all UI texts
        OK_Button.Text = frmDlgLang.ok_button
        Cancel_Button.Text = frmDlgLang.cancel_button
        chkDoNotShowMoremessages.Text = frmDlgLang.chkDoNotShowMoremessages
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = OK_Button.DialogResult
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Cancel_Button.DialogResult
        Me.Close()
    End Sub

    Private Sub frmDlg_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Update all UI texts
        myAppEvents_LanguageChangedEvent()
    End Sub

    Public Sub setFocusOnBtn(focusOn As FocusButtonEnum)
        If (focusOn = FocusButtonEnum.cancelBtn) Then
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
