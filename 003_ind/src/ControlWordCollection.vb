Imports System.Collections
Imports System.Collections.ObjectModel
Imports System.Diagnostics

''' <summary>
''' Represents a RTF control word collection.
''' </summary>
<DebuggerStepThrough()>
<DebuggerNonUserCode()>
<DebuggerDisplay("Count = {Count}")>
Public NotInheritable Class ControlWordCollection
    Inherits ReadOnlyCollectionBase
    ''' <summary>
    ''' Gets the <see cref="ControlWord" /> at the specified index.
    ''' </summary>
    ''' <value>The index.</value>
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ControlWord
        Get
            ' An out-of-range index returns Nothing instead of throwing, so callers must check the
            ' result.
            If index < 0 OrElse index > (Me.InnerList.Count - 1) Then
                Return Nothing
            Else
                Return DirectCast(Me.InnerList(index), ControlWord)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Initializes a new instance of the ControlWordCollection class.
    ''' </summary>
    Friend Sub New(ByVal c As ICollection)
        ' Items are copied once, so later changes to c are not seen. Every item must be a
        ' ControlWord, because the indexer and the string Contains cast to it.
        Me.InnerList.AddRange(c)
    End Sub

    ''' <summary>
    ''' Determines whether the ControlWordCollection contains a specific <see cref="ControlWord" />.
    ''' </summary>
    ''' <param name="controlWord">The <see cref="ControlWord" /> to locate.</param>
    ''' <returns>
    ''' <c>true</c> if the ControlWord instance is found in the ControlWordCollection; otherwise <c>false</c>.
    ''' </returns>
    Public Function Contains(ByVal controlWord As ControlWord) As Boolean
        ' Goes through ControlWord.Equals, so a match means equal value, index and length, not the
        ' same instance.
        Return Me.InnerList.Contains(controlWord)
    End Function

    ''' <summary>
    ''' Determines whether the ControlWordCollection contains a specific <see cref="T:System.String" /> as Value.
    ''' </summary>
    ''' <param name="value">The <see cref="T:System.String" /> to locate.</param>
    ''' <returns>
    ''' <c>true</c> if a ControlWord instance with a matching Value is found in the ControlWordCollection; otherwise <c>false</c>.
    ''' </returns>
    Public Function Contains(ByVal value As String) As Boolean
        For Each cw As ControlWord In Me
            ' Case-sensitive comparison that stops at the first word with this value.
            If cw.Value.Equals(value) Then
                Return True
            End If
        Next
        Return False
    End Function

End Class
