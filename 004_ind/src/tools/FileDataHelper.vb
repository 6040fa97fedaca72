Namespace tools
Public Class FileDataHelper
    Public Shared Sub openFile(filepath As String)
        Try
            If filepath Is Nothing OrElse filepath = "" Then Throw (New Exception("Filepath can not be empty"))
            Dim pinfo As New ProcessStartInfo
            pinfo.WindowStyle = ProcessWindowStyle.Hidden
            pinfo.FileName = filepath
            pinfo.UseShellExecute = True
            Process.Start(pinfo)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
End Namespace
