Namespace crypt
''' <summary>
''' Holds one library's id, name and item count; lastAccessDate keeps the default Date value until a
''' caller sets it.
''' </summary>
Public Class LibraryObj
    Public libraryID As Integer
    Public LibraryName As String
    Public lastAccessDate As Date = New Date
    Public itemsCount As Integer
    Public Sub New(LibraryName As String, libraryID As Integer)
        Me.libraryID = libraryID
        Me.LibraryName = LibraryName
    End Sub
End Class
End Namespace
