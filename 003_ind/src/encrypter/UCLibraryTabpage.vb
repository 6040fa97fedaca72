' Puts a UCCryptExplorer inside a tab page and ties the tab's close event to saving that
' explorer's library. initConfig must run after construction: it stores the explorer, names the
' tab after the loaded library, docks the explorer and points it back at this tab. Closing saves
' any library except the recent-files one, and a failed save cancels the close.
Imports ind.pcsc
Imports ind.crypt
Namespace encrypter
Public Class UCLibraryTabpage
    Inherits GalnolorTabPage

    Public Const topTitle As String = "  {0}(V{1}) {2}  "
    Public WithEvents ucLib As UCCryptExplorer

    Public Sub New()
    End Sub
    Public Sub initConfig(ByVal ucLib As UCCryptExplorer)
        Me.ucLib = ucLib
        ' ucLib must already hold a loaded library here, since both this call and setTitle read
        ' LibraryLoaded.LibraryName.
        InitConfigBase(ucLib.LibraryLoaded.LibraryName)
        Me.setTitle(Me.ucLib)

        Me.Controls.Add(ucLib)
        Me.ucLib.TabPageContainer = Me
        Me.ucLib.Dock = DockStyle.Fill
    End Sub
    Sub setTitle(ByVal ucLib As UCCryptExplorer)

        Me.Text = ucLib.LibraryLoaded.LibraryName

    End Sub

    Public Function getControl() As UCCryptExplorer
        Return ucLib
    End Function

    Public Shared Function IsUCLibraryTabpage(ByVal sender As Object) As UCCryptExplorer
        ' The exact type match means an instance of a subclass gets Nothing here, just like any
        ' other sender.
        If sender IsNot Nothing AndAlso sender.GetType Is GetType(UCLibraryTabpage) Then
            Dim libraryTab As UCLibraryTabpage = sender
            Return libraryTab.ucLib

        End If

        Return Nothing
    End Function

    Private Sub UCLibraryTabpage_tabPageCloseEvent(ByVal tab As GalnolorTabPage, ByRef cancel As Boolean) Handles MyBase.tabPageCloseEvent
        Try

            ' The recent-files pseudo-library is never saved. A failed save is shown, and the tab
            ' stays open with its changes.
            If ucLib.LibraryLoaded.libraryID <> OCGlobal.libraryRecentFilesRow.id Then

                Me.ucLib.LibrarySaveWithCheck("")
            End If
        Catch ex As Exception
            ind.win.Msg.mError(ex, "")
            cancel = True
        End Try

    End Sub
End Class
End Namespace
