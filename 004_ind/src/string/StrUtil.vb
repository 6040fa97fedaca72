' Converts any object to a string, mapping Nothing and DBNull to an empty string.
Namespace [string]
Public Class StrUtil

    Public Shared Function StringAvoidNull(ByVal value As Object) As String
        Dim ret As String

        If value Is Nothing Then
            ret = String.Empty
        ElseIf IsDBNull(value) Then
            ret = String.Empty
        Else
            ' Non-string values go through Visual Basic conversion, so Integer 5 becomes "5".
            ret = CType(value, String)
        End If

        Return ret
    End Function

End Class
End Namespace
