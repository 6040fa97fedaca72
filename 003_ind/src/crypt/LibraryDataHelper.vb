' Saves FileObject records into the T_Files table and links them to a library through
' T_Library_Files, using typed SQL Server Compact table adapters. Each instance owns one T_Files
' adapter whose RowUpdated handler reads @@IDENTITY after every insert, so AddFileToLibrary can
' copy the generated id into the row and then into the FileObject. The shared members create their
' own adapters and need no instance. Dispose detaches the handler and disposes the adapter.
Namespace crypt
    Public Class LibraryDataHelper
        Implements IDisposable

        Private WithEvents daFiles As LibraryDataSetTableAdapters.T_FilesTableAdapter

        Public Sub New()
            daFiles = New LibraryDataSetTableAdapters.T_FilesTableAdapter
            ' Without this handler, the new row would keep the placeholder id set in
            ' AddFileToLibrary, and coFile would never receive the real key.
            AddHandler daFiles.Adapter.RowUpdated, AddressOf HandleRowUpdated
        End Sub

        ''' <summary>
        ''' Adds a file to library table
        ''' </summary>
        Friend Function AddFileToLibrary(ByVal libraryID As Integer, ByRef coFile As FileObject) As Integer
            Dim isInsert As Boolean
            ' An id of zero or below means the file is not stored yet: id 0 takes the insert
            ' branch, while id 17 updates row 17.
            isInsert = IIf(coFile.id <= 0, True, False)

            Dim cont As Integer = 0

            If isInsert = True Then
                'Needed for Insert
                Dim tFiles As LibraryDataSet.T_FilesDataTable
                ' A file already stored under the same FullPath is reused: its id is copied into
                ' coFile and only the library link is added, with 1 returned and none of the
                ' stored columns refreshed.
                tFiles = daFiles.GetDTByFilePath(coFile.FullPath)
                Dim tFilesRow As LibraryDataSet.T_FilesRow

                If tFiles.Rows.Count > 0 Then
                    tFilesRow = tFiles(0)
                    coFile.id = tFilesRow.id
                    AsociateFileToLibrary(libraryID, coFile.id)
                    Return 1 '"1 fila added"
                End If

                tFilesRow = tFiles.NewT_FilesRow
                ' A placeholder id of zero or below; HandleRowUpdated replaces it during Update.
                tFilesRow.id = coFile.id
                tFilesRow.Name = coFile.FileName
                tFilesRow.FileNamePathQualified = coFile.FullPath
                tFilesRow.fileNotfound = coFile.FileNotFound
                tFilesRow.size = coFile.length
                tFilesRow.lastAccess = coFile.dateLastAccess
                tFilesRow.Computer = coFile.ComputerLastAccess
                tFiles.Rows.Add(tFilesRow)
                ' Update fires RowUpdated, so when it returns, tFilesRow.id already holds the
                ' identity value read back from the database.
                cont = daFiles.Update(tFilesRow)

                coFile.id = tFilesRow.id

                AsociateFileToLibrary(libraryID, coFile.id)
                Return cont
            Else
                ' Returns the number of rows matched by id, so 0 if that id no longer exists, yet
                ' the link is still attempted.
                cont = daFiles.UpdateT_Files_ByFileID(coFile.FileName, coFile.FullPath, coFile.length, coFile.dateLastAccess, coFile.ComputerLastAccess, coFile.FileNotFound, coFile.id)
                Try
                    ' An exception from the link insert is logged and swallowed, so the update
                    ' count is still returned.
                    AsociateFileToLibrary(libraryID, coFile.id)
                Catch ex As System.Exception
                    log.Logging.logErr("Trying to add a file to library that exists in library. This ocurrs when it is added form diferent place. For: " & coFile.FullPath)
                End Try
                Return cont
            End If
        End Function

        Private Sub HandleRowUpdated(ByVal sender As Object, ByVal e As System.Data.SqlServerCe.SqlCeRowUpdatedEventArgs)
            ' Only successful inserts need the generated key; updates and deletes pass through
            ' unchanged.
            If e.Status = UpdateStatus.Continue _
                AndAlso e.StatementType = StatementType.Insert Then
                ' Get the Identity column value   
                Dim cmd As New SqlServerCe.SqlCeCommand("SELECT @@IDENTITY", e.Command.Connection)

                ' @@IDENTITY runs on the command's own connection, giving the last identity value
                ' created there; the Object result is converted to Integer.
                Dim newId As Integer = cmd.ExecuteScalar()
                cmd.Dispose()

                Dim tFilesRow As LibraryDataSet.T_FilesRow
                tFilesRow = e.Row
                tFilesRow.id = newId
                ' AcceptChanges marks the row unchanged, so writing the id is not left as a
                ' pending modification.
                e.Row.AcceptChanges()
            End If
        End Sub

        ''' <summary>
        ''' Creates a separate adapter on each call and inserts the link row without checking for an
        ''' existing pair.
        ''' </summary>
        Public Shared Sub AsociateFileToLibrary(ByVal libraryID As Integer, ByVal FileId As Integer)
            Dim tLibraryFiles As New LibraryDataSetTableAdapters.T_Library_FilesTableAdapter
            tLibraryFiles.Insert(libraryID, FileId)
        End Sub

        ''' <summary>
        ''' This method delete files in table t_files that has no 
        ''' asociation in t_library_files table by fileId. 
        ''' </summary>
        ''' <returns>Numers of rows deleted</returns>
        Public Shared Function deleteUnusedFiles() As Integer
            Dim tFilesTableAdapter As New LibraryDataSetTableAdapters.T_FilesTableAdapter
            Return tFilesTableAdapter.DeleteNotUsedFiles()
        End Function

#Region "IDisposable Support"
        Private disposedValue As Boolean ' Para detectar llamadas redundantes

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            ' Only the first Dispose(True) releases resources; later calls find disposedValue set
            ' and do nothing.
            If Not Me.disposedValue AndAlso disposing Then
                RemoveHandler daFiles.Adapter.RowUpdated, AddressOf HandleRowUpdated
                daFiles.Dispose()
            End If
            Me.disposedValue = True
        End Sub

        ' Visual Basic agregó este código para implementar correctamente el patrón descartable.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' No cambie este código. Escriba el código de limpieza en Dispose(disposing As Boolean).
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class
End Namespace
