Option Explicit On
Option Strict On
Imports ind.cte
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.IO
Imports ind.crypt
Imports ind.crypt.Crypto
Imports ind.tools
Imports ind.tools.[error]
Imports ind.win
Imports ind.win.ListViewHelper
Imports ind.lang
Imports ind.log
Imports ExpTreeLib.ShellDll
Imports ind.exceptions
Imports System.Collections.Generic
Imports System.Data.SqlServerCe

Public Class UCCryptExplorer
#Region " variables "
    ''' <summary>
    ''' Shared by every instance and passed as the flags to SHGetFileInfo in getSHFILEINFO.
    ''' </summary>
    Public Shared SHFileInfodwFlag As Integer = 16401
    ''' <summary>
    ''' Las filas que contendran el TabPageUserC
    ''' </summary>
    Private _TabPageContainer As UCLibraryTabpage
    Private WithEvents assistant As UCAssistantMessage

    ''' <summary>
    ''' Libreria consultada y cargada
    ''' </summary>
    ''' <remarks></remarks>
    Public WithEvents LibraryLoaded As LibraryObj

    ''' <summary>
    ''' Keep these three collections in step. LibraryFilesList holds the library as last loaded or
    ''' saved. LibraryFilesAddedList holds files added in this session and not yet saved.
    ''' LibraryFilesRemovedList holds files taken out in this session. A file never stays in both
    ''' the added and removed lists, because adding takes it out of the removed list and removing
    ''' takes it out of the added list.
    ''' </summary>
    Public LibraryFilesList As New FileObjCollection
    Public LibraryFilesAddedList As New FileObjCollection
    Public LibraryFilesRemovedList As New FileObjCollection

    '' Forzador en operaciones simples
    Public operationInProgress As operationEnum

    ''' <summary>
    ''' Variable que sera medida en la carga inicial,para luego saber cuantas limpiezas de objetos hizo el consolidador
    ''' </summary>
    Public lvItems_InitialCount As Integer


    ' The number of items to initially create on the state control, to make it appear to be loaded faster.
    Private _InitialLoadLimit As Integer = 32
    ' The maximum number of items to add to the state control on each update interval after the initial display.
    Private _WorkUpdateInterval As Integer = 100

    Private progress As UCCryptProgressB
    Private bgwp As BackGroundWorkItemsToParams
#End Region

#Region "events gui"
    '' Eventos procesados (en el form principal)
    ''' <summary>
    ''' Informe de ficheros que se van encriptando,sin detalle de proporcion por cien,porque se utiliza este metodo para todos los elementos
    ''' </summary>
    ''' <param name="fileName">nombre de archivo(para mostrar en pantalla)</param>
    ''' <param name="filePath">ruta del archivo</param>
    ''' <remarks></remarks>
    Public Event FileEncryptedEvent(ByVal fileName As String, ByVal filePath As String, ByVal action As CryptoActionEnum)

    Private Sub UCCryptExplorer_FileEncryptedEvent(ByVal fileName As String, ByVal filePath As String, ByVal action As CryptoActionEnum) Handles Me.FileEncryptedEvent
        If action = CryptoActionEnum.Decrypt Then
            Me.tssFileName.Text = String.Format(UILang.frmMain_myAppEvents_FileEncryptedEvent_Dec, fileName, filePath)
        Else
            Me.tssFileName.Text = String.Format(UILang.frmMain_myAppEvents_FileEncryptedEvent_Enc, fileName, filePath)
        End If
    End Sub
#End Region

#Region "initialise "
    ''' <summary>
    ''' 2º paso de la carga.Asigna la libreria que se va a cargar en el explorador.
    ''' 1º paso se hizo en el container(TabPage) cuando llamo al initConfigEx
    ''' </summary>
    ''' <param name="libraryToOpen"></param>
    ''' <remarks></remarks>
    Public Sub initConfig(ByVal libraryToOpen As LibraryDataSet.T_LibraryRow)
        '' 2º Paso.Carga de los datos desde disco a partir de la referencia a la libreria
        LibraryLoad(libraryToOpen)
        '' Libreria abierta (por el momento,si sale una vez que se acaba implementar la vista en cuatro o mas ventanas.. hacer un bucle por las ventanas)
        Me.lblEncryptedLib.Text = libraryToOpen.Name

    End Sub
#End Region

#Region " properties "
    Public Property TabPageContainer() As UCLibraryTabpage
        Get
            Return _TabPageContainer
        End Get
        Set(ByVal Value As UCLibraryTabpage)
            _TabPageContainer = Value
        End Set
    End Property

    ''' <summary>
    ''' Maximum # of Items to build in GUI Thread for initial display
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Description("Maximum # of Items to build in GUI Thread for initial display")> _
    <System.ComponentModel.Category("Misc")> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DefaultValue(32)> _
    Public Property InitialLoadLimit() As Integer
        Get
            Return _InitialLoadLimit
        End Get
        Set(ByVal Value As Integer)
            _InitialLoadLimit = Value
        End Set
    End Property

    ''' <summary>
    ''' Maximum # of Items in each Background update interval
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.DefaultValue(100)> _
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.Description("Maximum # of Items in each Background update interval")> _
    <System.ComponentModel.Category("Misc")> _
    Public Property WorkUpdateInterval() As Integer
        Get
            Return _WorkUpdateInterval
        End Get
        Set(ByVal Value As Integer)
            _WorkUpdateInterval = Value
        End Set
    End Property
#End Region


#Region "events of gui"
    ''' <summary>
    ''' Evento para informar que se ha modificado el estado(añadiendo o cargando objetos)
    ''' </summary>
    ''' <param name="listViewItemOper"></param>
    ''' <param name="addedCount">Lo que se añade al total</param>
    ''' <param name="newCount">Total Items en el listview</param>
    ''' <remarks></remarks>
    Public Event LvItemAddedCountEvent(ByVal listViewItemOper As listViewItemOperationEnum, ByVal addedCount As Integer, ByVal newCount As Integer)

    Public Event lvItemSelectedEvent(ByVal lviListSel As ListView.SelectedListViewItemCollection)

    ''' <summary>
    ''' Evento para informar de que el proyecto ha sido cargado y se puede ir mirando ficheros
    ''' </summary>
    ''' <param name="projectFileInfo"></param>
    ''' <remarks></remarks>
    Public Event ProjectLoadedEvent(ByVal projectFileInfo As LibraryObj)

    Private Sub UCCryptExplorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myAppEvents_LanguageChangedEvent()
        setListViewWidth()
        configureAssistant()
    End Sub

    Private Sub configureAssistant()
        ' The assistant is shown only when the list is empty at load time.
        If Me.lvTreeExp.Items.Count = 0 Then
            Me.assistant = New UCAssistantMessage()
            Me.assistant.Parent = Me
            Me.assistant.Left = 70
            Me.assistant.Top = 60
            Me.assistant.Visible = True
            Me.assistant.BringToFront()
            AddHandler Me.assistant.btnClose.Click, AddressOf assistant_btnClose_Click
        End If
    End Sub

    Private Sub assistant_btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        removeAssistant()
    End Sub
    Friend Sub removeAssistant()
        If assistant IsNot Nothing Then
            assistant.Visible = False
            ' Unhook before disposing, and clear the field so later calls do nothing. It is called
            ' on every drag enter and after each list file load.
            RemoveHandler assistant.btnClose.Click, AddressOf assistant_btnClose_Click
            assistant.Dispose()
            assistant = Nothing
        End If
    End Sub

    Private Sub setListViewWidth()
        Try
            If My.Settings.CryptListViewColumnWidth <> "" Then
                ' The setting holds "|"-separated widths, for example "200|350|65|40". Any bad
                ' number, or more entries than columns, falls back to the defaults below. Widths
                ' applied before the failure stay on columns from index 4 onward.
                Dim widths() As String = Split(My.Settings.CryptListViewColumnWidth, "|")
                For i = 0 To widths.Length - 1
                    lvTreeExp.Columns(i).Width = CInt(widths(i))
                Next
            End If
        Catch ex As Exception
            '' Si da error cogemos por defecto las dimensiones predeterminadas y punto..
            lvTreeExp.Columns(0).Width = 200
            lvTreeExp.Columns(1).Width = 350

            lvTreeExp.Columns(2).Width = 65
            lvTreeExp.Columns(3).Width = 40
        End Try

    End Sub

    Private Sub lvTreeExp_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles lvTreeExp.HandleCreated
        ' This runs each time the list handle is created, so the system image list is attached
        ' again. StateImageList is set afterwards, so the lock state image stays in place.
        ExpTreeLib.SystemImageListManager.SetListViewImageList(lvTreeExp, False, False)
        Me.lvTreeExp.StateImageList = Me.lstViewImageListState
    End Sub
    Private Sub LvItemAddedCountEvent_Handler(ByVal listViewItemOper As listViewItemOperationEnum, ByVal addedCount As Integer, ByVal newCount As Integer) Handles Me.LvItemAddedCountEvent
        Me.lblListViewItemCount.Text = String.Format(UCCryptExplorerLang.UCExplorer_lblListViewItemCount, newCount)
        If listViewItemOper = listViewItemOperationEnum.removeItem Then
            Me.tssFileCount.Text = String.Format(UCCryptExplorerLang.UcExplorer_LvItemRemoveCountEvent, addedCount)
        ElseIf listViewItemOper = listViewItemOperationEnum.addItem Then
            Me.tssFileCount.Text = String.Format(UCCryptExplorerLang.UcExplorer_LvItemAddedCountEvent, addedCount)
        ElseIf listViewItemOper = listViewItemOperationEnum.loadingLibrary Then
            Me.tssFileCount.Text = String.Format(UCCryptExplorerLang.UcExplorer_LvItemAddedLibraryLoad, addedCount)
        ElseIf listViewItemOper = listViewItemOperationEnum.savingLibrary Then
            Me.tssFileCount.Text = String.Format(UCCryptExplorerLang.UcExplorer_LvItemSaveCountEvent, addedCount)
        End If
    End Sub
    Private Sub lvItemSelectedEvent_Handler(ByVal lviListSel As ListView.SelectedListViewItemCollection) Handles Me.lvItemSelectedEvent
        Me.tssFileCount.Text = ""
        Me.tssFileName.Text = ""
        Dim count As Integer = lviListSel.Count
        If count = 0 Then
            Me.tssStatusExplorer.Text = ""
        Else
            Me.tssStatusExplorer.Text = String.Format(UILang.frmMain_ucCryptExp_lvItemSelectedEvent, count)
        End If
    End Sub

    Private Sub lvTreeExp_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles lvTreeExp.ColumnWidthChanged
        ' Only the first four columns are saved. This also fires while setListViewWidth applies
        ' the stored widths.
        Dim width As String = String.Format("{0}|{1}|{2}|{3}", lvTreeExp.Columns(0).Width, lvTreeExp.Columns(1).Width, lvTreeExp.Columns(2).Width, lvTreeExp.Columns(3).Width)
        My.Settings.CryptListViewColumnWidth = width
    End Sub

    Private Sub lvTreeExp_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvTreeExp.ItemSelectionChanged
        RaiseEvent lvItemSelectedEvent(Me.lvTreeExp.SelectedItems)
    End Sub

#End Region

#Region " methods gui"
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Try
            Dim count As Integer
            Dim lvCol As ListView.SelectedListViewItemCollection = Me.lvTreeExp.SelectedItems
            count = lvCol.Count
            ' With one item, the menus follow its state. With several, all actions are shown
            ' because the states may be mixed. Errors while opening the menu are ignored, and the
            ' menu still appears.
            If count = 1 Then
                mniFolderOpen.Visible = True
                Dim cFile As FileObject
                Dim lvi As ListViewItemEx = CType(lvCol.Item(0), ListViewItemEx)
                cFile = lvi.coFile()
                If cFile.state = CryptoActionEnum.Encrypt Then
                    mniDecrypt.Visible = True
                    mniEncrypt.Visible = False
                    mniDecryptAndOpen.Visible = True
                ElseIf cFile.state = CryptoActionEnum.Decrypt Then
                    mniDecrypt.Visible = False
                    mniEncrypt.Visible = True
                    mniDecryptAndOpen.Visible = False
                End If
            ElseIf count > 1 Then
                mniFolderOpen.Visible = False
                mniDecrypt.Visible = True
                mniEncrypt.Visible = True
                mniDecryptAndOpen.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lvTreeExp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvTreeExp.DoubleClick
        Dim lvCtrl As ListView = CType(sender, ListView)
        Dim lvCol As ListView.SelectedListViewItemCollection = lvCtrl.SelectedItems
        Try
            Dim fPath As String = lvCol.Item(0).SubItems(1).Text
            If Not IO.File.Exists(fPath) Then
                ' This dialog is relabelled. Its OK button removes the item from the library, and
                ' nothing is deleted from disk.
                Dim dlg As frmDlg = Msg.mQuestionDlg(UCCryptExplorerLang.EncryptDecryptItem_questionFileNotfound, "", Msg.MessageIconEnum.Warning, frmDlg.FocusButtonEnum.Cancel)
                dlg.OK_Button.Text = UCCryptExplorerLang.EncryptDecryptItem_questionFileNotfound_BtnDelete
                dlg.Cancel_Button.Text = UCCryptExplorerLang.EncryptDecryptItem_questionFileNotfound_BtnNotDelete
                dlg.setFocusOnBtn(frmDlg.FocusButtonEnum.OK)

                Dim result As DialogResult = dlg.ShowDialog()
                If result = Windows.Forms.DialogResult.Yes Then
                    '' Quitamos el elemento de la lista
                    Dim lvi As ListViewItemEx = CType(lvCol.Item(0), ListViewItemEx)
                    LviRemove(lvi)
                End If
                Return
            End If

            ' Decrypting from a double-click acts on the whole selection, not only the first item.
            If FileObject.fileIsEncrypted(fPath) Then
                Me.EncryptOrDecryptSelectedItems(CryptoActionEnum.Decrypt, DecryptOpenActionEnum.DecryptAndOpen)
            Else
                ind.tools.FileDataHelper.openFile(fPath)
            End If
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try


    End Sub
    Private Sub lvTreeExp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvTreeExp.MouseUp
        Dim lvCtrl As ListView = CType(sender, ListView)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim count As Integer
            count = lvCtrl.SelectedItems.Count
            If count = 0 Then
                ' With nothing selected, the menu is taken off so a right-click on empty space
                ' shows nothing.
                lvCtrl.ContextMenuStrip = Nothing
            Else
                lvCtrl.ContextMenuStrip = Me.ContextMenuStrip1
                If count = 1 Then
                    lvCtrl.ContextMenuStrip.Show(lvCtrl, New System.Drawing.Point(e.X, e.Y))
                Else
                    lvCtrl.ContextMenuStrip.Show(lvCtrl, New System.Drawing.Point(e.X, e.Y))
                End If
            End If
        End If
    End Sub
    Private Sub mniOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniOpen.Click
        Dim lvCol As ListView.SelectedListViewItemCollection = Me.lvTreeExp.SelectedItems
        For Each lvi As ListViewItemEx In lvCol
            Dim fullPath As String = lvi.SubItems(1).Text
            ' Files missing from disk are skipped without any message.
            If IO.File.Exists(fullPath) Then
                ind.tools.FileDataHelper.openFile(fullPath)
            End If
        Next
    End Sub
    Private Sub mniEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniEncrypt.Click
        Me.EncryptOrDecryptSelectedItems(CryptoActionEnum.Encrypt, DecryptOpenActionEnum.None)
    End Sub
    Private Sub mniDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniDecrypt.Click
        ' DecryptAndNoOpen forces no opening even when the global open-after-decrypt setting is
        ' on.
        Me.EncryptOrDecryptSelectedItems(CryptoActionEnum.Decrypt, DecryptOpenActionEnum.DecryptAndNoOpen)
    End Sub
    Private Sub mniDecryptAndOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniDecryptAndOpen.Click
        Me.DecryptSelectedItems(DecryptOpenActionEnum.DecryptAndOpen)
    End Sub
    Private Sub mniRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniRemove.Click
        removeListViewItem()
    End Sub
    Private Sub mniRemoveFromLibraries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniRemoveFromLibraries.Click
        removeListViewItem(True)
    End Sub
    Private Sub removeListViewItem(Optional ByVal removeFromLibraries As Boolean = False)
        Try
            Dim lvCol As ListView.SelectedListViewItemCollection = Me.lvTreeExp.SelectedItems
            If lvCol.Count > 0 Then
                Dim msgTxt As String = UCCryptExplorerLang.ucCryptExp_mniRemove_msgdelete
                If lvCol.Count = 1 Then
                    Dim iLvi As ListViewItemEx = CType(lvCol(0), ListViewItemEx)
                    msgTxt = msgTxt & vbCr & iLvi.SubItems.Item(0).Text
                End If
                Dim dlg As frmDlg = Msg.mQuestionDlg(msgTxt, "", Msg.MessageIconEnum.Warning, frmDlg.FocusButtonEnum.Cancel)
                Dim dlgResult As DialogResult = dlg.ShowDialog()
                ' Only a No answer cancels the removal.
                If dlgResult = Windows.Forms.DialogResult.No Then Exit Sub

                For Each lvi As ListViewItemEx In lvCol
                    LviRemove(lvi)
                Next
            End If
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub
    Private Sub mniFolderOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniFolderOpen.Click
        Try
            Dim lvCol As ListView.SelectedListViewItemCollection = Me.lvTreeExp.SelectedItems
            Dim lvi As ListViewItemEx = CType(lvCol.Item(0), ListViewItemEx)
            Dim fPath As String = lvi.SubItems(1).Text
            Dim fi As IO.FileInfo = New IO.FileInfo(fPath)
            Dim FolderPath As String = fi.DirectoryName
            ' The path is quoted so folders with spaces reach explorer.exe as one argument.
            Process.Start("explorer.exe", """" & FolderPath & """")
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub
    Private Sub mniZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniZip.Click
        compressFiles()
    End Sub
    Public Sub compressFiles()
        Dim lvCol As ListView.SelectedListViewItemCollection = Me.lvTreeExp.SelectedItems
        If lvCol.Count = 0 Then Exit Sub

        Dim compressedFileName As String = "test.7z"
        '' Obtencion del nombre asignado
        Dim saveD As New SaveFileDialog
        Try
            saveD.FileName = ""
            saveD.Title = UCCryptExplorerLang.OpenDialog_CompressFileNew
            saveD.RestoreDirectory = True
            saveD.Filter = String.Format("{0} (*.*)|*.zip|*.rar|*.7z", UILang.frmMain_mniProjectNew_Click_openfilter)
            If saveD.ShowDialog() = DialogResult.OK Then
                compressedFileName = saveD.FileName
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Msg.mError(ex, "")
        Finally
            saveD.Dispose()
        End Try
        Try

            Dim si As New ProcessStartInfo
            '' Prorgrama a utilizar
            si.FileName = "7z.exe"
            Dim files As String = ""
            '' Ficheros seleccionados
            For Each lvi As ListViewItemEx In lvCol
                Dim fullPath As String = lvi.SubItems(1).Text
                ' Each path is quoted. For two files this gives ' "C:\a.txt"  "C:\b.txt" '.
                files = files & " """ & fullPath & """ "
            Next

            si.WindowStyle = ProcessWindowStyle.Hidden
            ' Parametros,la a significa que se trata de un añadido de compresion
            si.Arguments = "a " & """" & compressedFileName & """ " & files

            ' The process is not waited on, so the message below appears while 7-Zip may still be
            ' writing the archive.
            System.Diagnostics.Process.Start(si)

            ind.win.Msg.mInformation(String.Format(UCCryptExplorerLang.mniZip_Click_result, compressedFileName), "")
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub
#End Region

#Region " configure encrypt "
    Public Sub EncryptOrDecryptSelectedItems(ByVal EncryptOrDecrypt As CryptoActionEnum, Optional ByVal DecryptOpenActionSelected As DecryptOpenActionEnum = DecryptOpenActionEnum.None)
        Try
            If EncryptOrDecrypt = CryptoActionEnum.Encrypt Then
                Me.EncryptSelectedItems()
            ElseIf EncryptOrDecrypt = CryptoActionEnum.Decrypt Then
                Me.DecryptSelectedItems(DecryptOpenActionSelected)
            End If
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub
    Enum DecryptOpenActionEnum As Short
        None = -1
        DecryptAndOpen = 0
        DecryptAndNoOpen = 1
    End Enum
#End Region

#Region " encrypt "
    Private Sub EncryptSelectedItems()
        Try
            ConfigureBackGroundWorkItemsToParams(CryptoActionEnum.Encrypt, DecryptOpenActionEnum.DecryptAndNoOpen)
            BackgroundWorker1.RunWorkerAsync(bgwp)
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Copy the selection into ItemBagCls objects on the UI thread before the worker starts. The
    ''' worker then reads only these copies and never the ListView. The list is disabled so the
    ''' selection cannot change during the run.
    ''' </summary>
    Private Sub ConfigureBackGroundWorkItemsToParams(ByVal EncryptOrDecrypt As CryptoActionEnum, ByVal openAfterDecrypt As DecryptOpenActionEnum)
        Dim lvCol As ListView.SelectedListViewItemCollection = Me.lvTreeExp.SelectedItems
        '' Alimentación de la variable de paso de parametros a la operación asincrona
        Me.bgwp = New BackGroundWorkItemsToParams
        Me.bgwp.lvColSelected = lvCol
        Me.bgwp.EncryptOrDecrypt = EncryptOrDecrypt
        '' Recorremos todos los items del listview y cargamos los valores que nos interesan (la posición del item)
        Dim ibCls As UCCryptExplorer.ItemBagCls
        For Each lvi As ListViewItemEx In Me.bgwp.lvColSelected
            '' Creamos el bagCls
            ibCls = New ItemBagCls
            '' Conseguimos su posición
            ibCls.lviIndex = lvi.Index()
            '' Referencia a item original
            ibCls.lviOriginal = lvi
            '' Conseguimos ruta si es que va a hacer falta
            ibCls.FilePathTo = lvi.SubItems(1).Text
            ibCls.co = lvi.coFile
            ibCls.openAfterDecrypt = openAfterDecrypt
            ibCls.CryptoAction = EncryptOrDecrypt
            Me.bgwp.lvSelCol.Add(ibCls)
        Next

        '' Configuramos el progress que atendera los report erpogress del backgroundworker
        ConfigureProgress(EncryptOrDecrypt, lvCol.Count)

        '' Desactivamos el control y ponemos los cursores en espera
        Me.lvTreeExp.Enabled = False
        Me.lvTreeExp.Cursor = Cursors.WaitCursor
    End Sub
    Private Sub ConfigureProgress(ByVal EncryptOrDecrypt As CryptoActionEnum, ByVal maxItems As Integer)
        '' Creamos el ProgressBar(progress)
        Me.progress = New UCCryptProgressB()
        Me.progress.Parent = Me
        Me.progress.BringToFront()
        ' Place the progress control in the bottom-right corner and anchor it there. For a 672 by
        ' 240 control and a 200 by 60 progress control, the location is (472, 180).
        Me.progress.Location = New System.Drawing.Point((Me.Width - Me.progress.Width), (Me.Height - Me.progress.Height))
        Me.progress.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

        '' Configuration of progress
        Me.progress.ProgressBar1.Maximum = maxItems
        Me.progress.ProgressBar1.Minimum = 0
        Me.progress.BackgroundWorker1 = Me.BackgroundWorker1
        '' Configuration of messages
        If EncryptOrDecrypt = CryptoActionEnum.Encrypt Then
            Me.progress.lbl_Title.Text = UCCryptProgressLang.lbl_Title_encrypt
        Else
            Me.progress.lbl_Title.Text = UCCryptProgressLang.lbl_Title_decrypt
        End If

        Me.progress.Show()
    End Sub
    Private Sub EncryptDecryptSelectedItems_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) _
    Handles BackgroundWorker1.DoWork
        Dim bgwpLocal As BackGroundWorkItemsToParams = CType(e.Argument, BackGroundWorkItemsToParams)
        bgwpLocal.worker = CType(sender, BackgroundWorker)
        bgwpLocal.e = e
        e.Result = bgwpLocal
        Dim num As Integer = 0

        For Each ibCls_loop As ItemBagCls In bgwpLocal.lvSelCol
            num = num + 1
            Try
                '' Si me dan Cancel salgo.
                If bgwpLocal.worker.CancellationPending Then
                    bgwpLocal.e.Cancel = True
                    Exit Sub
                Else
                    '' Desencriptamos dependiendo del requerimiento.
                    If bgwpLocal.EncryptOrDecrypt = CryptoActionEnum.Encrypt Then
                        Try
                            Me.FileEncrypt(ibCls_loop)
                        Catch ex As Exception
                            ' Errors are collected per file and the loop goes on with the next
                            ' item, with no progress report for this one. They are shown
                            ' together when the run completes.
                            bgwpLocal.errorList.add(ex, ibCls_loop.lviOriginal)
                            Continue For
                        End Try
                    ElseIf bgwpLocal.EncryptOrDecrypt = CryptoActionEnum.Decrypt Then
                        Try
                            Me.FileDecrypt(ibCls_loop)
                        Catch ex As FileNotDecryptedException
                            bgwpLocal.errorList.add(ex, ibCls_loop.lviOriginal)
                            Continue For
                        Catch ex As Exception
                            bgwpLocal.errorList.add(ex, ibCls_loop.lviOriginal)
                            Continue For
                        End Try
                    End If

                    '' Informamos del progreso
                    BackgroundWorker1.ReportProgress(num, ibCls_loop)
                End If
            Catch ex As Exception
                '' Guardamos los errores en la lista de errores
                bgwpLocal.errorList.add(ex)

            End Try
        Next
    End Sub
    ''' <summary>
    ''' This runs on the UI thread. That is where the list item, the progress bar and the status
    ''' text may be updated with the FileObject that the worker changed.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
        Handles BackgroundWorker1.ProgressChanged
        Dim ibCls As ItemBagCls = CType(e.UserState, ItemBagCls)
        '' Mostrar los datos del fichero (al acabar)
        RaiseEvent itemChangeEvent(ibCls)
        Me.progress.ProgressBar1.Value = e.ProgressPercentage
        Me.progress.lblFileInprogress.Text = ibCls.co.FileNameWithoutExtension
        ibCls.co.forceRaiseEvent()
        RaiseEvent FileEncryptedEvent(ibCls.co.FileName, ibCls.co.FullPath, ibCls.CryptoAction)
    End Sub
    Private Sub EncryptDecryptSelectedItems_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            Me.progress.Hide()
            Me.progress.Dispose()
        Catch
        End Try
        ' Recuperamos los cursores normales
        Me.lvTreeExp.Cursor = Cursors.Default

        '' Nos comemos la excepcion...Asign<dos los valores al bgwp
        If Not e.Error Is Nothing Then
            bgwp.errorList.add(e.Error.Message, ErrorHelper.errorTypeEnum.Fatal)
        ElseIf e.Cancelled Then
            bgwp.errorList.add("Operation was cancelled", ErrorHelper.errorTypeEnum.Info)
        End If

        '' Activamos coCtl.UI
        Me.lvTreeExp.Enabled = True
        Me.lvTreeExp.Focus()

        '' Sacamos los errores por pantalla
        If bgwp.errorList.errorList.Count > 0 Then
            Dim errView As frmErrorVisor = frmErrorVisor.ShowVisor(Me.bgwp.errorList)
            errView.ShowDialog()
        End If
        ' Clear bgwp only here, after the error viewer closes. ProgressChanged and
        ' updateListViewItem read it for the whole run.
        bgwp = Nothing
    End Sub

    Private Function FileEncrypt(ByVal itemToEncrypt As ItemBagCls) As Boolean
        Dim encrypt As Crypto
        Dim ta1 As New LibraryDataSetTableAdapters.T_FilesTableAdapter
        Dim fInfo As System.IO.FileInfo
        Dim file As FileObject
        Dim NewTargetFile As String = itemToEncrypt.FilePathTo & "." & AppConst.fileCryptExtension
        ' The encrypted file sits next to the source with the crypt extension appended. For
        ' example, "report.pdf" becomes "report.pdf." followed by AppConst.fileCryptExtension.
        Dim name As String = System.IO.Path.GetFileName(itemToEncrypt.FilePathTo) + "." + AppConst.fileCryptExtension
        '' Alimentacion recursos
        If Not IO.File.Exists(itemToEncrypt.FilePathTo) Then
            '' Si el ficheroDestino ya existe es que alguien lo encrypto antes o el proceso se ha quedado a medio.
            'VCuando llagamos al final se ha hecho uno y se ha quedado otro...
            If IO.File.Exists(NewTargetFile) Then
                '' Creamos el nuevo fichero a insertar en el
                fInfo = New IO.FileInfo(NewTargetFile)
                file = New FileObject(fInfo)
                itemToEncrypt.co.SetByFileObject(file)
                '' Actualizamos los datos para este fichero
                ta1.UpdateFileByFullPath(NewTargetFile, file.length, file.dateLastAccess, My.Computer.Name, False, itemToEncrypt.FilePathTo)
                ta1.Dispose()
                Return True
            Else

                '' QURIA DECIR ... AQUI ERA EL PORQUE NO SE ENCRYPTABA
                Dim msgText As String = String.Format(UILang.FileNotFoundException, itemToEncrypt.FilePathTo)
                Throw New ind.exceptions.FileNotFoundException(msgText, itemToEncrypt.FilePathTo)
            End If
        End If
        ' A source that is already encrypted is reported as success and changes nothing.
        If FileObject.fileIsEncrypted(itemToEncrypt.FilePathTo) Then
            Return True
        End If

        encrypt = New Crypto(AppVars.AppPassword)
        encrypt.EncryptOrDecryptFile(itemToEncrypt.FilePathTo, NewTargetFile, CryptoActionEnum.Encrypt)

        '' Creamos el nuevo fichero a insertar en el
        fInfo = New IO.FileInfo(NewTargetFile)
        file = New FileObject(fInfo)
        itemToEncrypt.co.SetByFileObject(file)
        '' Actualizamos los datos para este fichero
        ta1.UpdateFileByFullPath(NewTargetFile, file.length, file.dateLastAccess, My.Computer.Name, False, itemToEncrypt.FilePathTo)
        ta1.Dispose()

        Return True
    End Function

#End Region

#Region " decrypt "
    Private Sub DecryptSelectedItems(ByVal DecryptOpenActionSelected As DecryptOpenActionEnum)
        Dim openAfterDecrypt As DecryptOpenActionEnum = DecryptOpenActionEnum.None
        '' Recuperamos los items seleccionados
        Dim lvCol As ListView.SelectedListViewItemCollection = Me.lvTreeExp.SelectedItems

        '' Declaramos las variables
        Dim count As Integer = lvCol.Count()
        Dim openAfterDecryptFlag As Boolean

        '' Preguntamos si proviene de un engrache y tenemos mas de cinco.
        '   (hay 2 opciones y el usuario elige abrir uno varias veces,hay que preguntar cuando se le eche mas de 5).
        If count > 5 And (AppVars.chkOpenAfterDecrypt Or DecryptOpenActionSelected = DecryptOpenActionEnum.DecryptAndOpen) Then
            Dim dlg As frmDlg = Msg.mQuestionDlg(String.Format(UILang.frmMain_tsbFileDecryptAndOpen_Click_msg, count), "", Msg.MessageIconEnum.Question, frmDlg.FocusButtonEnum.Cancel)
            dlg.Cancel_Button.Text = UILang.frmMain_tsbFileDecryptAndOpen_frmdlg_cancelButton
            Dim result As DialogResult = dlg.ShowDialog()
            If result = Windows.Forms.DialogResult.No Then
                ' OK.No abriremos ningun fichero
                openAfterDecrypt = DecryptOpenActionEnum.DecryptAndNoOpen
            End If

        End If
        '' Mantenemos la opcion global,...
        openAfterDecryptFlag = AppVars.chkOpenAfterDecrypt
        '' Si utilizan el boton de desencriptar..se desactivara la opcion global a ON
        If DecryptOpenActionSelected = DecryptOpenActionEnum.DecryptAndNoOpen Then
            openAfterDecryptFlag = False
            '' Si utilizan el boton de desencriptar se activara la opcion global a ON
        ElseIf DecryptOpenActionSelected = DecryptOpenActionEnum.DecryptAndOpen Then
            openAfterDecryptFlag = True
        End If


        If openAfterDecrypt = DecryptOpenActionEnum.DecryptAndNoOpen Then
            '' En caso de abrir.. La decision es la de abrir o no,no damos mas pasos atras
            openAfterDecryptFlag = False
        End If

        '' Configuramos dentro
        ConfigureBackGroundWorkItemsToParams(CryptoActionEnum.Decrypt, DecryptOpenActionEnum.DecryptAndNoOpen)
        '' -- Pasada la cuestión   

        If openAfterDecryptFlag = False Then
            ' Set this only after ConfigureBackGroundWorkItemsToParams, because that call replaces
            ' bgwp with a new object. The items themselves are always built with DecryptAndNoOpen.
            bgwp.DecryptOpenAction = DecryptOpenActionEnum.DecryptAndNoOpen
        ElseIf openAfterDecryptFlag = True Then
            bgwp.DecryptOpenAction = DecryptOpenActionEnum.DecryptAndOpen
        End If

        BackgroundWorker1.RunWorkerAsync(bgwp)
    End Sub
    Private Function FileDecrypt(ByVal itemToDecrypt As ItemBagCls) As String

        Dim fileName, directoryPath, extension, filePath As String
        Dim fInfo As System.IO.FileInfo
        Dim file As FileObject
        Dim myCrypto As Crypto
        Dim ta1 As LibraryDataSetTableAdapters.T_FilesTableAdapter
        filePath = itemToDecrypt.FilePathTo
        '' Extraemos el nombre con la ruta (con todas las extensiones)
        fileName = System.IO.Path.GetFileNameWithoutExtension(filePath)
        directoryPath = System.IO.Path.GetDirectoryName(filePath)
        '' Directorio del fichero completo + su nombre completo
        If Not System.IO.File.Exists(filePath) Then
            Dim DecryptedFile As String = System.IO.Path.Combine(directoryPath, fileName)
            ' Comprobamos si ya esta desencriptado
            If System.IO.File.Exists(DecryptedFile) Then
                file = New FileObject(New IO.FileInfo(DecryptedFile))
                itemToDecrypt.co.SetByFileObject(file)
                ta1 = New LibraryDataSetTableAdapters.T_FilesTableAdapter
                ta1.UpdateFileByFullPath(DecryptedFile, file.length, file.dateLastAccess, My.Computer.Name, False, itemToDecrypt.FilePathTo)
                ta1.Dispose()
                Return DecryptedFile
            End If
        End If
        '' Extraemos la extension unica(sin punto)
        extension = System.IO.Path.GetExtension(filePath)
        Dim fi As New System.IO.FileInfo(filePath)
        Dim newFileNameWithoutEncryptionExtension As String
        '' Comprobamos la extension para saber que nombre final asignar al fichero(hasta que no demos a decrypt el fichero sera .cf)

        If extension = "." & AppConst.fileCryptExtension Then
            newFileNameWithoutEncryptionExtension = fileName
        Else
            '' Si llega aqui significa que no entendemos la extension.
            Return filePath
        End If
        Dim newFileDecrypt As String = System.IO.Path.Combine(directoryPath, newFileNameWithoutEncryptionExtension)
        '' Desencriptado (obtendremos un error si ha habido)
        myCrypto = New Crypto(AppVars.AppPassword)
        myCrypto.EncryptOrDecryptFile(filePath, newFileDecrypt, CryptoActionEnum.Decrypt)

        '' Creamos el nuevo fichero a insertar en el
        fInfo = New IO.FileInfo(newFileDecrypt)
        file = New FileObject(fInfo)
        itemToDecrypt.co.SetByFileObject(file)

        ta1 = New LibraryDataSetTableAdapters.T_FilesTableAdapter
        ta1.UpdateFileByFullPath(newFileDecrypt, file.length, file.dateLastAccess, My.Computer.Name, False, itemToDecrypt.FilePathTo)
        ta1.Dispose()

        Return newFileDecrypt

    End Function
#End Region

#Region " encrypt y decrypt utilidades"
    ''' <summary>
    ''' One instance per run. The UI thread fills it, the worker adds errors to errorList, and the
    ''' completed handler reads it after the worker has finished.
    ''' </summary>
    Public Class BackGroundWorkItemsToParams
        Public EncryptOrDecrypt As CryptoActionEnum
        Public lvColSelected As ListView.SelectedListViewItemCollection
        Public errorList As ErrorVisorHelper = New ErrorVisorHelper()
        Public worker As BackgroundWorker
        Public e As System.ComponentModel.DoWorkEventArgs
        Public lvSelCol As New ArrayList
        ' item añadidos a la lista para su posterior trabajo.
        Public DecryptOpenAction As DecryptOpenActionEnum = DecryptOpenActionEnum.None
    End Class
    ''' <summary>
    ''' A snapshot of one item taken before the run starts. The worker updates co in place, and
    ''' lviOriginal is touched only on the UI thread.
    ''' </summary>
    Public Class ItemBagCls
        Public lviIndex As Integer
        Public lviOriginal As ListViewItemEx
        Public FilePathTo As String
        Public co As FileObject
        Public openAfterDecrypt As DecryptOpenActionEnum = DecryptOpenActionEnum.DecryptAndNoOpen
        Public CryptoAction As CryptoActionEnum
    End Class
#End Region

#Region " events gui"
    Public Event itemChangeEvent(ByVal itemToEncrypt As ItemBagCls)

    '' delegado para ejecutar el metodo no desde frames internos sino desde la ventana madre.
    Private Delegate Sub itemChangeEventInvoke(ByVal itemToEncrypt As ItemBagCls)
    Private itemChangeEventInvokeDo As New itemChangeEventInvoke(AddressOf updateListViewItem)

    Private Sub ListViewItemUpdateInvoke(ByVal itemToEncrypt As ItemBagCls) Handles Me.itemChangeEvent
        ' Marshals to the UI thread when raised from another thread. The call from ProgressChanged
        ' already runs on it.
        If Me.InvokeRequired Then
            Me.Invoke(itemChangeEventInvokeDo, itemToEncrypt)
        Else
            Me.updateListViewItem(itemToEncrypt)
        End If
    End Sub
    Private Sub updateListViewItem(ByVal itemToEncrypt As ItemBagCls)
        If itemToEncrypt.CryptoAction = CryptoActionEnum.Decrypt Then
            ' Index 0 of the state image list is the lock image. -1 removes the state image after
            ' decrypting.
            itemToEncrypt.lviOriginal.StateImageIndex = -1
        Else
            itemToEncrypt.lviOriginal.StateImageIndex = 0
        End If

        ListViewItemFillByObject(itemToEncrypt.lviOriginal, itemToEncrypt.co)
        ' The decision to open is read from the shared bgwp, not from the item's own
        ' openAfterDecrypt. Encryption never sets DecryptOpenAction, so it stays None and nothing
        ' is opened after encrypting.
        If bgwp.DecryptOpenAction = DecryptOpenActionEnum.DecryptAndOpen Then
            ind.tools.FileDataHelper.openFile(itemToEncrypt.co.FullPath)
        End If
    End Sub
#End Region

#Region " list view item "
    Public Function ConfigureLVIItem(ByVal cFile As FileObject) As ListViewItemEx
        Dim lvi As ListViewItemEx = ListViewHelper.CreateLViEmpty
        ListViewHelper.ListViewItemFillByObject(lvi, cFile)
        '' Es importante que se haga despues de tener el objeto inserado porque si no lvi.NewSub genera un nuevo texto vacio...

        ' iIcon indexes the system image list, which is attached to lvTreeExp in
        ' lvTreeExp_HandleCreated.
        lvi.ImageIndex = getSHFILEINFO(cFile.FileName).iIcon
        Return lvi
    End Function
    Public Shared Function getSHFILEINFO(ByVal fullpath As String) As ExpTreeLib.ShellDll.ShellAPI.SHFILEINFO
        Dim shfi As ExpTreeLib.ShellDll.ShellAPI.SHFILEINFO = New ExpTreeLib.ShellDll.ShellAPI.SHFILEINFO
        ExpTreeLib.ShellDll.ShellAPI.SHGetFileInfo(fullpath, 128, shfi, ExpTreeLib.ShellDll.ShellAPI.cbFileInfo, UCCryptExplorer.SHFileInfodwFlag)
        Return shfi
    End Function

#End Region

#Region " Add's and removes from listview"
    Friend lastAddedItemCount As Integer = 0
    ''' <summary>
    ''' Añadir item al listview normal...
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub addListViewItem(ByVal lvi As ListViewItemEx)
        ' The duplicate check looks the path up as an item key, so it relies on each item's Name
        ' holding its full path.
        If Not lvTreeExp.Items.ContainsKey(lvi.SubItems(1).Text) Then
            Me.lastAddedItemCount = Me.lastAddedItemCount + 1
            Me.lvTreeExp.Items.Add(lvi)
        End If
    End Sub
    Private lvItemsToAddFromDragDropList As New ArrayList
    Private Sub lvTreeExp_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvTreeExp.DragDrop
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.lastAddedItemCount = 0
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                '' Ficheros a Añadir
                Dim fileList() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
                For Each file2Load As String In fileList
                    Me.AddToListFromDragDrop(file2Load)
                Next

                '' Comprobacion de ficheros añadidos
                Dim lviCount As Integer = Me.lvItemsToAddFromDragDropList.Count
                If lviCount > 0 Then

                    Me.lvTreeExp.BeginUpdate()
                    ' VB declares arrays by their upper bound, so Count - 1 gives exactly Count
                    ' slots. Three items give array(2), with indices 0 to 2.
                    Dim array(Me.lvItemsToAddFromDragDropList.Count - 1) As ListViewItemEx
                    Me.lvItemsToAddFromDragDropList.CopyTo(array)
                    ' The shared buffer is emptied before AddRange, so the next drop or list load
                    ' starts empty.
                    Me.lvItemsToAddFromDragDropList.Clear()
                    Me.lvTreeExp.Items.AddRange(array)

                    Me.lvTreeExp.EndUpdate()
                End If
                ' Raised even when nothing new was added. The status then shows zero, with the
                ' current total.
                RaiseEvent LvItemAddedCountEvent(listViewItemOperationEnum.addItem, lviCount, Me.lvTreeExp.Items.Count)
            ElseIf e.Data.GetDataPresent("System.Windows.Forms.ListView+SelectedListViewItemCollection") Then
                '' Desactivado porque ahora no se utiliza
                Exit Sub
            ElseIf e.Data.GetDataPresent("System.Windows.Forms.ListViewItem") Then
                '' Desactivado porque ahora no se utiliza
                Exit Sub
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' A folder that cannot be read ends the drop: nothing of it stays for the next one.
            For Each lvi As ListViewItemEx In Me.lvItemsToAddFromDragDropList
                Me.LibraryFilesAddedList.Remove(lvi.coFile.FullPath)
            Next
            Me.lvItemsToAddFromDragDropList.Clear()
            Msg.mError(ex, "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub lvTreeExp_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvTreeExp.DragEnter
        ' Always Copy, whatever is dragged. The first drag over the list also closes the
        ' assistant.
        e.Effect = DragDropEffects.Copy
        Me.assistant_btnClose_Click(Nothing, Nothing)
    End Sub
    Public Sub AddToListFromDragDrop(ByVal file2Load As String)
        Dim di As IO.DirectoryInfo
        If IO.File.Exists(file2Load) Then
            If Not lvTreeExp.Items.ContainsKey(file2Load) Then
                Me.AddNewLviItemToLibraryInSession(file2Load)
            End If
        ElseIf IO.Directory.Exists(file2Load) Then
            di = New IO.DirectoryInfo(file2Load)
            Me.dirToLoadFromDragDrop(di)
        End If

    End Sub
    ''' <summary>
    ''' Recurse into every subfolder with no depth limit. An exception from GetFiles or
    ''' GetDirectories ends the whole walk.
    ''' </summary>
    Public Sub dirToLoadFromDragDrop(ByVal diParent As IO.DirectoryInfo)
        Dim iFiles() As IO.FileInfo = diParent.GetFiles
        For Each fi As IO.FileInfo In iFiles
            If Not lvTreeExp.Items.ContainsKey(fi.FullName) Then
                Me.AddNewLviItemToLibraryInSession(fi.FullName)
            End If
        Next

        Dim iDi() As IO.DirectoryInfo = diParent.GetDirectories()
        For Each di As IO.DirectoryInfo In iDi
            dirToLoadFromDragDrop(di)
        Next

    End Sub
    Private Sub AddNewLviItemToLibraryInSession(ByVal file2Load As String)

        ''-- Si lo localiza del todo entonces purgamos el otro y ponemos este..
        Dim cFile As FileObject = Me.LibraryFilesList.Item(file2Load)
        If cFile Is Nothing Then
            ' The global collection is shared across libraries. The same path reuses one
            ' FileObject, and new objects are registered there straight away.
            cFile = ind.crypt.OCGlobal.FileObjCollection.Item(file2Load)
            If cFile Is Nothing Then
                cFile = New FileObject(New IO.FileInfo(file2Load))
                OCGlobal.FileObjCollection.AddDirect(cFile)
            End If

            Me.LibraryFilesAddedList.AddIfNotExist(cFile)
        End If

        Dim lvi As ListViewItemEx = ConfigureLVIItem(cFile)
        Me.lvItemsToAddFromDragDropList.Add(lvi)

        '' Quitamos el elemento de la lista de eliminados, es importante por si un disimulado usuario decide borrar,guardar,cerrar,abrir,sacar,volver borrar,guardar,cerrar,abrir este mismo fichero..
        ' tenemos que quitarlo....
        Me.LibraryFilesRemovedList.Remove(cFile.FullPath)
    End Sub
#End Region

#Region "remove"
    Private Function LviRemove(ByVal lvi As ListViewItemEx) As Boolean
        Me.LibraryFilesRemovedList.AddIfNotExist(lvi.coFile)
        ' Si lo localiza lo quitamos de la lista de añadidos
        Me.LibraryFilesAddedList.Remove(lvi.coFile.FullPath)

        lvi.Remove()

        Return True
    End Function
    Private Sub lvTreeExp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvTreeExp.KeyUp
        If e.KeyCode = Keys.Delete Then
            Me.lvTreeExp.BeginUpdate()
            Dim count As Integer = Me.lvTreeExp.SelectedItems.Count
            ' Walk the selection from the last index down, because each LviRemove takes the item
            ' out of SelectedItems. Going upward would shift the later items onto indices already
            ' visited. With three selected items, removing index 0 first would move the old index
            ' 1 to 0, and it would never be reached.
            For num = count - 1 To 0 Step -1
                Dim lvi As ListViewItemEx = CType(Me.lvTreeExp.SelectedItems(num), ListViewItemEx)
                Me.LviRemove(lvi)
            Next
            Me.lvTreeExp.EndUpdate()

            ' addedCount carries the number of items removed here.
            RaiseEvent LvItemAddedCountEvent(listViewItemOperationEnum.removeItem, count, Me.lvTreeExp.Items.Count)
        End If
    End Sub

#End Region

#Region " load on explorer "

#Region "save"

    ''' <summary>
    ''' Chequeo de items modificados para opcion de save
    ''' </summary>
    ''' <returns>true si hay Cambios</returns>
    ''' <remarks></remarks>
    Public Function checkChanges() As Boolean
        '' Ficheros añadidos
        Dim assume As Boolean = False
        ' Any pending addition or removal counts as a change, even one that leaves the list as it
        ' was.
        If Me.LibraryFilesAddedList.Count > 0 Then
            Return True
        End If
        '' Si hay elementos borrados... 
        If Me.LibraryFilesRemovedList.Count > 0 Then
            Return True
        End If

        Return assume

    End Function
    ''' <summary>
    ''' Si la libreria presenta cambios guardara en la base de datos los items nuevos y los modificados
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LibrarySaveWithCheck(Optional ByVal saveAsNewLibraryName As String = "") As Boolean
        '' Vemos si hay cambios
        If checkChanges() = False Then
            Return True
        Else
            Dim msgText As String = UCCryptExplorerLang.library_Save_question
            Dim msgTitle As String = String.Format(UCCryptExplorerLang.library_Save_questionTitle, LibraryLoaded.LibraryName)
            Dim result As DialogResult = Msg.mQuestionDlg(msgText, msgTitle, Msg.MessageIconEnum.Information, frmDlg.FocusButtonEnum.Cancel).ShowDialog()
            ' Declining the save also returns True, so callers go on and the unsaved changes stay
            ' in the session lists.
            If result <> DialogResult.Yes Then
                Return True
            End If
        End If
        Return LibrarySave(saveAsNewLibraryName)
    End Function
    ''' <summary>
    ''' Si la libreria presenta cambios guardara en la base de datos los items nuevos y los modificados
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LibrarySave(Optional ByVal saveAsNewLibraryName As String = "") As Boolean
        '' Guardar como: los ficheros de la vista pasan a una libreria nueva con ese nombre (la abierta no cambia)
        If saveAsNewLibraryName <> "" Then
            Dim taLibrary As New LibraryDataSetTableAdapters.T_LibraryTableAdapter
            taLibrary.Insert(saveAsNewLibraryName, Me.lvTreeExp.Items.Count, Date.Now, Date.Now)
            Dim newLibraryID As Integer = taLibrary.GetDataByName(saveAsNewLibraryName)(0).id
            Dim dh As New LibraryDataHelper
            For Each lvi As ListViewItemEx In Me.lvTreeExp.Items
                dh.AddFileToLibrary(newLibraryID, lvi.coFile)
            Next
            Return True
        End If
        '' Si todo va bien
        If checkChanges() = False Then Return True
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            Dim lviListCount As Integer = Me.lvTreeExp.Items.Count
            '' Inserts
            If Me.LibraryFilesAddedList.Count > 0 Then
                Dim added As Integer = Me.LibraryFilesAddedList.Count
                Dim num As Integer = 0
                Dim dh As New LibraryDataHelper
                '' Modificamos en la base de datos los items modificados(importante)
                For Each file As FileObject In Me.LibraryFilesAddedList.Values
                    dh.AddFileToLibrary(LibraryLoaded.libraryID, file)
                    num = num + 1
                    Me.tssFileCount.Text = String.Format("Adding {0} file of {1} to library", num, added)
                Next
                '' Añadimos al files original
                For Each file As FileObject In Me.LibraryFilesAddedList.Values
                    Me.LibraryFilesList.AddDirect(file)
                Next
                ' addedCount here carries the library total after the merge, not the number just
                ' saved.
                RaiseEvent LvItemAddedCountEvent(listViewItemOperationEnum.savingLibrary, Me.LibraryFilesList.Count, Me.lvTreeExp.Items.Count)
                '' Limpiamos la lista de añadir
                Me.LibraryFilesAddedList.Clear()
            End If
            '' Deletes
            If Me.LibraryFilesRemovedList.Count > 0 Then
                Dim removed As Integer = Me.LibraryFilesRemovedList.Count
                Dim num As Integer = 0
                Dim ta As New LibraryDataSetTableAdapters.T_Library_FilesTableAdapter
                '' Modificamos en la base de datos los items como borrados(importante)
                For Each file As FileObject In Me.LibraryFilesRemovedList.Values
                    ' Only files with an id above zero are treated as having a stored library link
                    ' to delete. Any other file in the removed list is skipped for the database
                    ' but still leaves LibraryFilesList below.
                    If file.id > 0 Then
                        ta.DeleteByLibraryIdAndFileId(Me.LibraryLoaded.libraryID, file.id)
                        num = num + 1
                        Me.tssFileCount.Text = String.Format("Removing {0} file of {1} to library", num, removed)
                    End If
                Next
                '' Lo eliminamos del diccionario original
                For Each file As FileObject In Me.LibraryFilesRemovedList.Values
                    Me.LibraryFilesList.Remove(file.FullPath)
                Next

                '' Limpiamos la lista de borrado
                Me.LibraryFilesRemovedList.Clear()
            End If


            '' Si el estado lo lleva al minimo el consolidador posterior de objetos eliminara los que sobren..
            LibraryDataHelper.deleteUnusedFiles()

            ' Reset the baseline to the item count taken before saving.
            Me.lvItems_InitialCount = lviListCount
            Return True
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Function
#End Region

#Region "2º etapa"
    ''' <summary>
    ''' Metodo Principal que a partir de la fila de una libreria carga sus ficheros en el explorador
    ''' </summary>
    ''' <param name="libraryToLoad"></param>
    Public Function LibraryLoad(ByVal libraryToLoad As LibraryDataSet.T_LibraryRow) As Boolean
        Try
            '' Cursor de espera
            Me.Cursor = Cursors.WaitCursor
            '' Vaciamos el listview
            Me.lvTreeExp.Items.Clear()
            '' Actualmente insertados
            Dim lviListArr As New ArrayList()
            '' Identificador de libreria para cargar y referencia

            Me.LibraryLoaded = New LibraryObj(libraryToLoad.Name, libraryToLoad.id)

            '' DataRow del explorador
            Dim ta1 As New LibraryDataSetTableAdapters.T_FilesTableAdapter
            Dim dtReg As LibraryDataSet.T_FilesDataTable
            dtReg = ta1.GetDTByLibraryID(libraryToLoad.id)
            '' Almacenaremos los valores en este array
            For Each dr As LibraryDataSet.T_FilesRow In dtReg.Rows
                Try
                    '' Localizamos el objeto en global o lo creamos
                    Dim co As FileObject

                    Dim yaCargado As Boolean = False
                    ' Reuse the global object when the path is already loaded, so every library
                    ' showing the file shares one FileObject. A new object is registered globally
                    ' only after its list item is built.
                    co = OCGlobal.FileObjCollection.Item(dr.FileNamePathQualified)
                    If co Is Nothing Then
                        co = New FileObject(dr.id, dr.Name, dr.FileNamePathQualified, dr.size, dr.lastAccess, dr.Computer)
                        yaCargado = False
                    Else
                        yaCargado = True
                    End If
                    '' Configuramos y registramos
                    lviListArr.Add(ConfigureLVIItem(co))
                    Me.LibraryFilesList.AddDirect(co)

                    If yaCargado = False Then
                        OCGlobal.FileObjCollection.Add(co)
                    End If

                Catch ex As Exception
                    Logging.logExcep(ex)
                End Try

            Next
            Me.LibraryLoaded.itemsCount = lviListArr.Count

            ''' Mostrar los datos del fichero (al acabar)
            If Me.LibraryLoaded.itemsCount > 0 Then
                ' Add every item with a single AddRange once all rows are read.
                Dim array2Insert(Me.LibraryLoaded.itemsCount - 1) As ListViewItemEx
                lviListArr.CopyTo(array2Insert)
                Me.lvTreeExp.Items.AddRange(array2Insert)
            End If

            Me.lvItems_InitialCount = lviListArr.Count
            RaiseEvent LvItemAddedCountEvent(listViewItemOperationEnum.loadingLibrary, Me.lvItems_InitialCount, Me.lvTreeExp.Items.Count)

            RaiseEvent ProjectLoadedEvent(Me.LibraryLoaded)
            Return True

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Carga lista de archivos contenidos en la ruta del fichero plano enviado como parametro.
    ''' </summary>
    ''' <param name="projectFilePath2Load"></param>
    ''' <remarks></remarks>
    Public Sub LoadListOfFilesFile(ByVal projectFilePath2Load As String)

        Try
            If Not IO.File.Exists(projectFilePath2Load) Then Throw New IO.FileNotFoundException(String.Format(UILang.FileNotFoundException, projectFilePath2Load))


            Dim lviListArr As New ArrayList()

            Dim listOfFilesFromKpm As New ArrayList
            '' Recorremos el fichero
            Using stream As New System.IO.StreamReader(projectFilePath2Load, True)
                ' Read lines until the end of the stream. Every line, even a blank one, is treated
                ' as a candidate path.
                While stream.Peek() >= 0
                    '' Obtenemos datos
                    Dim line As String = stream.ReadLine()
                    listOfFilesFromKpm.Add(line)
                End While
            End Using
            Try
                '' Quitamos el fichero para que no se cargue nunca mas
                IO.File.Delete(projectFilePath2Load)
            Catch ex As Exception
                Logging.logExcep(ex)
            End Try

            '' Añadimos con el dragdrop...
            For Each file2Load As String In listOfFilesFromKpm
                Me.AddToListFromDragDrop(file2Load)
            Next

            Dim lviCount As Integer = Me.lvItemsToAddFromDragDropList.Count
            If lviCount > 0 Then

                Me.lvTreeExp.BeginUpdate()

                Dim array(Me.lvItemsToAddFromDragDropList.Count - 1) As ListViewItemEx
                Me.lvItemsToAddFromDragDropList.CopyTo(array)
                Me.lvItemsToAddFromDragDropList.Clear()
                Me.lvTreeExp.Items.AddRange(array)

                Me.lvTreeExp.EndUpdate()
            End If

            Me.removeAssistant()

            RaiseEvent LvItemAddedCountEvent(listViewItemOperationEnum.addItem, lviCount, Me.lvTreeExp.Items.Count)
        Catch ex As Exception
            ' As in a drop: a folder that cannot be read leaves nothing for the next load.
            For Each lvi As ListViewItemEx In Me.lvItemsToAddFromDragDropList
                Me.LibraryFilesAddedList.Remove(lvi.coFile.FullPath)
            Next
            Me.lvItemsToAddFromDragDropList.Clear()
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " test language "
    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        Me.chName.Text = UCCryptExplorerLang.ucCryptExp_lv_name
        Me.chPath.Text = UCCryptExplorerLang.ucCryptExp_lv_path
        Me.chType.Text = UCCryptExplorerLang.ucCryptExp_lv_type
        Me.chSize.Text = UCCryptExplorerLang.ucCryptExp_lv_size

        Me.mniOpen.Text = UCCryptExplorerLang.ucCryptExp_mnuopenfile
        Me.mniFolderOpen.Text = UCCryptExplorerLang.ucCryptExp_mniFolderOpen
        Me.mniEncrypt.Text = UILang.WindowsContextMenu_Encrypt
        Me.mniDecrypt.Text = UILang.WindowsContextMenu_Decrypt
        Me.mniDecryptAndOpen.Text = UILang.WindowsContextMenu_DecryptAndOpen

        Me.mniRemove.Text = UCCryptExplorerLang.ucCryptExp_mniRemove
        Me.mniRemove.ToolTipText = UCCryptExplorerLang.ucCryptExp_mniRemove_tt

        Me.lblListViewItemCount.Text = String.Format(UCCryptExplorerLang.UCExplorer_lblListViewItemCount, Me.lvTreeExp.Items.Count)


    End Sub
#End Region

#Region " enums "
    Public Enum listViewItemOperationEnum As Byte
        None = 0
        addItem = 1
        removeItem = 2
        loadingLibrary = 3
        savingLibrary = 4
    End Enum

    Public Enum operationEnum As Byte
        none = 0
        loading = 1
        saving = 2
        encrypting = 3
        decrypting = 4
    End Enum
#End Region

End Class
