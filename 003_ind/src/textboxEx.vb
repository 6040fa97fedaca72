' A composite input control that pairs a TextBox with a caption label and a thin colored panel
' strip. Entering the box paints the strip FocusColor and darkens the caption; leaving resets the
' strip to the control's background and dims the caption.
Imports System.Drawing
Imports System.Windows.Forms


Public Class textboxEx

    ''' <summary>
    ''' Strip color used only while TextBox1 has focus; it is not exposed as a property.
    ''' </summary>
    Dim FocusColor As Color = Color.GreenYellow

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Returns the inner TextBox itself, so callers can change any of its settings directly.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public ReadOnly Property TextBoxObject() As TextBox
        Get
            Return Me.TextBox1
        End Get
    End Property

    Public Property TextBoxText() As String
        Get
            Return TextBox1.Text
        End Get
        Set(value As String)
            TextBox1.Text = value
        End Set
    End Property

    Public Property labelBox() As String
        Get
            Return Me.lbl.Text
        End Get
        Set(value As String)
            lbl.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Colora il background del graybox. Quindi fa vedere una stretta linea del colore impostato.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub textboxEx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Matching the control's background keeps the strip invisible until the box first gets
        ' focus.
        pnColor.BackColor = Me.BackColor
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.Enter
        pnColor.BackColor = FocusColor
        lbl.ForeColor = Color.Black
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.Leave
        ' Rereads BackColor on each leave, so a background changed after loading is still matched.
        pnColor.BackColor = Me.BackColor
        lbl.ForeColor = Color.DimGray
    End Sub

End Class
