' A serializable dictionary of FileObject values keyed by each file's path without the crypt
' extension, so the plain and encrypted paths of one file map to one entry. Key arguments to the
' indexer, Contains and Remove are first cleaned by getkeyFilePathClean, while adding and setting
' take the key from value.FullPathWithoutCryptExtension. Add and Remove raise fileAddedEvent and
' fileRemovedEvent; the indexer setter raises no event.
Namespace crypt
    <Serializable()> _
    Public Class FileObjCollection
        Inherits System.Collections.DictionaryBase

        Public Event fileRemovedEvent(ByVal value As FileObject)
        Public Event fileAddedEvent(ByVal value As FileObject)
        Public Event fileChangedEvent(ByVal value As FileObject)

        Public Sub New()

        End Sub

        ''' <summary>
        ''' The getter returns Nothing for an absent key, because the underlying Hashtable returns
        ''' null rather than throwing.
        ''' </summary>
        Default Public Property Item(ByVal keyFilePath As String) As FileObject
            Get
                'me.key es el pathandfile sin cifrar (elimina el "encrypted" de la extensión)
                Return CType(Dictionary(getkeyFilePathClean(keyFilePath)), FileObject)
            End Get
            Set(ByVal Value As FileObject)
                ' The keyFilePath argument is ignored; the entry is stored or replaced under the
                ' value's own clean path.
                Dictionary(Value.FullPathWithoutCryptExtension) = Value
            End Set
        End Property

        Public ReadOnly Property Keys() As System.Collections.ICollection
            Get
                Return Dictionary.Keys
            End Get
        End Property

        Public ReadOnly Property Values() As System.Collections.ICollection
            Get
                Return Dictionary.Values
            End Get
        End Property

        Public Sub AddIfNotExist(ByVal value As FileObject)
            Add(value)
        End Sub
        Public Sub Add(ByVal value As FileObject)
            ' A duplicate add is ignored silently and raises no event, which is why AddIfNotExist
            ' can simply call Add.
            If Contains(value.FullPathWithoutCryptExtension) Then
                Exit Sub
            End If
            Dictionary.Add(value.FullPathWithoutCryptExtension, value)
            RaiseEvent fileAddedEvent(value)
        End Sub

        ''' <summary>
        ''' No existence check here, so a duplicate key makes Dictionary.Add throw
        ''' ArgumentException.
        ''' </summary>
        Public Sub AddDirect(ByVal value As FileObject)
            Dictionary.Add(value.FullPathWithoutCryptExtension, value)
            RaiseEvent fileAddedEvent(value)
        End Sub

        Public Function Contains(ByVal keyFilePath As String) As Boolean
            Return Dictionary.Contains(getkeyFilePathClean(keyFilePath))
        End Function

        Public Sub Remove(ByVal keyFilePath As String)
            Dim fileObj As FileObject
            Dim keyFilePathClean As String
            keyFilePathClean = getkeyFilePathClean(keyFilePath)
            ' Looking up first lets a missing path return without touching the dictionary or
            ' raising fileRemovedEvent.
            fileObj = Me.Item(keyFilePathClean)
            If fileObj Is Nothing Then
                Exit Sub
            End If
            Dictionary.Remove(keyFilePathClean)
            RaiseEvent fileRemovedEvent(fileObj)
        End Sub

        Public Function getkeyFilePathClean(ByVal keyFilePath As String) As String
            ' For a path "a.txt." followed by the crypt extension, this returns "a.txt"; any other
            ' path is returned unchanged, and a Nothing path throws.
            If keyFilePath.EndsWith("." & cte.AppConst.fileCryptExtension) Then
                Return keyFilePath.Replace("." & cte.AppConst.fileCryptExtension, "")
            End If
            Return keyFilePath
        End Function

    End Class
End Namespace
