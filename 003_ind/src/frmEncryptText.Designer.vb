<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncryptText
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.imgMain = New System.Windows.Forms.PictureBox()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.pnlLine = New System.Windows.Forms.Panel()
        Me.lbl_textTitle = New System.Windows.Forms.Label()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.btnCrypt = New System.Windows.Forms.Button()
        Me.btnDecrypt = New System.Windows.Forms.Button()
        Me.lblTitleResult = New System.Windows.Forms.Label()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.btnCopyToClipboard = New System.Windows.Forms.Button()
        CType(Me.imgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Transparent
        Me.imgMain.Image = Global.ind.My.Resources.Resources.security_lock_64
        Me.imgMain.Location = New System.Drawing.Point(12, 12)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.Size = New System.Drawing.Size(55, 39)
        Me.imgMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgMain.TabIndex = 0
        Me.imgMain.TabStop = False
        '
        'lbl_Title
        '
        Me.lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.lbl_Title.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_Title.Location = New System.Drawing.Point(73, 22)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(384, 29)
        Me.lbl_Title.TabIndex = 1
        Me.lbl_Title.Text = "Encriptar/Desencriptar texto"
        Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlLine
        '
        Me.pnlLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLine.BackColor = System.Drawing.Color.DarkOrange
        Me.pnlLine.Location = New System.Drawing.Point(1, 54)
        Me.pnlLine.Name = "pnlLine"
        Me.pnlLine.Size = New System.Drawing.Size(558, 3)
        Me.pnlLine.TabIndex = 2
        '
        'lbl_textTitle
        '
        Me.lbl_textTitle.AutoSize = True
        Me.lbl_textTitle.Location = New System.Drawing.Point(12, 68)
        Me.lbl_textTitle.Name = "lbl_textTitle"
        Me.lbl_textTitle.Size = New System.Drawing.Size(90, 13)
        Me.lbl_textTitle.TabIndex = 3
        Me.lbl_textTitle.Text = "Texto a encriptar"
        '
        'txtText
        '
        Me.txtText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtText.Location = New System.Drawing.Point(12, 86)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtText.Size = New System.Drawing.Size(536, 100)
        Me.txtText.TabIndex = 4
        '
        'btnCrypt
        '
        Me.btnCrypt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCrypt.Location = New System.Drawing.Point(362, 192)
        Me.btnCrypt.Name = "btnCrypt"
        Me.btnCrypt.Size = New System.Drawing.Size(90, 23)
        Me.btnCrypt.TabIndex = 5
        Me.btnCrypt.Text = "Encriptar"
        Me.btnCrypt.UseVisualStyleBackColor = True
        '
        'btnDecrypt
        '
        Me.btnDecrypt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDecrypt.Location = New System.Drawing.Point(458, 192)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.Size = New System.Drawing.Size(90, 23)
        Me.btnDecrypt.TabIndex = 6
        Me.btnDecrypt.Text = "Desencriptar"
        Me.btnDecrypt.UseVisualStyleBackColor = True
        '
        'lblTitleResult
        '
        Me.lblTitleResult.AutoSize = True
        Me.lblTitleResult.Location = New System.Drawing.Point(12, 224)
        Me.lblTitleResult.Name = "lblTitleResult"
        Me.lblTitleResult.Size = New System.Drawing.Size(55, 13)
        Me.lblTitleResult.TabIndex = 7
        Me.lblTitleResult.Text = "Resultado"
        '
        'txtResult
        '
        Me.txtResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResult.BackColor = System.Drawing.Color.White
        Me.txtResult.Location = New System.Drawing.Point(12, 242)
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ReadOnly = True
        Me.txtResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResult.Size = New System.Drawing.Size(536, 100)
        Me.txtResult.TabIndex = 8
        '
        'btnCopyToClipboard
        '
        Me.btnCopyToClipboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopyToClipboard.Location = New System.Drawing.Point(398, 348)
        Me.btnCopyToClipboard.Name = "btnCopyToClipboard"
        Me.btnCopyToClipboard.Size = New System.Drawing.Size(150, 23)
        Me.btnCopyToClipboard.TabIndex = 9
        Me.btnCopyToClipboard.Text = "Copiar al portapapeles"
        Me.btnCopyToClipboard.UseVisualStyleBackColor = True
        '
        'frmEncryptText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 383)
        Me.Controls.Add(Me.btnCopyToClipboard)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.lblTitleResult)
        Me.Controls.Add(Me.btnDecrypt)
        Me.Controls.Add(Me.btnCrypt)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.lbl_textTitle)
        Me.Controls.Add(Me.pnlLine)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.imgMain)
        Me.MaximizeBox = False
        Me.Name = "frmEncryptText"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Encriptar/Desencriptar texto"
        CType(Me.imgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgMain As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents pnlLine As System.Windows.Forms.Panel
    Friend WithEvents lbl_textTitle As System.Windows.Forms.Label
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents btnCrypt As System.Windows.Forms.Button
    Friend WithEvents btnDecrypt As System.Windows.Forms.Button
    Friend WithEvents lblTitleResult As System.Windows.Forms.Label
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents btnCopyToClipboard As System.Windows.Forms.Button
End Class
