Imports System.Diagnostics
Imports System.Drawing

''' <summary>
''' Represents the font table collection.
''' </summary>
<DebuggerNonUserCode()>
<DebuggerStepThrough()>
Public NotInheritable Class FontTable
    Inherits TableBase(Of Font)
    Implements IDisposable
    ''' <summary>
    ''' Initializes a new instance of the <see cref="FontTable" /> class.
    ''' </summary>
    ''' <param name="header">The RTF header instance.</param>
    Friend Sub New(ByVal header As RtfHeader)
        MyBase.New(header)
    End Sub

    Public Overloads Overrides Function Add(ByVal value As Font) As Integer
        ' Stores a clone, so the table owns and disposes its own fonts without touching the
        ' caller's Font.
        Return MyBase.Add(DirectCast(value.Clone, Font))
    End Function

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Private disposed As Boolean
    ''' <summary>
    ''' Releases all resource used by the <see cref="FontTable" /> object.
    ''' </summary>
    Friend Shadows Sub Dispose()
        ' The disposed flag turns repeated calls into no-ops.
        If Not Me.disposed Then
            Dim f As Font
            For Each f In Me
                f.Dispose()
                f = Nothing
            Next
            Me.disposed = True

            Me.InnerList.Clear()

            ' This also disposes the header's Builder, so disposing the table ends that builder
            ' too.
            Me.Header.Builder.Dispose()
        End If
    End Sub

    'IDisposable
    Private Sub IDisposable_Dispose() Implements IDisposable.Dispose
        Me.Dispose()
    End Sub
End Class
