<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCLibraryRecentElement
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCLibraryRecentElement))
        Me.GalnolorButton1 = New GalnolorButton()
        Me.SuspendLayout()
        '
        'GalnolorButton1
        '
        Me.GalnolorButton1.BackColor = System.Drawing.Color.Transparent
        Me.GalnolorButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GalnolorButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GalnolorButton1.defaultBackHighColor = System.Drawing.Color.WhiteSmoke
        Me.GalnolorButton1.defaultBackLowColor = System.Drawing.Color.SkyBlue
        Me.GalnolorButton1.defaultBorderColor = System.Drawing.Color.LightGray
        Me.GalnolorButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GalnolorButton1.ForeColorHover = System.Drawing.Color.Black
        Me.GalnolorButton1.ForeColorLeave = System.Drawing.Color.DimGray
        Me.GalnolorButton1.HoverActivatedToViewBehavior = False
        Me.GalnolorButton1.Icon = CType(resources.GetObject("GalnolorButton1.Icon"), System.Drawing.Bitmap)
        Me.GalnolorButton1.Location = New System.Drawing.Point(0, 0)
        Me.GalnolorButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.GalnolorButton1.Name = "GalnolorButton1"
        Me.GalnolorButton1.Size = New System.Drawing.Size(400, 44)
        Me.GalnolorButton1.TabIndex = 0
        Me.GalnolorButton1.Text = "GalnolorButton1"
        Me.GalnolorButton1.title = "Title"
        Me.GalnolorButton1.titleSub = "SubTitle"
        '
        'UCLibraryRecentElement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.GalnolorButton1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "UCLibraryRecentElement"
        Me.Size = New System.Drawing.Size(400, 44)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GalnolorButton1 As GalnolorButton
End Class
