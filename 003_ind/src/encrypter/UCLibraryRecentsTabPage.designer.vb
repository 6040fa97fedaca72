Namespace encrypter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCLibraryRecentsTabPage
    Inherits GalnolorTabPage

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Dim AppEvents1 As ind.encrypter.AppEventsClass = New ind.encrypter.AppEventsClass()
        Me.UcLibraryRecents1 = New UCLibraryRecents()
        Me.SuspendLayout()
        '
        'UcLibraryRecents1
        '
        Me.UcLibraryRecents1.BackColor = System.Drawing.Color.White
        Me.UcLibraryRecents1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcLibraryRecents1.Location = New System.Drawing.Point(0, 0)
        Me.UcLibraryRecents1.myAppEvents = AppEvents1
        Me.UcLibraryRecents1.Name = "UcLibraryRecents1"
        Me.UcLibraryRecents1.Size = New System.Drawing.Size(678, 284)
        Me.UcLibraryRecents1.TabIndex = 0
        '
        'UCLibraryRecentsTabPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.UcLibraryRecents1)
        Me.Name = "UCLibraryRecentsTabPage"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcLibraryRecents1 As UCLibraryRecents

End Class
End Namespace
