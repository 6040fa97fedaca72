Imports ind.cte
Imports ind.crypt
Imports ind.data
Imports ind.log
Imports ind.win
Imports ind.cte.act
Imports ind.lang

Namespace crypt

Public Class ArgumentController

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Acts only when there are exactly two arguments and the first is "/open" in any letter case;
    ''' zero arguments return at once, and any other shape is ignored.
    ''' </summary>
    Public Sub ArgumentSwitch(ByVal args As System.Collections.ObjectModel.ReadOnlyCollection(Of String))

        Try

            Dim len As Integer

            len = args.Count
            Select Case len
                Case 0
                    Exit Sub
                Case Else

                    ' Both sides of And are always evaluated, but len is at least 1 here, so
                    ' args(0) exists.
                    If (args(0).ToLower = "/open") And (len = 2) Then

                        Dim f As String = args(1)

                        If AppVars.UserValidated = False Then

                            ' An unvalidated user gets a warning, and the file named in args(1) is
                            ' then deleted instead of loaded.
                            Msg.mWarning(UILang.WindowsContextMenu_OpenArgUserNotValidated, "")
                            Try
                                ' A failed delete is only logged, so the warning stays the only
                                ' message the user sees.
                                IO.File.Delete(f)
                            Catch ex As Exception
                                Logging.logExcep(ex)
                            End Try
                        Else
                            ' For a validated user, the path goes to the recent-files loader.
                            ocExplorer.loadLibraryRecentFiles.LoadListOfFilesFile(f)
                        End If
                    End If
            End Select

        Catch ex As Exception
            ' Any other exception is shown as an error message and does not reach the caller.
            Msg.mError(ex, "")
        End Try

    End Sub

End Class

End Namespace
