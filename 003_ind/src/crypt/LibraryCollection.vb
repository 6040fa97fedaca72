' Holds UCCryptExplorer panels keyed by string in a DictionaryBase, giving typed access without
' casts at each call site. The one-argument Add keys a panel by its loaded library's libraryID, so
' LibraryLoaded must be set first.
Namespace crypt
    <Serializable()> _
    Public Class LibraryCollection
        Inherits System.Collections.DictionaryBase

        Default Public Property Item(ByVal key As String) As UCCryptExplorer
            Get
                ' A missing key yields Nothing, since the underlying Hashtable returns Nothing
                ' rather than throwing.
                Return CType(Me.Dictionary.Item(key), UCCryptExplorer)
            End Get
            Set(ByVal value As UCCryptExplorer)
                Me.Dictionary.Item(key) = value
            End Set
        End Property

        Public ReadOnly Property Keys() As System.Collections.ICollection
            Get
                Return Me.Dictionary.Keys
            End Get
        End Property

        Public ReadOnly Property Values() As System.Collections.ICollection
            Get
                Return Me.Dictionary.Values
            End Get
        End Property

        Public Sub Add(ByVal key As String, ByVal value As UCCryptExplorer)
            ' Throws on a duplicate key, whereas the Item setter replaces the existing entry.
            Me.Dictionary.Add(key, value)
        End Sub

        Public Sub Add(ByVal value As UCCryptExplorer)
            Me.Dictionary.Add(value.LibraryLoaded.libraryID, value)
        End Sub

        Public Function Contains(ByVal key As String) As Boolean
            Return Me.Dictionary.Contains(key)
        End Function

        Public Sub Remove(ByVal key As String)
            Me.Dictionary.Remove(key)
        End Sub
    End Class
End Namespace
