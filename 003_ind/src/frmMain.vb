' Runs the main window of a file-encryption tool, which stays behind a full-window password
' control until myAppEvents raises passwordIScorrect. Then it shows the toolbar and the explorer,
' loads the recent libraries and handles any command-line arguments. ucCryptExp holds the active
' library. UcExplorer1's selected and removed events set and clear it, and the save, encrypt,
' decrypt and compress commands act on it. Button enablement follows the explorer's tree node and
' list selection events. Language changes are saved to settings, and the user is offered a restart
' because most texts are set only by myAppEvents_LanguageChangedEvent.
Imports ind.cte
Imports ind.win
Imports ind.settings
Imports ind.lang
Imports ind.log
Imports ind.crypt
Imports ind.encrypter
Imports ExpTreeLib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created with the form, so its passwordIScorrect and LanguageChangedEvent handlers below are
    ''' wired before Load runs.
    ''' </summary>
    Public WithEvents myAppEvents As New AppEventsClass
    ''' <summary>
    ''' Active library control, or Nothing when none is selected. Assigning it rebinds the
    ''' WithEvents handler for its list selection event.
    ''' </summary>
    Public WithEvents ucCryptExp As UCCryptExplorer
    ''' <summary>
    ''' Assigned in frmMain_Load from UcExplorer1's tree, which is the point where
    ''' ExpTree1_ExpTreeNodeSelected starts receiving events.
    ''' </summary>
    Public WithEvents ucExplorerTree As ExpTree
    Private ucMessageCtrol As UCMessage
    ''' <summary>
    ''' Shared across instances, so the settings auto-save handler is attached to application
    ''' shutdown once per process, however many frmMain objects are built.
    ''' </summary>
    Private Shared addedHandler As Boolean
    Private Shared addedHandlerLockObject As New Object

#Region "State Windows Application"
    ''' <summary>
    ''' Loads user settings before the form's Load event, so the AppVars values read in frmMain_Load
    ''' are already filled in.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        AppVars.LoadUserSettings()
    End Sub

    ''' <summary>
    ''' The order of steps matters. The language texts are set before configureAutomaticDecryptOpen
    ''' replaces the open-after-decrypt text with its ON or OFF wording, and OCGlobal.ocExplorer is
    ''' set before the recent-files row is loaded. Any exception is shown in a message box and the
    ''' rest of the setup is skipped.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ind.log.Logging.logInfo("OneCrypt is starting.")
            'Al cargar el formulario principal solicitaremos la contraeña de usuario
            UcPwdController1.Location = New Point(0, 0)
            UcPwdController1.Dock = DockStyle.Fill
            UcPwdController1.Visible = True

            'Definimos una inicializacion base
            myAppEvents_LanguageChangedEvent()

            'Configuramos el grabado automatico de la configuracion
            configureAutoSaveSettings()

            'Definimos el estado de visibilidad inicial del formulario.
            Me.pnlTopTitle.Visible = False
            ToolStrip1.Visible = False

            'Configuramos la apertura automatica al desencriptar
            mniCheckOpenAfterDecrypt.Checked = AppVars.chkOpenAfterDecrypt
            configureAutomaticDecryptOpen()

            'AppConfig
            If Not AppVars.chkIntegrateInWindowsMenu Then
                Try
                    ' Extensions are associated only on the first run. chkAppFirstInit is set only
                    ' after AsociateApplicationExtensions succeeds, so a failure leaves it False
                    ' and the association is tried again at the next start.
                    If SettingsShortcut.SettingsLink.chkAppFirstInit = False Then
                        frmOptions.AsociateApplicationExtensions(True)
                        AppVars.chkIntegrateInWindowsMenu = True
                        SettingsShortcut.SettingsLink.chkAppFirstInit = True
                    End If
                Catch ex As Exception
                    AppVars.chkIntegrateInWindowsMenu = False
                End Try

            End If

            'Mostraremos el control de contraseña
            UcPwdController1.Location = New Point(0, 0)
            UcPwdController1.Dock = DockStyle.Fill
            UcPwdController1.Visible = True
            ' The password control stays docked over the whole form. The title panel and toolbar
            ' hidden above only appear in myAppEvents_passwordIScorrect.
            UcPwdController1.validatePwdConfiguration()

            'Referenciamos el objeto explorador
            OCGlobal.ocExplorer = UcExplorer1
            loadInitialConfig()

            'Elegimos padre para el UcMessage
            ucExplorerTree = UcExplorer1.ExpTree1
            configureMessageControl()

            ' The database query menu and the password manager button are shown only when the
            ' computer name matches this value, and hidden everywhere else.
            If My.Computer.Name = "DEVHOST-1" Then
                Me.mniDDBBQuery.Visible = True
                Me.btnPwdManagerOpen.Visible = True
            Else
                Me.mniDDBBQuery.Visible = False
                Me.btnPwdManagerOpen.Visible = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the message control only once. It is parented to the form but placed from pnlMain's
    ''' size: with pnlMain 800 wide and the control 200 wide, Left is 600.
    ''' </summary>
    Private Sub configureMessageControl()
        If Me.ucMessageCtrol Is Nothing Then
            ucMessageCtrol = New UCMessage
            ucMessageCtrol.Visible = False
            ucMessageCtrol.Parent = Me
            ' The control is parented to the form but placed from pnlMain's size. The anchor keeps
            ' it in the bottom-right corner on resize.
            ucMessageCtrol.Left = Me.pnlMain.Width - ucMessageCtrol.Width
            ucMessageCtrol.Top = Me.pnlMain.Height - ucMessageCtrol.Height
            ucMessageCtrol.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom

        End If

    End Sub

    ''' <summary>
    ''' Double-checked locking. The outer test avoids taking the lock once the handler exists, and
    ''' the inner test stops two callers that both passed the outer test from adding it twice.
    ''' </summary>
    Private Sub configureAutoSaveSettings()
        If Not addedHandler Then
            SyncLock addedHandlerLockObject
                If Not addedHandler Then
                    AddHandler My.Application.Shutdown, AddressOf onecryptSettings.AutoSaveSettings
                    addedHandler = True
                End If
            End SyncLock
        End If

    End Sub

    ''' <summary>
    ''' Keeps the menu item's icon and text in line with AppVars.chkOpenAfterDecrypt. It is called
    ''' at load and after each toggle.
    ''' </summary>
    Private Sub configureAutomaticDecryptOpen()
        If AppVars.chkOpenAfterDecrypt Then
            Me.mniCheckOpenAfterDecrypt.Image = My.Resources.file_DecryptAndOpen_16
            Me.mniCheckOpenAfterDecrypt.Text = UILang.frmMain_mniCheckOpenAfterDecrypt_ON
        Else
            Me.mniCheckOpenAfterDecrypt.Image = My.Resources.file_DecryptAndOpenDisabled_16
            Me.mniCheckOpenAfterDecrypt.Text = UILang.frmMain_mniCheckOpenAfterDecrypt_OFF
        End If
    End Sub

    ''' <summary>
    ''' Skipped in design mode so the designer does not query the library table.
    ''' </summary>
    Private Sub loadInitialConfig()
        If Me.DesignMode Then
            Exit Sub
        End If

        'Cargamos datos del historial de ficheros recientes
        loadRecentFilesRow()

    End Sub

    ''' <summary>
    ''' Expects the recent-files query to return at least one row, because Rows(0) throws on an
    ''' empty table. The localized Name is set only on the row object kept in OCGlobal, and this
    ''' method writes nothing back through the adapter.
    ''' </summary>
    Private Sub loadRecentFilesRow()
        Dim libraryRow As LibraryDataSet.T_LibraryRow
        Using taLibrary As New LibraryDataSetTableAdapters.T_LibraryTableAdapter
            libraryRow = taLibrary.GetDtLibraryRecentFiles.Rows(0)
        End Using

        'Asignamos un nombre para poder referirnos al grupo de fciheros
        OCGlobal.libraryRecentFilesRow = libraryRow
        libraryRow.Name = UILang.LibraryRecentsFiles
    End Sub
#End Region


#Region "ExpTree"
    ''' <summary>
    ''' FileAttributes.ReadOnly is 1 and Directory is 16. A read-only folder has attributes 17, and
    ''' 17 And 1 gives 1, so it is caught by the first test before the directory test.
    ''' </summary>
    Private Sub ExpTree1_ExpTreeNodeSelected(ByVal pathName As String, ByVal CSI As CShItem) Handles ucExplorerTree.ExpTreeNodeSelected
        If Not CSI Is Nothing Then
            ' Only a folder that is not read-only and is a drop target enables the button.
            If (CSI.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                Me.tsbFolderAdd.Enabled = False
            ElseIf (CSI.Attributes And IO.FileAttributes.Directory) <> IO.FileAttributes.Directory Then
                Me.tsbFolderAdd.Enabled = False
            ElseIf CSI.IsDropTarget = False Then
                Me.tsbFolderAdd.Enabled = False
            Else
                Me.tsbFolderAdd.Enabled = True
            End If

        Else
            Me.tsbFolderAdd.Enabled = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Enables the four file action buttons while at least one list item is selected, and disables
    ''' them when the selection becomes empty.
    ''' </summary>
    Private Sub ucCryptExp_lvItemSelectedEvent(ByVal lviListSel As System.Windows.Forms.ListView.SelectedListViewItemCollection) Handles ucCryptExp.lvItemSelectedEvent
        Dim intSel As Integer = lviListSel.Count
        If intSel = 0 Then
            tsbFileEncrypt.Enabled = False
            tsbFileDecrypt.Enabled = False
            tsbFileDecryptAndOpen.Enabled = False
            tsbCompressFiles.Enabled = False
        Else
            tsbFileEncrypt.Enabled = True
            tsbFileDecrypt.Enabled = True
            tsbFileDecryptAndOpen.Enabled = True
            tsbCompressFiles.Enabled = True
        End If
    End Sub

#Region "Password Detection for user"
    ''' <summary>
    ''' Runs once the password is accepted. It reveals the title panel and toolbar, then docks and
    ''' shows the explorer.
    ''' </summary>
    Private Sub myAppEvents_passwordIScorrect() Handles myAppEvents.passwordIScorrect

        Me.pnlTopTitle.Visible = True
        Me.ToolStrip1.Visible = True

        'Resize control for the user
        Me.Height = 514

        'Mostramos el explorador
        UcExplorer1.SuspendLayout()
        UcExplorer1.Dock = DockStyle.Fill
        UcExplorer1.Location = New System.Drawing.Point(0, 0)
        UcExplorer1.ResumeLayout()
        UcExplorer1.Visible = True
        ' Processes pending window messages so the explorer is drawn before the recent libraries
        ' tab is loaded.
        System.Windows.Forms.Application.DoEvents()

        UcExplorer1.loadRecentLibrariesTab()

        'Comprobamos si existen argumentos de inicio
        If My.Application.CommandLineArgs.Count > 0 Then
            ' The form is shown before the arguments are handled, so whatever ArgumentController
            ' opens appears over a visible main window.
            Me.Show()
            Dim myCurArgumentController As New ArgumentController
            myCurArgumentController.ArgumentSwitch(My.Application.CommandLineArgs)
        End If
    End Sub
#End Region

#Region "UcExplorer"
    ''' <summary>
    ''' Clears the active library only when the removed control has the same libraryID. It then
    ''' disables saving and every file action, so their handlers cannot be reached while ucCryptExp
    ''' is Nothing.
    ''' </summary>
    Private Sub UcExplorer1_UCLibraryRemovedEvent(ByVal ucCryptExplorerRemoved As UCCryptExplorer) Handles UcExplorer1.UCLibraryRemovedEvent
        With Me
            If Not ucCryptExp Is Nothing Then
                If ucCryptExp.LibraryLoaded.libraryID = ucCryptExplorerRemoved.LibraryLoaded.libraryID Then
                    ucCryptExp = Nothing
                    'Quitamos los grupos elementos front
                    .mniProjectSave.Enabled = False
                    .mniProjectSaveAs.Enabled = False
                    .tsbFileEncrypt.Enabled = False
                    .tsbFileDecrypt.Enabled = False
                    .tsbFileDecryptAndOpen.Enabled = False
                    .tsbCompressFiles.Enabled = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reassigns only when no library is active or the libraryID differs, so selecting the already
    ''' active library does nothing. The file action buttons are enabled separately by
    ''' ucCryptExp_lvItemSelectedEvent.
    ''' </summary>
    Private Sub UcExplorer1_UCLibrarySelectedEvent(ByVal ucCryptExplorerSelected As UCCryptExplorer) Handles UcExplorer1.UCLibrarySelectedEvent
        With Me
            If ucCryptExp Is Nothing OrElse ucCryptExp.LibraryLoaded.libraryID <> ucCryptExplorerSelected.LibraryLoaded.libraryID Then
                'Asignamos el control como principal libreria activa 
                Me.ucCryptExp = ucCryptExplorerSelected
                'Mostramos opciones disponibles.
                .mniProjectSave.Enabled = True
                .mniProjectSaveAs.Enabled = True
            Else
                'Ya se encuentra asignadoe ste control, no tenemos que hacer nada
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only passes the row to UcExplorer1, which builds and returns the tab page.
    ''' </summary>
    Private Function LoadLibrary(ByVal libraryToOpen As LibraryDataSet.T_LibraryRow) As UCLibraryTabpage
        Return UcExplorer1.LoadLibrary(libraryToOpen)
    End Function

    Private Sub loadLastLibraryOrDefault()

    End Sub

    ''' <summary>
    ''' Settings are saved and unsaved changes checked only after the user has passed the password
    ''' step. If any library tab reports pending changes, e.Cancel stops the close. Exceptions are
    ''' only logged, so a failure here does not block closing.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If AppVars.UserValidated Then
                'Si se cierra el programa por actualización de algnoa versión no 'tendremso que preguntar para guardar el control de usuario porque se habría reseteado el objeto
                If My.Application.SaveMySettingsOnExit Then
                    SettingsShortcut.SettingsLink.saveProperties()
                End If

                'Comprobamos que no hayan cambios pendientes en una libreria.
                Dim thereIsAnyTabWithChanges As Boolean = UcExplorer1.getTabsWithChanges
                If thereIsAnyTabWithChanges Then
                    e.Cancel = True
                End If
            End If

            ind.log.Logging.logInfo("OneCrypt is closed.")
        Catch ex As Exception
            ind.log.Logging.logExcep(ex)
        End Try

    End Sub

    Private Sub mniProjectRecents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniProjectRecents.Click
        Try
            UcExplorer1.loadRecentLibrariesTab()
        Catch ex As Exception
            Msg.mError(ex, "")
            ind.log.Logging.logExcep(ex)
        End Try
    End Sub

    Private Sub mniProjectRecentsFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniProjectRecentsFiles.Click
        Try
            UcExplorer1.loadLibraryRecentFiles()
        Catch ex As Exception
            Msg.mError(ex, "")
            ind.log.Logging.logExcep(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Relies on mniProjectSave being enabled only while ucCryptExp is set. An empty name saves the
    ''' library under its current name, unlike the new name passed by mniProjectSaveAs_Click.
    ''' </summary>
    Private Sub mniProjectSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniProjectSave.Click
        Try
            'Mostramos Cursor de espera.
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()

            'Guardamos la libreria
            ucCryptExp.LibrarySave("")

            'Mostramos aviso grabado correctamente
            ucMessageCtrol.setMessage(UILang.frmMain_mniProjectSave_Click)

        Catch ex As Exception
            Msg.mError(ex, "")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Only the chosen file name without folder or extension is kept, so "D:\Docs\Invoices.ext"
    ''' becomes the library name "Invoices". After saving, the first row found by that name is
    ''' opened in the recent libraries tab.
    ''' </summary>
    Private Sub mniProjectSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniProjectSaveAs.Click
        Dim currentSaveFileDialog As New SaveFileDialog()
        Try
            'Pedimos el nombre de la nueva libreria
            currentSaveFileDialog.Title = UILang.frmMain_mniProjectSaveAs_Click_opentitle
            currentSaveFileDialog.Filter = UILang.frmMain_mniProjectSaveAs_Click_openFilter
            If currentSaveFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim newLibraryName As String = IO.Path.GetFileNameWithoutExtension(currentSaveFileDialog.FileName)
            'Guardamos los ficheros de la libreria abierta con ese nombre y abrimos la nueva
            ucCryptExp.LibrarySave(newLibraryName)
            Dim taLibrary As New LibraryDataSetTableAdapters.T_LibraryTableAdapter
            UcExplorer1.loadRecentLibrariesTab().UcLibraryRecents1.OpenLibrary(taLibrary.GetDataByName(newLibraryName)(0))
        Catch ex As Exception
            Msg.mError(ex, "")
        Finally
            ' Runs also when the user cancels, because Exit Sub inside Try still passes through
            ' Finally.
            currentSaveFileDialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' New libraries are created from the recent libraries tab, which loadRecentLibrariesTab
    ''' returns after making sure it is loaded.
    ''' </summary>
    Private Sub mniProjectNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniProjectNew.Click
        Try
            Dim libraryRecent As UCLibraryRecentsTabPage = UcExplorer1.loadRecentLibrariesTab()
            libraryRecent.UcLibraryRecents1.createNewLibrary()

        Catch ex As Exception
            Msg.mError(ex, "")
        Finally

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Shown modally and disposed once the options window is closed.
    ''' </summary>
    Private Sub mniOpenOptionsWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniOpenOptionsWindow.Click
        Dim myOptions As New frmOptions
        myOptions.ShowDialog()
        myOptions.Dispose()
    End Sub

    Private Sub mniAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniAbout.Click
        Dim myAbout As New AboutBox1
        myAbout.ShowDialog()
    End Sub

    Private Sub mniChangePwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniChangePwd.Click
        UCPwdController.changePassword()

    End Sub

    ''' <summary>
    ''' Copies the item's Checked state into the setting, then refreshes its icon and text to match.
    ''' </summary>
    Private Sub mniCheckOpenAfterDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniCheckOpenAfterDecrypt.Click
        AppVars.chkOpenAfterDecrypt = Me.mniCheckOpenAfterDecrypt.Checked
        configureAutomaticDecryptOpen()

    End Sub

    ''' <summary>
    ''' Forwards to the menu item's click, so both paths share the same toggle logic.
    ''' </summary>
    Private Sub tssStatusAutomaticOpen_Click(sender As Object, e As System.EventArgs)
        Me.mniCheckOpenAfterDecrypt.PerformClick()

    End Sub

    ''' <summary>
    ''' Opens the help page through the file opener. The default cursor is restored on both the
    ''' success and the error path.
    ''' </summary>
    Private Sub mniHelp_Click(sender As System.Object, e As System.EventArgs) Handles mniHelp.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ind.tools.FileDataHelper.openFile("http://www.help-site.example/help.aspx")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Msg.mError(ex, "")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The three file action buttons differ only in the action and the open mode they pass. The
    ''' cursor is reset to default if the call fails.
    ''' </summary>
    Private Sub tsbFileEncrypt_Click(sender As System.Object, e As System.EventArgs) Handles tsbFileEncrypt.Click
        Try
            ucCryptExp.EncryptOrDecryptSelectedItems(Crypto.CryptoActionEnum.encrypt, UCCryptExplorer.DecryptOpenActionEnum.None)
        Catch ex As Exception
            Msg.mError(ex, "")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbFileDecrypt_Click(sender As System.Object, e As System.EventArgs) Handles tsbFileDecrypt.Click
        Try
            ucCryptExp.EncryptOrDecryptSelectedItems(Crypto.CryptoActionEnum.decrypt, UCCryptExplorer.DecryptOpenActionEnum.DecryptAndNoOpen)
        Catch ex As Exception
            Msg.mError(ex, "")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbFileDecryptAndOpen_Click(sender As System.Object, e As System.EventArgs) Handles tsbFileDecryptAndOpen.Click
        Try
            'Desencriptar los elementos y abrirlos
            ucCryptExp.EncryptOrDecryptSelectedItems(Crypto.CryptoActionEnum.decrypt, UCCryptExplorer.DecryptOpenActionEnum.DecryptAndOpen)
        Catch ex As Exception
            Msg.mError(ex, "")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the other file actions, this checks for an active library before calling it.
    ''' </summary>
    Private Sub tsbCompressFiles_Click(sender As System.Object, e As System.EventArgs) Handles tsbCompressFiles.Click
        If ucCryptExp IsNot Nothing Then
            ucCryptExp.compressFiles()
        End If
    End Sub

    Private Sub CastellanoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CastellanoToolStripMenuItem.Click
        changeLanguage("es-ES")

    End Sub

    Private Sub EnglishToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        changeLanguage("en-US")

    End Sub

    ''' <summary>
    ''' Does nothing if the culture is already selected. Otherwise the new culture is saved before
    ''' the question, so it applies at the next start even if the user declines the restart.
    ''' </summary>
    Private Sub changeLanguage(langCulture As String)
        Try
            If SettingsShortcut.SettingsLink.LanguageSelected = langCulture Then
                Exit Sub
            End If

            'Definimos l anueva configuracion
            SettingsShortcut.SettingsLink.LanguageSelected = langCulture

            'Grabamos esta opción en el archivo de configuración
            SettingsShortcut.SettingsLink.saveProperties()

            'Informamos al usuario que debe cerrar y abrir la aplicación para que surja efecto.
            Dim resultOfQuestion As frmDlg = Msg.mQuestionDlg(UILang.LanguageChangeMessage, UILang.ChangeLanguageWindowsTitle, Msg.MessageIconEnum.Information, frmDlg.FocusButtonEnum.YesButtonFocused)
            If resultOfQuestion.ShowDialog() = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            'Cerramos la aplicación para que de efecto
            closeApplication()
        Catch ex As Exception
            Msg.mError(ex, "")

        End Try

    End Sub

    ''' <summary>
    ''' Goes through frmMain_FormClosing, so a library with unsaved changes can still cancel the
    ''' close.
    ''' </summary>
    Private Sub closeApplication()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reapplies the localized texts to the caption, menus and toolbar. frmMain_Load also calls it
    ''' directly to set the first texts.
    ''' </summary>
    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        Me.Text = AppConst.AppName

        Me.tsbOptions.ToolTipText = UILang.frmMain_tsbOptions_TT
        Me.mniCheckOpenAfterDecrypt.Text = UILang.frmMain_mniCheckOpenAfterDecrypt
        Me.mniCheckOpenAfterDecrypt.ToolTipText = UILang.frmMain_mniCheckOpenAfterDecrypt_TT
        Me.mniChangePwd.Text = UILang.frmMain_mniChangePwd
        Me.mniHelp.Text = UILang.frmMain_mniHelp
        Me.mniHelp.ToolTipText = UILang.frmMain_mniHelp_tt
        Me.mniAbout.Text = UILang.frmMain_mniAbout

        Me.tsbProjectsMain.Text = UILang.frmMain_tsbProjectsMain
        Me.tsbProjectsMain.ToolTipText = UILang.frmMain_tsbProjectsMain_TT
        Me.mniProjectSave.Text = UILang.frmMain_mniProjectSave
        Me.mniProjectSaveAs.Text = UILang.frmMain_mniProjectSaveAs
        Me.mniProjectNew.Text = UILang.frmMain_mniProjectNew
        Me.mniProjectRecents.Text = UILang.frmMain_mniProjectRecents
        Me.mniProjectRecentsFiles.Text = UILang.frmMain_mniProjectRecentsFiles

        Me.tsbFolderAdd.Text = UILang.frmMain_tsbFolderAdd


        Me.tsbFileEncrypt.Text = UILang.frmMain_tsbFileEncrypt
        Me.tsbFileEncrypt.ToolTipText = UILang.frmMain_tsbFileEncrypt_TT

        Me.tsbFileDecrypt.Text = UILang.frmMain_tsbFileDecrypt
        Me.tsbFileDecrypt.ToolTipText = UILang.frmMain_tsbFileDecrypt_TT

        Me.tsbFileDecryptAndOpen.Text = UILang.frmMain_tsbFileDecryptAndOpen
        Me.tsbFileDecryptAndOpen.ToolTipText = UILang.frmMain_tsbFileDecryptAndOpen_TT

        Me.mniOpenOptionsWindow.Text = UILang.frmMain_mniOpenOptionsWindow
        Me.tsbchangeLanguage.Text = UILang.frmMain_tsbchangeLanguage

        Me.tsbCompressFiles.Text = UILang.frmmain_tsbCompressFiles
        Me.tsbCompressFiles.ToolTipText = UILang.frmmain_tsbCompressFiles_TT

        Me.btnPwdManagerOpen.ToolTipText = UCpwdMngLang.btnPwdManagerOpen
    End Sub

#Region "Pruebas"
    ''' <summary>
    ''' Copies the test file 1001 times, indexes 0 through 1000 inclusive. File.Copy throws once a
    ''' target name already exists.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        For index As Integer = 0 To 1000
            IO.File.Copy("C:\OneCrypt\Masive encription\Test Crypt.pdf", "C:\OneCrypt\Masive encription\Test Crypt" & index & ".pdf")
        Next
    End Sub

    ''' <summary>
    ''' Opened modelessly. Its menu item is visible only on the computer checked in frmMain_Load.
    ''' </summary>
    Private Sub mniDDBBQuery_Click(sender As System.Object, e As System.EventArgs) Handles mniDDBBQuery.Click
        Dim frmDDBBInspection As New FrmDDBBInspector
        frmDDBBInspection.Show()
    End Sub

    ''' <summary>
    ''' Opened modelessly, so it can stay open beside the main window.
    ''' </summary>
    Private Sub mniEncryptDecryptText_Click(sender As System.Object, e As System.EventArgs) Handles mniEncryptDecryptText.Click
        Dim frmText As New frmEncryptText

        frmText.Show()

    End Sub

#End Region

    ''' <summary>
    ''' Reachable only where frmMain_Load made the button visible. Errors are both shown and logged.
    ''' </summary>
    Private Sub btnPwdManagerOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnPwdManagerOpen.Click
        Try
            UcExplorer1.loadPasswordManagerTab()
        Catch ex As Exception
            Msg.mError(ex, "")
            ind.log.Logging.logExcep(ex)
        End Try


    End Sub
End Class
