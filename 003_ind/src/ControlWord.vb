Imports System.Diagnostics

''' <summary>
''' Represents a RTF control word.
''' </summary>
<DebuggerNonUserCode()>
<DebuggerDisplay("Index = {Index}, Value = {Value}")>
<DebuggerStepThrough()>
Public NotInheritable Class ControlWord
    ''' <summary>
    ''' Gets the Length of this control word.
    ''' </summary>
    ''' <value>The Length.</value>
    Public ReadOnly Property Length() As Integer
        Get
            Return _length
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Private _length As Integer
    ''' <summary>
    ''' Gets the index of this control word in the RTF document.
    ''' </summary>
    ''' <value>The index of this control word.</value>
    Public ReadOnly Property Index() As Integer
        Get
            Return _index
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Private _index As Integer
    ''' <summary>
    ''' Gets the value of this control word.
    ''' </summary>
    ''' <value>The value of this control word.</value>
    Public ReadOnly Property Value() As String
        Get
            ' Value never returns Nothing, so Equals, GetHashCode and the collection's string
            ' lookup can call methods on it.
            If _value Is Nothing Then
                _value = String.Empty
            End If
            Return _value
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Private _value As String
    ''' <summary>
    ''' Initializes a new instance of the <see cref="ControlWord" /> class.
    ''' </summary>
    ''' <param name="value">The value of this control word.</param>
    ''' <param name="length">The length of this control word.</param>
    ''' <param name="index">The index of this control word in the RTF document.</param>
    Friend Sub New(ByVal value As String, ByVal length As Integer, ByVal index As Integer)
        ' Value is stored unchanged, and Nothing is allowed here; the Value property reports it as
        ' an empty string.
        Me._value = value
        Me._length = length
        Me._index = index
    End Sub

    ''' <summary>
    ''' Determines whether the specified <see cref="Object" />, is equal to this instance.
    ''' </summary>
    ''' <param name="obj">The <see cref="Object" /> to compare with this instance.</param>
    ''' <returns><c>true</c> if the specified <see cref="Object" /> is equal to this instance; otherwise, <c>false</c>.</returns>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' The TypeOf test is also False for Nothing, so Equals(Nothing) returns False.
        If TypeOf obj IsNot ControlWord Then
            Return False
        End If
        Return Me.Equals(DirectCast(obj, ControlWord))
    End Function

    ''' <summary>
    ''' Determines whether the specified <see cref="ControlWord" /> is equal to this instance.
    ''' </summary>
    ''' <param name="controlWord">The <see cref="ControlWord" /> to compare with this instance.</param>
    ''' <returns><c>true</c> if the specified <see cref="ControlWord" /> is equal to this instance; otherwise, <c>false</c>.</returns>
    Public Overloads Function [Equals](ByVal controlWord As ControlWord) As Boolean
        ' The argument must not be Nothing. Two words are equal only when the value
        ' (case-sensitive), the index and the length all match. The same word at another position
        ' is a different word.
        If controlWord.Value.Equals(Me.Value) Then
            If controlWord.Index.Equals(Me.Index) Then
                If controlWord.Length.Equals(Me.Length) Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns a hash code for this instance.
    ''' </summary>
    ''' <returns>
    ''' A hash code for this instance, suitable for use in hashing algorithms and data structures like a hash table.
    ''' </returns>
    Public Overrides Function GetHashCode() As Integer
        ' Combines the same three fields that Equals compares, so equal words get equal hashes.
        ' Index 5 with length 5 gives 5 Xor 5 = 0, leaving only the value's hash.
        Return Me.Value.GetHashCode() Xor Me.Index.GetHashCode() Xor Me.Length.GetHashCode()
    End Function

    ''' <summary>
    ''' Returns a <see cref="T:System.String" /> that represents the current <see cref="T:System.Object" />.
    ''' </summary>
    ''' <returns>
    ''' A <see cref="T:System.String" /> that represents the current <see cref="T:System.Object" />.
    ''' </returns>
    Public Overrides Function ToString() As String
        Return Value
    End Function
End Class
