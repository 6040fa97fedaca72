Imports Microsoft.Win32

Namespace win
''' <summary>
''' Start with Windows: a value in the current user's Run key (HKCU). Errors are left to the caller.
''' </summary>
Public Class AppWindowsHelper

    Private Const RunKeyPath As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>
    ''' add = True writes the value name = "exePath" (quoted, as Windows expects paths with spaces);
    ''' False removes it, if it is there.
    ''' </summary>
    Public Shared Sub AddApplicationToWindowsStart(ByVal add As Boolean, ByVal name As String, ByVal exePath As String)
        Using runKey As RegistryKey = Registry.CurrentUser.CreateSubKey(RunKeyPath)
            If add Then
                runKey.SetValue(name, """" & exePath & """")
            Else
                runKey.DeleteValue(name, False)
            End If
        End Using
    End Sub

End Class
End Namespace
