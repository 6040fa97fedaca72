' Shows one library row as a clickable entry in the recent-libraries list and sends its two
' actions back to the owning UCLibraryRecents. A click opens the library there, and the close
' button asks it to delete the library by id and name.
Imports ind, ind.win, ind.util

Public Class UCLibraryRecentElement

    Public WithEvents ucLibraryRecents As UCLibraryRecents
    Public WithEvents libraryObj As LibraryDataSet.T_LibraryRow

    Public Sub New(ucLibraryRecents As UCLibraryRecents, libraryObj As LibraryDataSet.T_LibraryRow)

        InitializeComponent()
        Me.GalnolorButton1.title = libraryObj.Name

        Me.libraryObj = libraryObj
        ' The subtitle is the long date and long time of the last access, joined by a space; a
        ' library never accessed gets an empty subtitle.
        If Not libraryObj.IsLastAccessDateNull Then
            Me.GalnolorButton1.titleSub = libraryObj.LastAccessDate.ToLongDateString & " " & libraryObj.LastAccessDate.ToLongTimeString
        Else
            Me.GalnolorButton1.titleSub = ""
        End If

        Me.ucLibraryRecents = ucLibraryRecents
    End Sub

    Private Sub openLink()
        Try

            ucLibraryRecents.OpenLibrary(Me.libraryObj)

        Catch ex As Exception
            mError(ex, "")
        End Try
    End Sub


    Private Sub GalnolorButton1_Click(sender As Object) Handles GalnolorButton1.buttonClickEvent
        openLink()
    End Sub


    Private Sub GalnolorButton1_ButtonCloseClick(sender As Object) Handles GalnolorButton1.ButtonCloseClickEvent
        ucLibraryRecents.LibraryDelete(Me.libraryObj.id, libraryObj.Name)
    End Sub
End Class
