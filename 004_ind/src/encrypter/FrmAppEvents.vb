' Base form that gives each instance its own AppEventsClass, whose events subclasses handle.
Namespace encrypter
Public Class FrmAppEvents
    Public WithEvents myAppEvents As New AppEventsClass

    Private Sub FrmAppEvents_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
End Namespace
