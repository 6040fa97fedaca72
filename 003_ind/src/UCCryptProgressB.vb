' User control that shows progress for an encryption job and lets the user cancel it, with its
' captions taken from the language resources.
Imports ind.encrypter
Imports ind.lang

Public Class UCCryptProgressB
    Public BackgroundWorker1 As System.ComponentModel.BackgroundWorker

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Cancel_Button.Click
        ' With a worker attached, cancel only requests a stop, and the worker must check
        ' CancellationPending itself.
        If BackgroundWorker1 IsNot Nothing Then
            BackgroundWorker1.CancelAsync()
        Else
            Me.Dispose()
        End If
    End Sub
    Private Sub UCCryptProgress_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Applies the current language texts when the control loads, not only on later language
        ' changes.
        myAppEvents_LanguageChangedEvent()
    End Sub
    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        Try
            Me.lbl_Title.Text = UCCryptProgressLang.lbl_Title_encrypt
            Me.Cancel_Button.Text = UCCryptProgressLang.Cancel_Button

        Finally
        End Try
    End Sub

End Class
