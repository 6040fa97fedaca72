Imports System.Diagnostics
Imports System.Drawing
Imports ind
Imports ind.settings

''' <summary>
''' The explorer tree of the program's explorer: a folder dragged from it onto a library adds the
''' folder's files, its subfolders' included; the last selected folder is selected again, and its
''' files listed, when the explorer is shown at the next start.
''' </summary>
Public Class ExplorerTreeTests
    Inherits ExplorerTestBase

    Private Function FolderWithSubfolder() As String
        NewFile(Path.Combine("folderA", "a1.txt"))
        NewFile(Path.Combine("folderA", "a2.txt"))
        NewFile(Path.Combine("folderA", "sub", "b1.txt"))
        Return Path.Combine(tempDir, "folderA")
    End Function

    ''' <summary>
    ''' The folder's node is dragged with the X pointer (xdotool), as a user drags it.
    ''' </summary>
    <Fact>
    Public Sub FolderDraggedFromTheTree_AddsAllItsFiles()
        Dim folder As String = FolderWithSubfolder()
        Dim ucLib = OpenNewLibrary()
        Assert.True(explorer.ExpTree1.ExpandANode(folder))
        ' The folder's node lies deep in the tree: widen the tree so that it can be seen
        explorer.SplitMain.SplitterDistance = 420
        explorer.SplitExplorer.SplitterDistance = 400
        ' A press on the selected node starts renaming it: the drag starts from the parent's selection
        Dim tree = explorer.ExpTree1.Controls.OfType(Of TreeView)().Single()
        Dim folderNode As TreeNode = tree.SelectedNode
        tree.SelectedNode = folderNode.Parent
        folderNode.EnsureVisible()
        Application.DoEvents()
        Dim node As Rectangle = folderNode.Bounds
        Dim from As Point = tree.PointToScreen(New Point(node.Left + 10, node.Top + node.Height \ 2))
        ' Dropped low on the list, beside the assistant's texts (they take no drop)
        Dim target As Point = ucLib.lvTreeExp.PointToScreen(New Point(20, ucLib.lvTreeExp.Height - 40))
        Dim steps As String = String.Join(" ", {2, 4, 6, 8, 10, 14, 20}.Select(Function(d) String.Format("mousemove {0} {1} sleep 0.1", from.X + d, from.Y)))
        Using xdotool As Process = Process.Start("xdotool", String.Format("mousemove {0} {1} sleep 0.3 mousedown 1 sleep 0.3 {2} mousemove {3} {4} sleep 0.5 mouseup 1", from.X, from.Y, steps, target.X, target.Y))
            WaitFor(Function() ucLib.lvTreeExp.Items.Count = 3)
            xdotool.WaitForExit()
        End Using
        Assert.Equal({Path.Combine(folder, "a1.txt"), Path.Combine(folder, "a2.txt"), Path.Combine(folder, "sub", "b1.txt")},
                     ucLib.lvTreeExp.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).OrderBy(Function(p) p))
    End Sub

    ''' <summary>
    ''' A folder whose subfolder cannot be read, dropped on a library: the error is shown and none of
    ''' its files is left over for the next drop. The drop reads as an ordinary user (setfsuid), since
    ''' root reads any folder.
    ''' </summary>
    <Fact>
    Public Sub DroppedFolderWithUnreadableSubfolder_IsShownAndLeavesNothingBehind()
        Dim folder As String = FolderWithSubfolder()
        chmod(Directory.CreateDirectory(Path.Combine(folder, "locked")).FullName, 0)
        Dim other As String = NewFile("other.txt")
        Dim ucLib = OpenNewLibrary()
        Dim fsuid As Integer = setfsuid(65534)
        Try
            Using answer As New ModalAnswer()
                DropFiles(ucLib.lvTreeExp, folder)
                Assert.Single(answer.Seen)
            End Using
        Finally
            setfsuid(fsuid)
        End Try
        DropFiles(ucLib.lvTreeExp, other)
        Assert.Equal({other}, ucLib.lvTreeExp.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        Assert.Equal(1, ucLib.LibraryFilesAddedList.Count)
    End Sub

    ''' <summary>
    ''' A double click on the splitter collapses the explorer; a second one brings it back at its width.
    ''' </summary>
    <Fact>
    Public Sub SplitterDoubleClick_CollapsesAndExpandsTheExplorer()
        ShowExplorer()
        explorer.SplitMain.SplitterDistance = 200
        Dim onDoubleClick = GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onDoubleClick.Invoke(explorer.SplitMain, {EventArgs.Empty})
        Assert.Equal(34, explorer.SplitMain.SplitterDistance)
        onDoubleClick.Invoke(explorer.SplitMain, {EventArgs.Empty})
        Assert.Equal(200, explorer.SplitMain.SplitterDistance)
        Assert.True(explorer.ExpTree1.Visible)
    End Sub

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function setfsuid(uid As Integer) As Integer
    End Function

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function chmod(path As String, mode As Integer) As Integer
    End Function

    ''' <summary>
    ''' A saved folder that is gone is simply not selected: no box, no list.
    ''' </summary>
    <Fact>
    Public Sub LastFolder_IsSelectedAgainWithItsFilesListed()
        Dim folder As String = FolderWithSubfolder()
        SettingsShortcut.SettingsLink.ExplorerLastFolder = folder
        ShowExplorer()
        Assert.Equal(folder, explorer.lblExplorerTop.Text)
        Assert.Equal({"a1.txt", "a2.txt"}, explorer.UcTreeExplorer1.lvFiles.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))

        Dim gone As String = Path.Combine(tempDir, "gone")
        SettingsShortcut.SettingsLink.ExplorerLastFolder = gone
        Using other As New Form, otherExplorer As New UCExplorer With {.Dock = DockStyle.Fill}, answer As New ModalAnswer()
            other.Controls.Add(otherExplorer)
            other.Show()
            Application.DoEvents()
            Assert.Empty(answer.Seen)
            Assert.NotEqual(gone, otherExplorer.lblExplorerTop.Text)
            Assert.Equal(0, otherExplorer.UcTreeExplorer1.lvFiles.Items.Count)
        End Using
    End Sub
End Class
