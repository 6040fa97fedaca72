''' <summary>
''' Grabado automatico de My.Settings al cerrar la aplicacion (frmMain.configureAutoSaveSettings).
''' </summary>
Public Class onecryptSettings
    Public Shared Sub AutoSaveSettings(ByVal sender As Object, ByVal e As EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
End Class
