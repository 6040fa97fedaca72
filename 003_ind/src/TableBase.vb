''' <summary>
''' Base of the RTF header tables (<see cref="FontTable" />, <see cref="ColorTable" />): each value
''' is kept once, and its index is the number the RTF body refers to (\fN, \cfN).
''' </summary>
<DebuggerNonUserCode()>
<DebuggerStepThrough()>
Public MustInherit Class TableBase(Of T)
    Inherits CollectionBase

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Private ReadOnly _header As RtfHeader

    ''' <summary>
    ''' Initializes a new table that belongs to the given RTF header.
    ''' </summary>
    Friend Sub New(ByVal header As RtfHeader)
        Me._header = header
    End Sub

    ''' <summary>
    ''' Gets the RTF header this table belongs to.
    ''' </summary>
    Public ReadOnly Property Header() As RtfHeader
        Get
            Return _header
        End Get
    End Property

    ''' <summary>
    ''' Gets the value at the given table index.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As T
        Get
            Return DirectCast(Me.InnerList(index), T)
        End Get
    End Property

    ''' <summary>
    ''' Adds the value unless an equal one is already there, and returns its index either way.
    ''' </summary>
    Public Overridable Function Add(ByVal value As T) As Integer
        Dim index As Integer = Me.InnerList.IndexOf(value)
        If index >= 0 Then
            Return index
        End If
        Return Me.InnerList.Add(value)
    End Function
End Class
