Imports ind
Imports ind.crypt
Imports ind.encrypter
Imports ind.LibraryDataSetTableAdapters

''' <summary>
''' Library jobs through the program's explorer and its recent libraries tab, each on a new
''' database file in a temporary folder of its own.
''' </summary>
Public Class LibraryTests
    Inherits ExplorerTestBase

    Private Function Recents() As UCLibraryRecents
        ShowExplorer()
        Return explorer.loadRecentLibrariesTab().UcLibraryRecents1
    End Function

    Private Function NewLibrary(name As String) As LibraryDataSet.T_LibraryRow
        Dim ta As New T_LibraryTableAdapter
        ta.Insert(name, 0, Date.Now, Date.Now)
        Return ta.GetDataByName(name)(0)
    End Function

    ''' <summary>Adds a new file to the library in an explorer and saves it, as the Save menu does.</summary>
    Private Function SaveNewFile(library As LibraryDataSet.T_LibraryRow) As FileObject
        Dim saved As New FileObject(New FileInfo(NewFile(Guid.NewGuid().ToString("N") & ".txt")))
        Dim ucLib As New UCCryptExplorer With {.LibraryLoaded = New LibraryObj(library.Name, library.id)}
        ucLib.LibraryFilesAddedList.AddIfNotExist(saved)
        ucLib.LibrarySave("")
        Return saved
    End Function

    ''' <summary>A left click at the right end of an entry, where its close button is drawn.</summary>
    Private Shared Sub ClickCloseButton(entry As UCLibraryRecentElement)
        MouseUpAt(entry.GalnolorButton1, entry.GalnolorButton1.Width - 18, 18)
    End Sub

    <Fact>
    Public Sub MissingDatabaseIsCreatedWithRecentFilesRow()
        Assert.Equal(1, New T_LibraryTableAdapter().GetDtLibraryRecentFiles().Rows.Count)
        Assert.True(File.Exists(T_LibraryTableAdapter.DataBaseFile))
    End Sub

    ''' <summary>
    ''' New library: the dialog closes on a new name; a taken name is answered with the
    ''' duplicate-name message and the dialog stays open.
    ''' </summary>
    <Fact>
    Public Sub NewLibrary_IsCreatedAndATakenNameIsRefused()
        Dim recentsTab = Recents()
        Dim boxes As New List(Of String), results As New List(Of DialogResult)
        Dim answered As New HashSet(Of Form)
        Using answer As New ModalAnswer(Sub(f)
                                            Dim newLib = f.Controls.OfType(Of UcNewLibrary)().FirstOrDefault()
                                            If newLib Is Nothing Then boxes.Add(BoxText(f)) : f.Close() : Return
                                            If Not answered.Add(f) Then Return
                                            newLib.txtLibName.Text = "Docs"
                                            newLib.btnContinue.PerformClick()
                                            ' OK closes the dialog; None keeps it open for another name
                                            results.Add(f.DialogResult)
                                            If f.DialogResult = DialogResult.None Then f.Close()
                                        End Sub)
            recentsTab.createNewLibrary()
            recentsTab.createNewLibrary()
        End Using
        Assert.Equal("OK None", String.Join(" ", results))
        Assert.Equal({lang.UcNewLibraryLang.ExcepDuplicateName}, boxes)
        Assert.Equal(1, New T_LibraryTableAdapter().GetDataByName("Docs").Rows.Count)
        Assert.Contains(recentsTab.pnlFlowRecent1.Controls.OfType(Of UCLibraryRecentElement)(), Function(e) e.libraryObj.Name = "Docs")
    End Sub

    <Fact>
    Public Sub OpenLibrary_ShowsItsTabWithItsSavedFiles()
        Dim library = NewLibrary("Docs")
        Dim saved = SaveNewFile(library)
        Recents().OpenLibrary(library)
        Dim tab = explorer.UcIndTabCtrl1.getUCTabByKey(library.id)
        Assert.Equal("Docs", tab.Text)
        Assert.Equal({saved.FullPath}, tab.ucLib.lvTreeExp.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
    End Sub

    <Fact>
    Public Sub SaveAsStoresOpenFilesAsNewLibrary()
        Dim library = NewLibrary("Docs")
        Dim saved = SaveNewFile(library)
        Dim ucLib As New UCCryptExplorer
        ucLib.LibraryLoad(library)
        ucLib.LibrarySave("Copy")
        Dim copy = New T_LibraryTableAdapter().GetDataByName("Copy")(0)
        Assert.Equal(saved.FullPath, New T_FilesTableAdapter().GetDTByLibraryID(copy.id)(0).FileNamePathQualified)
    End Sub

    ''' <summary>
    ''' The close button of a library's entry asks, and Yes deletes the library and its links.
    ''' </summary>
    <Fact>
    Public Sub DeleteButton_AsksThenDeletesTheLibraryAndItsLinks()
        Dim library = NewLibrary("Docs")
        SaveNewFile(library)
        Dim recentsTab = Recents()
        Dim entry = recentsTab.pnlFlowRecent1.Controls.OfType(Of UCLibraryRecentElement)().Single()
        Using answer As New ModalAnswer(Sub(f)
                                            If TypeOf f Is frmDlg Then DirectCast(f, frmDlg).OK_Button.PerformClick() Else f.Close()
                                        End Sub)
            ClickCloseButton(entry)
            Assert.Single(answer.Seen)
        End Using
        Assert.Equal(0, New T_LibraryTableAdapter().GetDataByName("Docs").Rows.Count)
        Assert.Empty(recentsTab.pnlFlowRecent1.Controls)
        ' The file no library points at any more is the one left to clean.
        Assert.Equal(1, LibraryDataHelper.deleteUnusedFiles())
    End Sub

    ''' <summary>
    ''' The pinned Recent files entry shows no close button: a click where it would be asks
    ''' nothing and keeps the reserved row (the program needs it to start).
    ''' </summary>
    <Fact>
    Public Sub PinnedRecentFiles_HasNoWorkingDeleteButton()
        Dim recentsTab = Recents()
        Dim pinned = recentsTab.Controls.OfType(Of UCLibraryRecentElement)().Single()
        Using answer As New ModalAnswer()
            ClickCloseButton(pinned)
            Assert.Empty(answer.Seen)
        End Using
        Assert.Equal(1, New T_LibraryTableAdapter().GetDtLibraryRecentFiles().Rows.Count)
        ' The click is an ordinary one: it opens the recent files.
        Assert.NotNull(explorer.UcIndTabCtrl1.getUCLibraryRecentFilesTab())
    End Sub

    ''' <summary>A left mouse-up at (x, y) on a button of the tabs or the recent libraries.</summary>
    Private Shared Sub MouseUpAt(button As Control, x As Integer, y As Integer)
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(button, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>
    ''' A click on the lower part of an entry's drawn close icon (centred in the entry) asks to
    ''' delete the library and opens nothing.
    ''' </summary>
    <Fact>
    Public Sub DeleteButton_AnswersOnTheLowerPartOfItsIcon()
        Dim library = NewLibrary("Docs")
        Dim entry = Recents().pnlFlowRecent1.Controls.OfType(Of UCLibraryRecentElement)().Single()
        Using answer As New ModalAnswer()
            MouseUpAt(entry.GalnolorButton1, entry.GalnolorButton1.Width - 18, entry.GalnolorButton1.Height \ 2 + 14)
            Assert.Single(answer.Seen)
        End Using
        Assert.Null(explorer.UcIndTabCtrl1.getUCTabByKey(library.id))
    End Sub

    ''' <summary>
    ''' Handlers of the tab control can refuse: clearing canAdd keeps a library's tab out, setting
    ''' cancel on its close keeps it open.
    ''' </summary>
    <Fact>
    Public Sub LibraryTab_HandlersCanRefuseAddingAndClosing()
        Dim library = NewLibrary("Docs")
        Dim recentsTab = Recents()
        Dim tabs = explorer.UcIndTabCtrl1
        Dim refuse As GalnolorTabControl.tabBeforeAddEventEventHandler = Sub(s, t, ByRef canAdd) canAdd = False
        AddHandler tabs.tabBeforeAddEvent, refuse
        recentsTab.OpenLibrary(library)
        RemoveHandler tabs.tabBeforeAddEvent, refuse
        Assert.Equal(1, tabs.tabCount)
        recentsTab.OpenLibrary(library)
        Dim tab = tabs.getUCTabByKey(library.id)
        AddHandler tab.tabPageCloseEvent, Sub(t, ByRef cancel) cancel = True
        MouseUpAt(tab.btnTab, tab.btnTab.Width - 10, tab.btnTab.Height \ 2)
        Assert.Same(tab, tabs.getUCTabByKey(library.id))
        Assert.False(tab.IsDisposed)
    End Sub

    ''' <summary>
    ''' The Recent files tab, opened and selected again, leaves the explorer's cursor as it was.
    ''' </summary>
    <Fact>
    Public Sub RecentFilesTab_LeavesTheDefaultCursor()
        ShowExplorer()
        explorer.loadLibraryRecentFiles()
        Assert.Equal(Cursors.Default, explorer.Cursor)
        explorer.loadLibraryRecentFiles()
        Assert.Equal(Cursors.Default, explorer.Cursor)
    End Sub

    ''' <summary>
    ''' Closing a library tab with unsaved files: Yes to the save question, and a save that fails
    ''' (the database file is damaged) is shown, and the tab stays open with its changes.
    ''' </summary>
    <Fact>
    Public Sub ClosingTab_ShowsAFailedSave()
        ShowExplorer()
        Dim tab = explorer.LoadLibrary(NewLibrary("Docs"))
        tab.ucLib.LibraryFilesAddedList.AddIfNotExist(New FileObject(New FileInfo(NewFile("a.txt"))))
        File.WriteAllText(T_LibraryTableAdapter.DataBaseFile, "damaged")
        Dim boxes As New List(Of String)
        Using answer As New ModalAnswer(Sub(f)
                                            If TypeOf f Is frmDlg Then DirectCast(f, frmDlg).OK_Button.PerformClick() Else boxes.Add(BoxText(f)) : f.Close()
                                        End Sub)
            MouseUpAt(tab.btnTab, tab.btnTab.Width - 10, 10)
            Assert.Equal(2, answer.Seen.Count)
        End Using
        Assert.Contains("not a database", Assert.Single(boxes))
        Assert.False(tab.IsDisposed)
        Assert.True(tab.ucLib.checkChanges)
    End Sub

    ''' <summary>
    ''' The database tool runs the typed statement: the count of changed rows, or the error.
    ''' </summary>
    <Fact>
    Public Sub Inspector_ShowsTheCountOfChangedRowsOrTheError()
        NewLibrary("Docs")
        Using inspector As New FrmDDBBInspector
            inspector.Show()
            inspector.RichTextBox1.Text = "UPDATE T_Library SET FileCount = 3"
            inspector.Button1.PerformClick()
            Assert.Equal("Result of query: 2", inspector.RichTextBox2.Text.Trim())
            inspector.RichTextBox2.Clear()
            inspector.RichTextBox1.Text = "UPDATE NoSuchTable SET x = 1"
            inspector.Button1.PerformClick()
            Assert.Contains("no such table", inspector.RichTextBox2.Text)
        End Using
    End Sub
End Class
