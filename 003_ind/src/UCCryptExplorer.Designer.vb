<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCCryptExplorer
    Inherits AppBaseUC

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCCryptExplorer))
        Me.lvTreeExp = New System.Windows.Forms.ListView
        Me.chName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chPath = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chType = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chSize = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chLastAccess = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chLastOpenComputer = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lstViewImageListState = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mniOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mniFolderOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mniEncrypt = New System.Windows.Forms.ToolStripMenuItem
        Me.mniDecrypt = New System.Windows.Forms.ToolStripMenuItem
        Me.mniDecryptAndOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mniZip = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mniRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.mniRemoveFromLibraries = New System.Windows.Forms.ToolStripMenuItem
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.pnlCryptExplorerTop = New System.Windows.Forms.Panel
        Me.lblListViewItemCount = New System.Windows.Forms.Label
        Me.lblEncryptedLib = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tssStatusExplorer = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssFileName = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssFileCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pnlCryptExplorerTop.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvTreeExp
        '
        Me.lvTreeExp.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvTreeExp.AllowColumnReorder = True
        Me.lvTreeExp.AllowDrop = True
        Me.lvTreeExp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chPath, Me.chType, Me.chSize, Me.chLastAccess, Me.chLastOpenComputer})
        Me.lvTreeExp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvTreeExp.FullRowSelect = True
        Me.lvTreeExp.LabelEdit = True
        Me.lvTreeExp.Location = New System.Drawing.Point(0, 34)
        Me.lvTreeExp.Name = "lvTreeExp"
        Me.lvTreeExp.Size = New System.Drawing.Size(672, 181)
        Me.lvTreeExp.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvTreeExp.StateImageList = Me.lstViewImageListState
        Me.lvTreeExp.TabIndex = 4
        Me.lvTreeExp.UseCompatibleStateImageBehavior = False
        Me.lvTreeExp.View = System.Windows.Forms.View.Details
        '
        'chName
        '
        Me.chName.Text = "Nombre"
        Me.chName.Width = 218
        '
        'chPath
        '
        Me.chPath.Text = "Ruta del fichero"
        Me.chPath.Width = 350
        '
        'chType
        '
        Me.chType.Text = "Tipo"
        Me.chType.Width = 65
        '
        'chSize
        '
        Me.chSize.Text = "Tamaño"
        Me.chSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSize.Width = 50
        '
        'chLastAccess
        '
        Me.chLastAccess.Text = "Ultimo acceso"
        Me.chLastAccess.Width = 90
        '
        'chLastOpenComputer
        '
        Me.chLastOpenComputer.Text = "Abierto en"
        Me.chLastOpenComputer.Width = 80
        '
        'lstViewImageListState
        '
        Me.lstViewImageListState.ImageStream = CType(resources.GetObject("lstViewImageListState.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.lstViewImageListState.TransparentColor = System.Drawing.Color.Transparent
        Me.lstViewImageListState.Images.SetKeyName(0, "security_lock_16.png")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniOpen, Me.mniFolderOpen, Me.ToolStripSeparator1, Me.mniEncrypt, Me.mniDecrypt, Me.mniDecryptAndOpen, Me.ToolStripSeparator2, Me.mniZip, Me.ToolStripSeparator3, Me.mniRemove, Me.mniRemoveFromLibraries})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(278, 198)
        '
        'mniOpen
        '
        Me.mniOpen.Image = Global.ind.My.Resources.Resources.document_open_16
        Me.mniOpen.Name = "mniOpen"
        Me.mniOpen.Size = New System.Drawing.Size(277, 22)
        Me.mniOpen.Text = "Abrir"
        '
        'mniFolderOpen
        '
        Me.mniFolderOpen.Image = Global.ind.My.Resources.Resources.folderOpen32
        Me.mniFolderOpen.Name = "mniFolderOpen"
        Me.mniFolderOpen.Size = New System.Drawing.Size(277, 22)
        Me.mniFolderOpen.Text = "Abrir carpeta contenedora"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(274, 6)
        '
        'mniEncrypt
        '
        Me.mniEncrypt.Image = Global.ind.My.Resources.Resources.security_lock_16
        Me.mniEncrypt.Name = "mniEncrypt"
        Me.mniEncrypt.Size = New System.Drawing.Size(277, 22)
        Me.mniEncrypt.Text = "Encriptar"
        '
        'mniDecrypt
        '
        Me.mniDecrypt.Image = Global.ind.My.Resources.Resources.security_unlock_16
        Me.mniDecrypt.Name = "mniDecrypt"
        Me.mniDecrypt.Size = New System.Drawing.Size(277, 22)
        Me.mniDecrypt.Text = "Desencriptar"
        '
        'mniDecryptAndOpen
        '
        Me.mniDecryptAndOpen.Image = Global.ind.My.Resources.Resources.file_DecryptAndOpen_16
        Me.mniDecryptAndOpen.Name = "mniDecryptAndOpen"
        Me.mniDecryptAndOpen.Size = New System.Drawing.Size(277, 22)
        Me.mniDecryptAndOpen.Text = "Desencriptar y abrir"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(274, 6)
        '
        'mniZip
        '
        Me.mniZip.Image = Global.ind.My.Resources.Resources.compressed_16
        Me.mniZip.Name = "mniZip"
        Me.mniZip.Size = New System.Drawing.Size(277, 22)
        Me.mniZip.Text = "Compress selected files"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(274, 6)
        '
        'mniRemove
        '
        Me.mniRemove.Image = Global.ind.My.Resources.Resources.removeItem32
        Me.mniRemove.Name = "mniRemove"
        Me.mniRemove.Size = New System.Drawing.Size(277, 22)
        Me.mniRemove.Text = "Quitar de la libreria"
        Me.mniRemove.ToolTipText = "Quita el fichero de la libreria pero no del disco duro"
        '
        'mniRemoveFromLibraries
        '
        Me.mniRemoveFromLibraries.Name = "mniRemoveFromLibraries"
        Me.mniRemoveFromLibraries.Size = New System.Drawing.Size(277, 22)
        Me.mniRemoveFromLibraries.Text = "Quitar de todas las librerias(pendiente)"
        Me.mniRemoveFromLibraries.Visible = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'pnlCryptExplorerTop
        '
        Me.pnlCryptExplorerTop.BackColor = System.Drawing.Color.IndianRed
        Me.pnlCryptExplorerTop.Controls.Add(Me.lblListViewItemCount)
        Me.pnlCryptExplorerTop.Controls.Add(Me.lblEncryptedLib)
        Me.pnlCryptExplorerTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCryptExplorerTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlCryptExplorerTop.Name = "pnlCryptExplorerTop"
        Me.pnlCryptExplorerTop.Size = New System.Drawing.Size(672, 34)
        Me.pnlCryptExplorerTop.TabIndex = 31
        '
        'lblListViewItemCount
        '
        Me.lblListViewItemCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblListViewItemCount.BackColor = System.Drawing.Color.IndianRed
        Me.lblListViewItemCount.ForeColor = System.Drawing.Color.White
        Me.lblListViewItemCount.Location = New System.Drawing.Point(530, 2)
        Me.lblListViewItemCount.Name = "lblListViewItemCount"
        Me.lblListViewItemCount.Size = New System.Drawing.Size(140, 18)
        Me.lblListViewItemCount.TabIndex = 6
        Me.lblListViewItemCount.Text = "{0} Elementos añadidos"
        Me.lblListViewItemCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEncryptedLib
        '
        Me.lblEncryptedLib.BackColor = System.Drawing.Color.IndianRed
        Me.lblEncryptedLib.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEncryptedLib.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEncryptedLib.ForeColor = System.Drawing.Color.White
        Me.lblEncryptedLib.Location = New System.Drawing.Point(0, 0)
        Me.lblEncryptedLib.Name = "lblEncryptedLib"
        Me.lblEncryptedLib.Size = New System.Drawing.Size(672, 34)
        Me.lblEncryptedLib.TabIndex = 4
        Me.lblEncryptedLib.Text = "libreria"
        Me.lblEncryptedLib.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssStatusExplorer, Me.tssFileName, Me.tssFileCount})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 215)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(672, 25)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 32
        '
        'tssStatusExplorer
        '
        Me.tssStatusExplorer.AutoSize = False
        Me.tssStatusExplorer.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tssStatusExplorer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssStatusExplorer.Name = "tssStatusExplorer"
        Me.tssStatusExplorer.Size = New System.Drawing.Size(220, 20)
        Me.tssStatusExplorer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tssFileName
        '
        Me.tssFileName.AutoToolTip = True
        Me.tssFileName.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssFileName.Name = "tssFileName"
        Me.tssFileName.Overflow = System.Windows.Forms.ToolStripItemOverflow.Always
        Me.tssFileName.Size = New System.Drawing.Size(0, 0)
        Me.tssFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tssFileCount
        '
        Me.tssFileCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssFileCount.Name = "tssFileCount"
        Me.tssFileCount.Size = New System.Drawing.Size(121, 15)
        Me.tssFileCount.Text = "ToolStripStatusLabel1"
        '
        'UCCryptExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.lvTreeExp)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pnlCryptExplorerTop)
        Me.Name = "UCCryptExplorer"
        Me.Size = New System.Drawing.Size(672, 240)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pnlCryptExplorerTop.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvTreeExp As System.Windows.Forms.ListView
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mniOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniEncrypt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniDecrypt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniDecryptAndOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniFolderOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chLastAccess As System.Windows.Forms.ColumnHeader
    Friend WithEvents chLastOpenComputer As System.Windows.Forms.ColumnHeader
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents mniZip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnlCryptExplorerTop As System.Windows.Forms.Panel
    Friend WithEvents lblListViewItemCount As System.Windows.Forms.Label
    Friend WithEvents lblEncryptedLib As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssStatusExplorer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssFileName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssFileCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lstViewImageListState As System.Windows.Forms.ImageList
    Friend WithEvents mniRemoveFromLibraries As System.Windows.Forms.ToolStripMenuItem
End Class
