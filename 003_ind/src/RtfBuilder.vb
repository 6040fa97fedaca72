Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Text

''' <summary>
''' Builds an RTF document piece by piece for a RichTextBox (Rtf property). Text is written in the
''' font and color given to the constructor unless a style or color is passed; ToString returns the
''' complete document.
''' </summary>
Public NotInheritable Class RtfBuilder
    Implements IDisposable

    Private ReadOnly _header As RtfHeader
    Private ReadOnly _body As New StringBuilder
    Private ReadOnly _fontIndex As Integer
    ''' <summary>
    ''' Font size in half points, the unit of \fs.
    ''' </summary>
    Private ReadOnly _fontSize As Integer
    Private ReadOnly _colorIndex As Integer
    Private _disposed As Boolean

    Public Sub New(ByVal defaultFont As Font, ByVal defaultColor As Color)
        Me._header = New RtfHeader(Me)
        Me._fontIndex = Me._header.FontTable.Add(defaultFont)
        Me._fontSize = CInt(Math.Round(defaultFont.SizeInPoints * 2))
        Me._colorIndex = Me.colorIndex(defaultColor)
    End Sub

    Public ReadOnly Property Header() As RtfHeader
        Get
            Return _header
        End Get
    End Property

#Region "Append"
    Public Sub Append(ByVal text As String)
        Me.appendRun(text, FontStyle.Regular, _colorIndex)
    End Sub

    Public Sub Append(ByVal text As String, ByVal style As FontStyle)
        Me.appendRun(text, style, _colorIndex)
    End Sub

    Public Sub Append(ByVal text As String, ByVal color As Color)
        Me.appendRun(text, FontStyle.Regular, Me.colorIndex(color))
    End Sub

    ''' <summary>
    ''' Ends the current line (\par).
    ''' </summary>
    Public Sub AppendLine()
        _body.Append("\par").Append(vbCrLf)
    End Sub

    ''' <summary>
    ''' Ends the current line and adds lines - 1 empty ones.
    ''' </summary>
    Public Sub AppendLine(ByVal lines As Integer)
        For i As Integer = 1 To lines
            Me.AppendLine()
        Next
    End Sub

    Public Sub AppendLine(ByVal text As String)
        Me.Append(text)
        Me.AppendLine()
    End Sub

    Public Sub AppendLine(ByVal text As String, ByVal style As FontStyle)
        Me.Append(text, style)
        Me.AppendLine()
    End Sub

    ''' <summary>
    ''' One group per run, so its style and color end with it: {\f0\fs17\cf1\b text}.
    ''' </summary>
    Private Sub appendRun(ByVal text As String, ByVal style As FontStyle, ByVal colorIdx As Integer)
        If String.IsNullOrEmpty(text) Then Exit Sub
        _body.Append("{\f").Append(_fontIndex).Append("\fs").Append(_fontSize).Append("\cf").Append(colorIdx + 1)
        If (style And FontStyle.Bold) = FontStyle.Bold Then _body.Append("\b")
        If (style And FontStyle.Italic) = FontStyle.Italic Then _body.Append("\i")
        If (style And FontStyle.Underline) = FontStyle.Underline Then _body.Append("\ul")
        If (style And FontStyle.Strikeout) = FontStyle.Strikeout Then _body.Append("\strike")
        _body.Append(" ").Append(escape(text)).Append("}")
    End Sub

    ''' <summary>
    ''' Colors are stored by their ARGB value, so Color.Blue and FromArgb(0, 0, 255) share an entry.
    ''' </summary>
    Private Function colorIndex(ByVal c As Color) As Integer
        Return _header.ColorTable.Add(Color.FromArgb(c.ToArgb()))
    End Function

    ''' <summary>
    ''' Escapes \ { } and writes line breaks, tabs and non-ASCII characters as control words.
    ''' </summary>
    Private Shared Function escape(ByVal text As String) As String
        Dim sb As New StringBuilder(text.Length)
        For i As Integer = 0 To text.Length - 1
            Dim c As Char = text(i)
            Select Case c
                Case "\"c, "{"c, "}"c
                    sb.Append("\"c).Append(c)
                Case ControlChars.Cr
                    ' CR LF is one line break
                    If i + 1 >= text.Length OrElse text(i + 1) <> ControlChars.Lf Then sb.Append("\line ")
                Case ControlChars.Lf
                    sb.Append("\line ")
                Case ControlChars.Tab
                    sb.Append("\tab ")
                Case Else
                    If AscW(c) > 127 Then
                        ' \uN takes a signed 16-bit number; "?" is the fallback for old readers (\uc1)
                        sb.Append("\u").Append(CShort(If(AscW(c) > 32767, AscW(c) - 65536, AscW(c)))).Append("?")
                    Else
                        sb.Append(c)
                    End If
            End Select
        Next
        Return sb.ToString()
    End Function
#End Region

    ''' <summary>
    ''' The complete RTF document: header tables and everything appended so far.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return "{\rtf1\ansi\ansicpg1252\deff0\uc1" & _header.ToString() & vbCrLf & "\pard" & _body.ToString() & "}"
    End Function

    ''' <summary>
    ''' Releases the fonts held by the font table (which in turn disposes this builder once).
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _disposed Then
            _disposed = True
            _header.FontTable.Dispose()
        End If
    End Sub

#Region "Links"
    ''' <summary>
    ''' A text range of a RichTextBox marked by RtfSetSelectionLink.
    ''' </summary>
    Private Class RtfLink
        Public Start As Integer
        Public Text As String
    End Class

    ''' <summary>
    ''' Links per RichTextBox; the table does not keep the box alive.
    ''' </summary>
    Private Shared ReadOnly linkTable As New ConditionalWeakTable(Of RichTextBox, List(Of RtfLink))
    Private Shared ReadOnly onLinkClickedMethod As MethodInfo = GetType(RichTextBox).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic)

    ''' <summary>
    ''' Marca la selección actual como enlace: se subraya y un clic sobre ella lanza el evento
    ''' LinkClicked del RichTextBox con el texto seleccionado como LinkText.
    ''' </summary>
    Public Shared Sub RtfSetSelectionLink(ByVal rtb As RichTextBox)
        If rtb.SelectionLength = 0 Then Exit Sub

        Dim selFont As Font = If(rtb.SelectionFont, rtb.Font)
        rtb.SelectionFont = New Font(selFont, selFont.Style Or FontStyle.Underline)
        linkTable.GetOrCreateValue(rtb).Add(New RtfLink With {.Start = rtb.SelectionStart, .Text = rtb.SelectedText})

        ' Un solo manejador por caja: quitar uno que no existe no hace nada
        RemoveHandler rtb.MouseClick, AddressOf RtfLink_MouseClick
        AddHandler rtb.MouseClick, AddressOf RtfLink_MouseClick
    End Sub

    Private Shared Sub RtfLink_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim rtb As RichTextBox = DirectCast(sender, RichTextBox)
        Dim links As List(Of RtfLink) = Nothing
        If Not linkTable.TryGetValue(rtb, links) Then Exit Sub

        Dim pos As Integer = rtb.GetCharIndexFromPosition(e.Location)
        Dim boxText As String = rtb.Text
        For Each lnk As RtfLink In links
            ' The link counts only while its text is still in place (the box may have been refilled).
            If pos >= lnk.Start AndAlso pos < lnk.Start + lnk.Text.Length AndAlso
                lnk.Start + lnk.Text.Length <= boxText.Length AndAlso
                String.CompareOrdinal(boxText, lnk.Start, lnk.Text, 0, lnk.Text.Length) = 0 Then
                onLinkClickedMethod.Invoke(rtb, New Object() {New LinkClickedEventArgs(lnk.Text)})
                Exit For
            End If
        Next
    End Sub
#End Region

End Class
