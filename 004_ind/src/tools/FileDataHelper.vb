Namespace tools
Public Class FileDataHelper
    Public Shared Sub openFile(filepath As String)
        Try
            If filepath Is Nothing OrElse filepath = "" Then Throw (New Exception("Filepath can not be empty"))
            Dim pinfo As New ProcessStartInfo
            pinfo.WindowStyle = ProcessWindowStyle.Hidden
            pinfo.FileName = filepath
            pinfo.UseShellExecute = True
            ' Mono's shell execute does not hand a document on to xdg-open: start it by name there
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                pinfo.FileName = "xdg-open"
                pinfo.Arguments = """" & filepath & """"
                pinfo.UseShellExecute = False
            End If
            Process.Start(pinfo)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
End Namespace
