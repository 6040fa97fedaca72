<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlTopTitle As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents UcExplorer1 As UCExplorer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbFileDecryptAndOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFileEncrypt As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFileDecrypt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mniChangePwd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbHelpDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mniAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbchangeLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CastellanoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniCheckOpenAfterDecrypt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniOpenOptionsWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbFolderAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbProjectsMain As System.Windows.Forms.ToolStripDropDownButton
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim AppEventsClass1 As ind.encrypter.AppEventsClass = New ind.encrypter.AppEventsClass()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTopTitle = New System.Windows.Forms.Panel()
        Me.ToolStripOptions = New System.Windows.Forms.ToolStrip()
        Me.tsbOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mniCheckOpenAfterDecrypt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniOpenOptionsWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniChangePwd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbchangeLanguage = New System.Windows.Forms.ToolStripMenuItem()
        Me.CastellanoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniDDBBQuery = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniEncryptDecryptText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbHelpDropDown = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mniHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnPwdManagerOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbProjectsMain = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mniProjectSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniProjectSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniProjectNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniProjectRecents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniProjectRecentsFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFolderAdd = New System.Windows.Forms.ToolStripButton()
        Me.tsbFileEncrypt = New System.Windows.Forms.ToolStripButton()
        Me.tsbFileDecrypt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFileDecryptAndOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbCompressFiles = New System.Windows.Forms.ToolStripButton()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.UcPwdController1 = New UCPwdController()
        Me.UcExplorer1 = New UCExplorer()
        Me.pnlTopTitle.SuspendLayout()
        Me.ToolStripOptions.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTopTitle
        '
        Me.pnlTopTitle.BackColor = System.Drawing.Color.White
        Me.pnlTopTitle.BackgroundImage = Global.ind.My.Resources.Resources.topMenuBackGround_02
        Me.pnlTopTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTopTitle.Controls.Add(Me.ToolStripOptions)
        Me.pnlTopTitle.Controls.Add(Me.ToolStrip1)
        Me.pnlTopTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopTitle.Name = "pnlTopTitle"
        Me.pnlTopTitle.Size = New System.Drawing.Size(978, 64)
        Me.pnlTopTitle.TabIndex = 26
        '
        'ToolStripOptions
        '
        Me.ToolStripOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStripOptions.AutoSize = False
        Me.ToolStripOptions.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripOptions.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripOptions.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbOptions, Me.ToolStripSeparator8, Me.tsbHelpDropDown})
        Me.ToolStripOptions.Location = New System.Drawing.Point(863, 0)
        Me.ToolStripOptions.Name = "ToolStripOptions"
        Me.ToolStripOptions.Size = New System.Drawing.Size(126, 54)
        Me.ToolStripOptions.TabIndex = 2
        '
        'tsbOptions
        '
        Me.tsbOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniCheckOpenAfterDecrypt, Me.mniOpenOptionsWindow, Me.mniChangePwd, Me.tsbchangeLanguage, Me.mniDDBBQuery, Me.mniEncryptDecryptText})
        Me.tsbOptions.Image = Global.ind.My.Resources.Resources.options
        Me.tsbOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOptions.Name = "tsbOptions"
        Me.tsbOptions.Size = New System.Drawing.Size(45, 51)
        Me.tsbOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbOptions.ToolTipText = "Opciones"
        '
        'mniCheckOpenAfterDecrypt
        '
        Me.mniCheckOpenAfterDecrypt.Checked = True
        Me.mniCheckOpenAfterDecrypt.CheckOnClick = True
        Me.mniCheckOpenAfterDecrypt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mniCheckOpenAfterDecrypt.Name = "mniCheckOpenAfterDecrypt"
        Me.mniCheckOpenAfterDecrypt.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mniCheckOpenAfterDecrypt.Size = New System.Drawing.Size(182, 22)
        Me.mniCheckOpenAfterDecrypt.Text = "Abrir al desencriptar"
        Me.mniCheckOpenAfterDecrypt.ToolTipText = "Marque esta opción si desea que se abran los ficheros automaticamente despues de " & _
    "desencriptar"
        '
        'mniOpenOptionsWindow
        '
        Me.mniOpenOptionsWindow.Image = Global.ind.My.Resources.Resources.options
        Me.mniOpenOptionsWindow.Name = "mniOpenOptionsWindow"
        Me.mniOpenOptionsWindow.Size = New System.Drawing.Size(182, 22)
        Me.mniOpenOptionsWindow.Text = "Configurar"
        '
        'mniChangePwd
        '
        Me.mniChangePwd.Image = Global.ind.My.Resources.Resources.security_key
        Me.mniChangePwd.Name = "mniChangePwd"
        Me.mniChangePwd.Size = New System.Drawing.Size(182, 22)
        Me.mniChangePwd.Text = "Cambiar contraseña"
        '
        'tsbchangeLanguage
        '
        Me.tsbchangeLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CastellanoToolStripMenuItem, Me.EnglishToolStripMenuItem})
        Me.tsbchangeLanguage.Name = "tsbchangeLanguage"
        Me.tsbchangeLanguage.Size = New System.Drawing.Size(182, 22)
        Me.tsbchangeLanguage.Text = "Cambiar Idioma"
        '
        'CastellanoToolStripMenuItem
        '
        Me.CastellanoToolStripMenuItem.Name = "CastellanoToolStripMenuItem"
        Me.CastellanoToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.CastellanoToolStripMenuItem.Text = "Castellano"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'mniDDBBQuery
        '
        Me.mniDDBBQuery.Name = "mniDDBBQuery"
        Me.mniDDBBQuery.Size = New System.Drawing.Size(182, 22)
        Me.mniDDBBQuery.Text = "Database Tool"
        Me.mniDDBBQuery.Visible = False
        '
        'mniEncryptDecryptText
        '
        Me.mniEncryptDecryptText.Name = "mniEncryptDecryptText"
        Me.mniEncryptDecryptText.Size = New System.Drawing.Size(182, 22)
        Me.mniEncryptDecryptText.Text = "Encrypt/Decrypt text"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 54)
        '
        'tsbHelpDropDown
        '
        Me.tsbHelpDropDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHelpDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniHelp, Me.mniAbout})
        Me.tsbHelpDropDown.Image = Global.ind.My.Resources.Resources.Info
        Me.tsbHelpDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelpDropDown.Name = "tsbHelpDropDown"
        Me.tsbHelpDropDown.Size = New System.Drawing.Size(45, 51)
        '
        'mniHelp
        '
        Me.mniHelp.Name = "mniHelp"
        Me.mniHelp.Size = New System.Drawing.Size(108, 22)
        Me.mniHelp.Text = "Ayuda"
        Me.mniHelp.ToolTipText = "Abrir la ayuda de la aplicación"
        '
        'mniAbout
        '
        Me.mniAbout.Name = "mniAbout"
        Me.mniAbout.Size = New System.Drawing.Size(108, 22)
        Me.mniAbout.Text = "Sobre"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPwdManagerOpen, Me.ToolStripSeparator3, Me.tsbProjectsMain, Me.ToolStripSeparator5, Me.tsbFolderAdd, Me.tsbFileEncrypt, Me.tsbFileDecrypt, Me.ToolStripSeparator1, Me.tsbFileDecryptAndOpen, Me.tsbCompressFiles})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(583, 54)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnPwdManagerOpen
        '
        Me.btnPwdManagerOpen.AutoSize = False
        Me.btnPwdManagerOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPwdManagerOpen.Image = Global.ind.My.Resources.Resources.pwdManager_menu_32
        Me.btnPwdManagerOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPwdManagerOpen.Name = "btnPwdManagerOpen"
        Me.btnPwdManagerOpen.Size = New System.Drawing.Size(58, 51)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'tsbProjectsMain
        '
        Me.tsbProjectsMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniProjectSave, Me.mniProjectSaveAs, Me.mniProjectNew, Me.ToolStripSeparator2, Me.mniProjectRecents, Me.mniProjectRecentsFiles})
        Me.tsbProjectsMain.Image = Global.ind.My.Resources.Resources.project_menu
        Me.tsbProjectsMain.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbProjectsMain.Name = "tsbProjectsMain"
        Me.tsbProjectsMain.Size = New System.Drawing.Size(64, 51)
        Me.tsbProjectsMain.Text = "Librerias"
        Me.tsbProjectsMain.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbProjectsMain.ToolTipText = "Gestión de Librerias"
        '
        'mniProjectSave
        '
        Me.mniProjectSave.Enabled = False
        Me.mniProjectSave.Image = Global.ind.My.Resources.Resources.project_save
        Me.mniProjectSave.Name = "mniProjectSave"
        Me.mniProjectSave.Size = New System.Drawing.Size(244, 22)
        Me.mniProjectSave.Text = "Guardar libreria"
        '
        'mniProjectSaveAs
        '
        Me.mniProjectSaveAs.Enabled = False
        Me.mniProjectSaveAs.Image = Global.ind.My.Resources.Resources.project_save_as1
        Me.mniProjectSaveAs.Name = "mniProjectSaveAs"
        Me.mniProjectSaveAs.Size = New System.Drawing.Size(244, 22)
        Me.mniProjectSaveAs.Text = "Guardar libreria como"
        '
        'mniProjectNew
        '
        Me.mniProjectNew.Image = Global.ind.My.Resources.Resources.project_add
        Me.mniProjectNew.Name = "mniProjectNew"
        Me.mniProjectNew.Size = New System.Drawing.Size(244, 22)
        Me.mniProjectNew.Text = "Nueva libreria"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(241, 6)
        '
        'mniProjectRecents
        '
        Me.mniProjectRecents.Image = Global.ind.My.Resources.Resources.project_history
        Me.mniProjectRecents.Name = "mniProjectRecents"
        Me.mniProjectRecents.Size = New System.Drawing.Size(244, 22)
        Me.mniProjectRecents.Text = "librerias Recientes"
        '
        'mniProjectRecentsFiles
        '
        Me.mniProjectRecentsFiles.Image = Global.ind.My.Resources.Resources.file_search_32
        Me.mniProjectRecentsFiles.Name = "mniProjectRecentsFiles"
        Me.mniProjectRecentsFiles.Size = New System.Drawing.Size(244, 22)
        Me.mniProjectRecentsFiles.Text = "Archivos abiertos recientemente"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'tsbFolderAdd
        '
        Me.tsbFolderAdd.Enabled = False
        Me.tsbFolderAdd.Image = Global.ind.My.Resources.Resources.folder_add_32
        Me.tsbFolderAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFolderAdd.Name = "tsbFolderAdd"
        Me.tsbFolderAdd.Size = New System.Drawing.Size(88, 51)
        Me.tsbFolderAdd.Text = "Añadir carpeta"
        Me.tsbFolderAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbFolderAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFolderAdd.Visible = False
        '
        'tsbFileEncrypt
        '
        Me.tsbFileEncrypt.Enabled = False
        Me.tsbFileEncrypt.Image = Global.ind.My.Resources.Resources.security_lock_32
        Me.tsbFileEncrypt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFileEncrypt.Name = "tsbFileEncrypt"
        Me.tsbFileEncrypt.Size = New System.Drawing.Size(58, 51)
        Me.tsbFileEncrypt.Text = "Encriptar"
        Me.tsbFileEncrypt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbFileEncrypt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFileEncrypt.ToolTipText = "Encriptar los ficheros seleccionados"
        '
        'tsbFileDecrypt
        '
        Me.tsbFileDecrypt.Enabled = False
        Me.tsbFileDecrypt.Image = Global.ind.My.Resources.Resources.security_unlock_32
        Me.tsbFileDecrypt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFileDecrypt.Name = "tsbFileDecrypt"
        Me.tsbFileDecrypt.Size = New System.Drawing.Size(77, 51)
        Me.tsbFileDecrypt.Text = "Desencriptar"
        Me.tsbFileDecrypt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbFileDecrypt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFileDecrypt.ToolTipText = "Desencriptar los ficheros seleccionados"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'tsbFileDecryptAndOpen
        '
        Me.tsbFileDecryptAndOpen.CheckOnClick = True
        Me.tsbFileDecryptAndOpen.Enabled = False
        Me.tsbFileDecryptAndOpen.Image = Global.ind.My.Resources.Resources.file_DecryptAndOpen
        Me.tsbFileDecryptAndOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFileDecryptAndOpen.Name = "tsbFileDecryptAndOpen"
        Me.tsbFileDecryptAndOpen.Size = New System.Drawing.Size(113, 51)
        Me.tsbFileDecryptAndOpen.Text = "Desencriptar y abrir"
        Me.tsbFileDecryptAndOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbFileDecryptAndOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFileDecryptAndOpen.ToolTipText = "Desencriptar y abrir con la aplicación asociada en windows"
        '
        'tsbCompressFiles
        '
        Me.tsbCompressFiles.Enabled = False
        Me.tsbCompressFiles.Image = Global.ind.My.Resources.Resources.compressed_48
        Me.tsbCompressFiles.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbCompressFiles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCompressFiles.Name = "tsbCompressFiles"
        Me.tsbCompressFiles.Size = New System.Drawing.Size(64, 51)
        Me.tsbCompressFiles.Text = "Compress"
        Me.tsbCompressFiles.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbCompressFiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.UcPwdController1)
        Me.pnlMain.Controls.Add(Me.UcExplorer1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 64)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(978, 392)
        Me.pnlMain.TabIndex = 28
        '
        'UcPwdController1
        '
        Me.UcPwdController1.Location = New System.Drawing.Point(710, 122)
        Me.UcPwdController1.myAppEvents = Nothing
        Me.UcPwdController1.Name = "UcPwdController1"
        Me.UcPwdController1.Size = New System.Drawing.Size(792, 244)
        Me.UcPwdController1.TabIndex = 24
        '
        'UcExplorer1
        '
        Me.UcExplorer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcExplorer1.Location = New System.Drawing.Point(0, 0)
        Me.UcExplorer1.myAppEvents = AppEventsClass1
        Me.UcExplorer1.Name = "UcExplorer1"
        Me.UcExplorer1.Size = New System.Drawing.Size(978, 392)
        Me.UcExplorer1.TabIndex = 26
        Me.UcExplorer1.ucRecentFilesTab = Nothing
        Me.UcExplorer1.Visible = False
        '
        'frmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(978, 456)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlTopTitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "OneCrypt"
        Me.pnlTopTitle.ResumeLayout(False)
        Me.pnlTopTitle.PerformLayout()
        Me.ToolStripOptions.ResumeLayout(False)
        Me.ToolStripOptions.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mniProjectSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniProjectNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripOptions As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniProjectRecents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniProjectSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCompressFiles As System.Windows.Forms.ToolStripButton
    Friend WithEvents mniProjectRecentsFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniDDBBQuery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniEncryptDecryptText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPwdManagerOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UcPwdController1 As UCPwdController

End Class
