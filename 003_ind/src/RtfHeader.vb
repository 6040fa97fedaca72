Imports System.Text

''' <summary>
''' Cabecera de un documento RTF: tabla de fuentes y tabla de colores del <see cref="RtfBuilder" />
''' al que pertenece.
''' </summary>
<DebuggerNonUserCode()>
<DebuggerStepThrough()>
Public NotInheritable Class RtfHeader

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Private ReadOnly _builder As RtfBuilder
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Private ReadOnly _fontTable As FontTable
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Private ReadOnly _colorTable As ColorTable

    Friend Sub New(ByVal builder As RtfBuilder)
        Me._builder = builder
        Me._fontTable = New FontTable(Me)
        Me._colorTable = New ColorTable(Me)
    End Sub

    ''' <summary>
    ''' Gets the builder that owns this header.
    ''' </summary>
    Public ReadOnly Property Builder() As RtfBuilder
        Get
            Return _builder
        End Get
    End Property

    Public ReadOnly Property FontTable() As FontTable
        Get
            Return _fontTable
        End Get
    End Property

    ''' <summary>
    ''' Color index N of this table is written \cf(N+1): RTF keeps index 0 for the auto color.
    ''' </summary>
    Public ReadOnly Property ColorTable() As ColorTable
        Get
            Return _colorTable
        End Get
    End Property

    ''' <summary>
    ''' Returns the {\fonttbl ...}{\colortbl ...} groups.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim sb As New StringBuilder
        sb.Append("{\fonttbl")
        For i As Integer = 0 To _fontTable.Count - 1
            Dim f As Font = _fontTable(i)
            sb.Append("{\f").Append(i).Append("\fnil\fcharset").Append(f.GdiCharSet).Append(" ").Append(f.Name).Append(";}")
        Next
        sb.Append("}")

        sb.Append("{\colortbl ;")
        For i As Integer = 0 To _colorTable.Count - 1
            Dim c As Color = _colorTable(i)
            sb.Append("\red").Append(c.R).Append("\green").Append(c.G).Append("\blue").Append(c.B).Append(";")
        Next
        sb.Append("}")
        Return sb.ToString()
    End Function
End Class
