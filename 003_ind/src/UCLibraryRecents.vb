' Builds and maintains the panel of recently used libraries and connects it to the explorer
' control. After load, initUClibraryRecentsAfterLoad places a fixed recent-files entry above the
' main panel and then fills pnlFlowRecent1 from the library table. Opening and deleting update the
' database, and these actions and a completed creation dialog all rebuild that list. Each entry is
' a UCLibraryRecentElement that calls back into OpenLibrary or LibraryDelete, and libraries loaded
' by the explorer itself arrive through its LibraryLoadedEvent. The row in libraryRecentFilesRow
' is handled apart: it is never listed among the recents, its entry has no close button, and it
' opens through the explorer's recent-files loader.
Imports ind, ind.win, ind.util, ind.crypt, LibraryDataSetTableAdapters, ind.lang

Public Class UCLibraryRecents

    Public WithEvents ucExplorer1 As UCExplorer
    Private dtLibraries As LibraryDataSet.T_LibraryDataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub UCLibraryRecents_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs the language handler once so the labels and the tooltip get their texts before any
        ' language change is raised.
        myAppEvents_LanguageChangedEvent()
    End Sub

    Public Sub initUClibraryRecentsAfterLoad()
        If Not Me.DesignMode Then
            Me.addLibraryRecentFiles()
            Me.loadRecentLibraries()
        End If
        Me.pnlFlowMain.Focus()
    End Sub

    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        Me.lbl_Title.Text = lang.UCLibraryLang.lbl_Title
        Me.lblSubTitle.Text = lang.UCLibraryLang.lblSubTitle

        Me.ToolTip1.SetToolTip(btnCreateLib, lang.UCLibraryLang.btnOpenLib_TT)
    End Sub

    ''' <summary>
    ''' Carga todas las librerias en la lista de recientes
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub loadRecentLibraries()
        Try

            Me.Cursor = Cursors.WaitCursor

            Dim taLibraries As New T_LibraryTableAdapter

            dtLibraries = taLibraries.GetTableOrderByLastAccess
            ' The list is rebuilt from nothing: old entries are removed and the height is reset to
            ' zero, because each added entry grows the panel by its own height.
            pnlFlowRecent1.Controls.Clear()
            pnlFlowRecent1.Height = 0

            For Each row As LibraryDataSet.T_LibraryRow In dtLibraries.Rows
                ' The recent-files row has its own fixed entry outside this panel, so it is left
                ' out here.
                If row.id <> libraryRecentFilesRow.id Then
                    addLibraryRecent(row)
                End If
            Next


        Catch ex As Exception
            mError(ex, "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Sub OpenLibrary(libraryToLoad As LibraryDataSet.T_LibraryRow)
        Try
            If libraryToLoad.id <> libraryRecentFilesRow.id Then

                Me.ucExplorer1.LoadLibrary(libraryToLoad)

                'UPDATE
                Dim taLibraries As New T_LibraryTableAdapter
                'UPDATE Rcults
                libraryToLoad.LastAccessDate = Date.Now
                ' FileCount is passed to the update, so a null count is stored as 0 first.
                If libraryToLoad.IsFileCountNull Then
                    libraryToLoad.FileCount = 0
                End If
                ' Stamps the access time and writes name, count and date back by id, then rebuilds
                ' the list so the order reflects this access.
                taLibraries.UpdateLibraryById(libraryToLoad.Name, libraryToLoad.FileCount, libraryToLoad.LastAccessDate, libraryToLoad.id)
                'UPDATE LibraryRecentsPanel
                loadRecentLibraries()
            Else
                If libraryToLoad.id = libraryRecentFilesRow.id Then
                    Me.ucExplorer1.loadLibraryRecentFiles()
                End If
            End If
        Catch ex As Exception
            mError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Also handles the explorer's LibraryLoadedEvent, so a library opened there gets an entry at
    ''' the top; a Nothing row is ignored.
    ''' </summary>
    Private Sub addLibraryRecent(libraryToLoad As LibraryDataSet.T_LibraryRow) Handles ucExplorer1.LibraryLoadedEvent

        If libraryToLoad Is Nothing Then Exit Sub

        Dim libraryName As String = libraryToLoad.Name
        Dim butLibrarianRecent As New UCLibraryRecentElement(Me, libraryToLoad)

        ' Each new entry goes at the top. With two entries of height 40, the first is added at 0
        ' and the panel becomes 40 tall. The second then pushes the first to 40, grows the panel
        ' to 80 and takes 0, so the row added last is shown first.
        MoveDownControls(butLibrarianRecent.Height)

        butLibrarianRecent.Top = 0
        butLibrarianRecent.Left = 0
        butLibrarianRecent.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        butLibrarianRecent.Width = Me.pnlFlowRecent1.Width
        butLibrarianRecent.Visible = True

        butLibrarianRecent.GalnolorButton1.RemoveItemToolTip = lang.UCLibraryLang.LibraryDeleteToolTipMessage & " " & libraryName
        butLibrarianRecent.GalnolorButton1.ttip = Me.ToolTip1

        pnlFlowRecent1.Controls.Add(butLibrarianRecent)

    End Sub

    Private Sub MoveDownControls(heigthAdd As Integer)


        pnlFlowRecent1.SuspendLayout()
        pnlFlowRecent1.Height += heigthAdd

        For Each ctrl As Control In pnlFlowRecent1.Controls
            ctrl.Top += heigthAdd
            ctrl.Width = pnlFlowRecent1.Width
        Next
        pnlFlowRecent1.ResumeLayout()
    End Sub
    Private Sub addLibraryRecentFiles()

        Dim butLibrarianRecent As New UCLibraryRecentElement(Me, libraryRecentFilesRow)

        butLibrarianRecent.GalnolorButton1.titleSub = ""

        ' Sits 4 pixels above pnlFlowMain, on the control itself rather than in pnlFlowRecent1, so
        ' the Clear in loadRecentLibraries never removes it.
        butLibrarianRecent.Top = pnlFlowMain.Top - butLibrarianRecent.Height - 4
        butLibrarianRecent.Left = pnlFlowMain.Left
        butLibrarianRecent.Width = Me.pnlFlowRecent1.Width
        butLibrarianRecent.Visible = True
        ' Hiding the close button keeps this entry from reaching LibraryDelete.
        butLibrarianRecent.GalnolorButton1.CloseButtonVisible = False
        butLibrarianRecent.GalnolorButton1.ttip = Me.ToolTip1

        Me.Controls.Add(butLibrarianRecent)

    End Sub

    ''' <summary>
    ''' Elimina la libreria, la desvincula de la informacion DB.
    ''' </summary>
    ''' <param name="libraryId"></param>
    ''' <param name="libraryName"></param>
    ''' <remarks></remarks>
    Public Sub LibraryDelete(libraryId As Integer, libraryName As String)
        Try

            Dim dlg As frmDlg = mQuestionDlg(lang.UCLibraryLang.LibraryDeleteDlgMessage & vbCr & libraryName,
                                             lang.UCLibraryLang.LibraryDeleteDlgTitle, Msg.MessageIconEnum.Delete, frmDlg.FocusButtonEnum.btnOk)
            dlg.setFocusOnBtn(frmDlg.FocusButtonEnum.btnCancel)

            ' Only a Yes answer deletes: the row is removed by id, the list is rebuilt, and the
            ' open tab for that library is looked up by id and closed.
            If dlg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                'elimina la libreria
                Dim taLibraries As New T_LibraryTableAdapter
                'UPDATE
                taLibraries.DeleteLibraryByID(libraryId)
                'UPDATE LibraryRecentsPanel
                loadRecentLibraries()

                'Cerrar la tabpage de la libreria eliminada si esta existe
                Dim ucTabpage As UCLibraryTabpage = ucExplorer1.UcIndTabCtrl1.getUCTabByKey(libraryId)
                Me.ucExplorer1.UcIndTabCtrl1.TabPageRemoveBase(ucTabpage)

            End If
        Catch ex As Exception
            mError(ex, "")
        End Try
    End Sub

    Private Sub btnCreateLib_Click(sender As Object, e As EventArgs) Handles btnCreateLib.Click
        createNewLibrary()
    End Sub

    Public Sub createNewLibrary()
        Try

            Dim frmDlg As New Form
            frmDlg.Text = lang.UcNewLibraryLang.lbl_Title
            Dim dlgRes As DialogResult
            Dim ucNewLibrary As New UcNewLibrary

            frmDlg.Icon = My.Resources.lock_server
            frmDlg.MaximizeBox = False
            frmDlg.MinimizeBox = False
            frmDlg.Width = ucNewLibrary.Width + 10
            frmDlg.Height = ucNewLibrary.Height + 40
            frmDlg.StartPosition = FormStartPosition.CenterParent
            ucNewLibrary.Parent = frmDlg
            ucNewLibrary.Dock = DockStyle.Fill

            dlgRes = frmDlg.ShowDialog()
            frmDlg.Dispose()
            ' Only Cancel skips the reload; any other result refreshes the list so a newly created
            ' library appears.
            If dlgRes = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            loadRecentLibraries()

        Catch ex As Exception
            mError(ex, "")
        End Try
    End Sub

End Class
