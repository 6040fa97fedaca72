' Hosts a folder tree with a file panel beside it and a tab control of library, recent-libraries
' and password-manager tabs. On load the file panel is linked to the tree and filled from the
' saved folder, and each later tree selection writes its folder back to settings. The tab-opening
' functions reuse a tab the control already holds and only otherwise create and add one. Tab
' select and remove events are passed on as library events, and getTabsWithChanges checks library
' tabs for unsaved changes before asking the user once.
Imports ind.lang
Imports ind.settings
Imports ind.crypt
Imports ind.win

Public Class UCExplorer

    ''' <summary>
    ''' The empty Catch swallows any failure in linking or loading, so the control still finishes
    ''' loading. The DesignMode guard keeps this from running inside the Visual Studio designer.
    ''' </summary>
    Private Sub UCExplorer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Not DesignMode Then
                UcTreeExplorer1.expTree = ExpTree1
                ' The tree's Load has selected the last folder already, before this link existed.
                UcTreeExplorer1.loadFolderFiles(SettingsShortcut.SettingsLink.ExplorerLastFolder)


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when some library tab or the recent-files tab reports changes and the user
    ''' then answers No. With no changes, or any other answer, it returns False. The loop stops at
    ''' the first changed library tab.
    ''' </summary>
    Public Function getTabsWithChanges() As Boolean
        Dim result As Boolean = False
        Dim lstTabCol As ArrayList = UcIndTabCtrl1.tabCol
        For i = 0 To lstTabCol.Count - 1
            Dim TabInfo As GalnolorTabControl.IndTabInfo = lstTabCol(i)
            ' The comparison is on the exact type, so a tab of a type derived from
            ' UCLibraryTabpage is not matched.
            If TabInfo.tab.GetType Is GetType(UCLibraryTabpage) Then
                'Mirar cambios en la libreria
                Dim tab As UCLibraryTabpage = TabInfo.tab
                If tab.ucLib.checkChanges Then
                    result = True
                    Exit For
                End If
            End If
        Next
        Dim ucRecentFileHaveChanges As Boolean = False
        ' Checked even when the loop already found changes, because this flag chooses the wording
        ' of the question.
        If ucRecentFilesTab IsNot Nothing Then
            If ucRecentFilesTab.ucLib.checkChanges Then
                ucRecentFileHaveChanges = True
                result = True
            End If
        End If


        If result Then
            'Preguntas por librerias a guardar
            Dim asking As String = UCCryptExplorerLang.library_Save_questionForAll

            ' The question text takes one format argument: the recent-files sentence when that
            ' library changed, otherwise an empty string.
            If ucRecentFileHaveChanges Then
                asking = String.Format(asking, UCCryptExplorerLang.library_Save_questionForRecentFiles)
            Else
                asking = String.Format(asking, "")
            End If


            Dim dlgRes As DialogResult = Msg.mQuestionDlg(asking, "", Msg.MessageIconEnum.error, frmDlg.FocusButtonEnum.noButton).ShowDialog
            If dlgRes = Windows.Forms.DialogResult.No Then
                result = True
            Else
                result = False
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' On first call creates a fixed tab, gives it this explorer, adds it, and only then runs its
    ''' after-load setup. Later calls only select the tab the control returns.
    ''' </summary>
    Public Function loadRecentLibrariesTab() As UCLibraryRecentsTabPage
        Me.Cursor = Cursors.WaitCursor
        Dim tab As UCLibraryRecentsTabPage = UcIndTabCtrl1.getUCLibraryRecentsTab
        If tab Is Nothing Then
            tab = New UCLibraryRecentsTabPage
            tab.tabType = GalnolorTabPage.tabTypeEnum.fixed
            tab.UcLibraryRecents1.ucExplorer1 = Me
            UcIndTabCtrl1.addTabPageBase(tab, True, "")

            tab.UcLibraryRecents1.initUClibraryRecentsAfterLoad()
        Else
            UcIndTabCtrl1.tabSelect(tab)
        End If
        Me.Cursor = Cursors.Default
        Return tab
    End Function

    ''' <summary>
    ''' Stays set once loaded. When the tab control no longer holds this tab, loadLibraryRecentFiles
    ''' adds the same instance again instead of loading the library again.
    ''' </summary>
    Public WithEvents ucRecentFilesTab As UCLibraryTabpage

    Public Function loadLibraryRecentFiles() As UCCryptExplorer
        Me.Cursor = Cursors.WaitCursor
        If ucRecentFilesTab Is Nothing Then


            ' LoadLibrary hands the row to the tab control, which returns the tab page. The page
            ' is then marked hideOnClose.
            ucRecentFilesTab = LoadLibrary(OCGlobal.libraryRecentFilesRow)
            ucRecentFilesTab.tabType = GalnolorTabPage.tabTypeEnum.hideOnClose
            Me.Cursor = Cursors.Default
            Return ucRecentFilesTab.ucLib 'Esta libreria se gestiona desde el tab de cada ucLibrary porque ya tiene que estar cargada para poder sacar los ficheros....
        Else
            'comprobar que esta seleccionada . sino la seleccionamos ......
            Dim ucLibTab As UCLibraryTabpage = UcIndTabCtrl1.getUCLibraryRecentFilesTab
            If Not ucLibTab Is Nothing Then
                UcIndTabCtrl1.tabSelect(ucLibTab)
            Else
                UcIndTabCtrl1.addTabPageBase(ucRecentFilesTab, True, "")
            End If
            Me.Cursor = Cursors.Default
            Return ucRecentFilesTab.ucLib
        End If
    End Function
    ''' <summary>
    ''' Same reuse-or-create pattern as the recent-libraries tab, with no setup step after adding.
    ''' </summary>
    Public Function loadPasswordManagerTab() As UCPwdManagerTabPage
        Me.Cursor = Cursors.WaitCursor
        Dim tab As UCPwdManagerTabPage = UcIndTabCtrl1.getUCPwdManagerTabPage
        If tab Is Nothing Then
            tab = New UCPwdManagerTabPage
            tab.tabType = GalnolorTabPage.tabTypeEnum.fixed
            UcIndTabCtrl1.addTabPageBase(tab, True, "")


        Else
            UcIndTabCtrl1.tabSelect(tab)
        End If
        Me.Cursor = Cursors.Default
        Return tab
    End Function

    Public Event UCLibrarySelectedEvent(ByVal ucCryptExplorerSelected As UCCryptExplorer)
    Public Event UCLibraryRemovedEvent(ByVal ucCryptExplorerRemoved As UCCryptExplorer)
    Public Event LibraryLoadedEvent(ByVal libraryToLoad As LibraryDataSet.T_LibraryRow)
    Public Function LoadLibrary(ByVal LibraryToOpen As LibraryDataSet.T_LibraryRow) As UCLibraryTabpage
        Return UcIndTabCtrl1.LoadUCLibraryTabPageByLibrary(LibraryToOpen)
    End Function
    Private Sub UcIndTabCtrl1_tabAddedEvent(sender As GalnolorTabControl, tabSelected As GalnolorTabPage) Handles UcIndTabCtrl1.tabAddedEvent

    End Sub

    ''' <summary>
    ''' IsUCLibraryTabpage gives Nothing for non-library tabs, so only library tabs raise
    ''' UCLibraryRemovedEvent.
    ''' </summary>
    Private Sub UcIndTabCtrl1_tabRemovedEvent(sender As GalnolorTabControl, tabSelected As GalnolorTabPage) Handles UcIndTabCtrl1.tabRemovedEvent
        Dim ucLib = UCLibraryTabpage.IsUCLibraryTabpage(tabSelected)
        If Not ucLib Is Nothing Then
            RaiseEvent UCLibraryRemovedEvent(ucLib)
        End If

    End Sub

    ''' <summary>
    ''' Only library tabs are passed on, as UCLibrarySelectedEvent, to listeners outside this
    ''' control.
    ''' </summary>
    Private Sub UcIndTabCtrl1_tabSelectedEvent(sender As GalnolorTabControl, tabSelected As GalnolorTabPage) Handles UcIndTabCtrl1.tabSelectedEvent
        Dim ucLib = UCLibraryTabpage.IsUCLibraryTabpage(tabSelected)
        If Not ucLib Is Nothing Then
            RaiseEvent UCLibrarySelectedEvent(ucLib)
        End If


    End Sub


    ''' <summary>
    ''' Set by the tree's Load so that only the first node selection after it widens the splitters
    ''' and shows the file panel. Later selections leave the layout to the user.
    ''' </summary>
    Private expandTreeSelectionWidth As Boolean = False
    Private Sub ExpTree1_Load(sender As Object, e As EventArgs) Handles ExpTree1.Load
        expandTreeSelectionWidth = True
        ' Expanding the saved folder selects it, which runs ExpTree1_ExpTreeNodeSelected while the
        ' flag is still True.
        If SettingsShortcut.SettingsLink.ExplorerLastFolder <> "" Then
            ExpTree1.ExpandANode(SettingsShortcut.SettingsLink.ExplorerLastFolder)
        End If
    End Sub

    Private Sub ExpTree1_ExpTreeNodeSelected(pathName As String, CSI As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected
        lblExplorerTop.Text = pathName
        If expandTreeSelectionWidth Then
            SplitMain.SplitterDistance = 350
            SplitExplorer.SplitterDistance = 140
            SplitExplorer.Panel2Collapsed = False
            expandTreeSelectionWidth = False
        End If

        ' Every selection is saved, so the next load reopens the last folder chosen.
        SettingsShortcut.SettingsLink.ExplorerLastFolder = pathName
    End Sub

    Private Sub btnCollapseExplorer_Click(sender As Object, e As EventArgs) Handles btnCollapseExplorer.Click
        ExplorerExpand(False)
    End Sub

    ''' <summary>
    ''' Splitter distance restored on expand. It stays at 154 pixels until the first collapse stores
    ''' the real width.
    ''' </summary>
    Private last_SplitMain_SplitterDistance As Integer = 154

    ''' <summary>
    ''' Collapsing stores the current splitter distance, then narrows the panel to 34 pixels and
    ''' hides the tree and its collapse button. Expanding restores the stored distance.
    ''' </summary>
    Public Sub ExplorerExpand(Optional ByVal expand As Boolean = True)
        If expand Then
            SplitMain.SplitterDistance = last_SplitMain_SplitterDistance
            ExpTree1.Visible = True
            btnCollapseExplorer.Visible = True
        Else
            last_SplitMain_SplitterDistance = SplitMain.SplitterDistance
            SplitMain.SplitterDistance = 34
            ExpTree1.Visible = False
            btnCollapseExplorer.Visible = False
        End If
    End Sub
    Private Sub SplitMain_DoubleClick(sender As Object, e As EventArgs) Handles SplitMain.DoubleClick
        ' ExplorerExpand never changes Panel1Collapsed; it only moves the splitter and hides the tree.
        ExplorerExpand(Not ExpTree1.Visible)
    End Sub

    ''' <summary>
    ''' While collapsed the collapse button is hidden, so this image and a double-click on the
    ''' splitter are the ways to expand again.
    ''' </summary>
    Private Sub imgExplorerTop_Click(sender As Object, e As EventArgs) Handles imgExplorerTop.Click
        ExplorerExpand(True)
    End Sub
End Class
