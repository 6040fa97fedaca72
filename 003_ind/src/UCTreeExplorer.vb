Imports ind.win

''' <summary>
''' Lista los ficheros de la carpeta seleccionada en el arbol (expTree) para arrastrarlos a una
''' libreria: el arrastre lleva las rutas como DataFormats.FileDrop, que el listview de
''' UCCryptExplorer recoge en su DragDrop.
''' </summary>
Public Class UCTreeExplorer

    Private WithEvents expTree_m As ExpTreeLib.ExpTree

    ''' <summary>
    ''' Arbol cuya seleccion sigue la lista. Se asigna en tiempo de ejecucion (UCExplorer_Load).
    ''' </summary>
    Public Property expTree As ExpTreeLib.ExpTree
        Get
            Return expTree_m
        End Get
        Set(ByVal value As ExpTreeLib.ExpTree)
            expTree_m = value
        End Set
    End Property

    Private Sub expTree_m_ExpTreeNodeSelected(ByVal pathName As String, ByVal CSI As ExpTreeLib.CShItem) Handles expTree_m.ExpTreeNodeSelected
        loadFolderFiles(pathName)
    End Sub

    ''' <summary>
    ''' Carga los ficheros (no las subcarpetas, que ya estan en el arbol) de la carpeta. Name de cada
    ''' fila es su ruta completa.
    ''' </summary>
    Public Sub loadFolderFiles(ByVal folderPath As String)
        Me.lvFiles.BeginUpdate()
        Try
            Me.lvFiles.Items.Clear()
            If folderPath Is Nothing OrElse Not IO.Directory.Exists(folderPath) Then Exit Sub
            Dim files() As IO.FileInfo = New IO.DirectoryInfo(folderPath).GetFiles()
            Array.Sort(files, Function(a, b) String.Compare(a.Name, b.Name, StringComparison.CurrentCultureIgnoreCase))
            For Each fi As IO.FileInfo In files
                Dim lvi As New ListViewItem(fi.Name)
                lvi.Name = fi.FullName
                lvi.ToolTipText = fi.FullName
                lvi.ImageIndex = UCCryptExplorer.getSHFILEINFO(fi.Name).iIcon
                Me.lvFiles.Items.Add(lvi)
            Next
        Catch ex As Exception
            Msg.mError(ex, "")
        Finally
            Me.lvFiles.EndUpdate()
        End Try
    End Sub

    Private Sub lvFiles_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFiles.HandleCreated
        ' Misma lista de imagenes de sistema que el explorador de librerias
        ExpTreeLib.SystemImageListManager.SetListViewImageList(Me.lvFiles, False, False)
    End Sub

    Private Sub lvFiles_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvFiles.ItemDrag
        Dim paths As New List(Of String)
        For Each lvi As ListViewItem In Me.lvFiles.SelectedItems
            paths.Add(lvi.Name)
        Next
        If paths.Count = 0 Then Exit Sub
        Me.lvFiles.DoDragDrop(New DataObject(DataFormats.FileDrop, paths.ToArray()), DragDropEffects.Copy)
    End Sub

End Class
