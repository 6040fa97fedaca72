Imports System.Data.SqlServerCe

Namespace LibraryDataSetTableAdapters

    ''' <summary>
    ''' Base de los adaptadores de LibraryDataSet: la conexion a la base de datos de librerias.
    ''' El fichero se crea con sus tablas y la fila reservada de ficheros recientes si no existe.
    ''' Cada consulta abre y cierra la conexion; los valores van siempre como parametros (@p0, @p1...).
    ''' </summary>
    Public MustInherit Class TableAdapterBase
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Fichero de la base de datos, en la carpeta de la aplicacion (las pruebas lo apuntan a otra).
        ''' </summary>
        Public Shared Property DataBaseFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Library.sdf")

        ''' <summary>
        ''' Name de la fila de T_Library que guarda los ficheros recientes (frmMain le pone su nombre visible).
        ''' </summary>
        Public Const RecentFilesLibraryName As String = "#RecentFiles#"

        Private _connection As SqlCeConnection

        Public ReadOnly Property Connection As SqlCeConnection
            Get
                If _connection Is Nothing Then
                    If Not IO.File.Exists(DataBaseFile) Then CreateDataBase()
                    _connection = New SqlCeConnection("Data Source=" & DataBaseFile)
                End If
                Return _connection
            End Get
        End Property

        Private Shared Sub CreateDataBase()
            Using conn As New SqlCeConnection("Data Source=" & DataBaseFile)
                conn.Open()
                For Each sql As String In {
                    "CREATE TABLE T_Library (id INTEGER PRIMARY KEY AUTOINCREMENT, Name NVARCHAR(255) NOT NULL COLLATE NOCASE UNIQUE, FileCount INT NULL, LastAccessDate DATETIME NULL, CreationDate DATETIME NULL)",
                    "CREATE TABLE T_Files (id INTEGER PRIMARY KEY AUTOINCREMENT, Name NVARCHAR(255) NOT NULL, FileNamePathQualified NVARCHAR(1024) NOT NULL, fileNotfound BIT NOT NULL, size BIGINT NOT NULL, lastAccess DATETIME NOT NULL, Computer NVARCHAR(255) NOT NULL)",
                    "CREATE TABLE T_Library_Files (libraryId INT NOT NULL REFERENCES T_Library(id), fileId INT NOT NULL REFERENCES T_Files(id), PRIMARY KEY (libraryId, fileId))"}
                    Call New SqlCeCommand(sql, conn).ExecuteNonQuery()
                Next
                Dim cmd As New SqlCeCommand("INSERT INTO T_Library (Name) VALUES (@p0)", conn)
                cmd.Parameters.AddWithValue("@p0", RecentFilesLibraryName)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Protected Function NewCommand(ByVal sql As String, ByVal values() As Object) As SqlCeCommand
            Dim cmd As New SqlCeCommand(sql, Connection)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Ejecuta la orden y devuelve las filas afectadas.
        ''' </summary>
        Protected Function ExecuteNonQuery(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Dim cmd As SqlCeCommand = NewCommand(sql, values)
            Connection.Open()
            Try
                Return cmd.ExecuteNonQuery()
            Finally
                Connection.Close()
            End Try
        End Function

        ''' <summary>
        ''' Rellena la tabla tipada con el resultado de la consulta.
        ''' </summary>
        Protected Function Fill(Of T As DataTable)(ByVal table As T, ByVal sql As String, ByVal ParamArray values() As Object) As T
            Call New SqlCeDataAdapter(NewCommand(sql, values)).Fill(table)
            Return table
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso _connection IsNot Nothing Then _connection.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class T_LibraryTableAdapter
        Inherits TableAdapterBase

        Private Const SelectLibrary As String = "SELECT id, Name, FileCount, LastAccessDate, CreationDate FROM T_Library"

        ''' <summary>
        ''' La fila reservada de ficheros recientes.
        ''' </summary>
        Public Function GetDtLibraryRecentFiles() As LibraryDataSet.T_LibraryDataTable
            Return GetDataByName(RecentFilesLibraryName)
        End Function

        Public Function GetDataByName(ByVal Name As String) As LibraryDataSet.T_LibraryDataTable
            Return Fill(New LibraryDataSet.T_LibraryDataTable, SelectLibrary & " WHERE Name = @p0", Name)
        End Function

        Public Function GetTableOrderByLastAccess() As LibraryDataSet.T_LibraryDataTable
            Return Fill(New LibraryDataSet.T_LibraryDataTable, SelectLibrary & " ORDER BY LastAccessDate ASC")
        End Function

        ''' <summary>
        ''' Un Name repetido lanza SqlCeException con NativeError 25016.
        ''' </summary>
        Public Function Insert(ByVal Name As String, ByVal FileCount As Integer, ByVal LastAccessDate As Date, ByVal CreationDate As Date) As Integer
            Return ExecuteNonQuery("INSERT INTO T_Library (Name, FileCount, LastAccessDate, CreationDate) VALUES (@p0, @p1, @p2, @p3)", Name, FileCount, LastAccessDate, CreationDate)
        End Function

        Public Function UpdateLibraryById(ByVal Name As String, ByVal FileCount As Integer, ByVal LastAccessDate As Date, ByVal id As Integer) As Integer
            Return ExecuteNonQuery("UPDATE T_Library SET Name = @p0, FileCount = @p1, LastAccessDate = @p2 WHERE id = @p3", Name, FileCount, LastAccessDate, id)
        End Function

        ''' <summary>
        ''' Borra la libreria y sus vinculos con ficheros (los ficheros sin vinculo los quita DeleteNotUsedFiles).
        ''' </summary>
        Public Function DeleteLibraryByID(ByVal id As Integer) As Integer
            ExecuteNonQuery("DELETE FROM T_Library_Files WHERE libraryId = @p0", id)
            Return ExecuteNonQuery("DELETE FROM T_Library WHERE id = @p0", id)
        End Function
    End Class

    Public Class T_FilesTableAdapter
        Inherits TableAdapterBase

        Private Const SelectFiles As String = "SELECT id, Name, FileNamePathQualified, fileNotfound, size, lastAccess, Computer FROM T_Files"
        Private _adapter As SqlCeDataAdapter

        ''' <summary>
        ''' El adaptador de Update: inserta las filas nuevas sin id (lo genera la base de datos;
        ''' quien quiera leerlo usa RowUpdated y SELECT @@IDENTITY).
        ''' </summary>
        Public ReadOnly Property Adapter As SqlCeDataAdapter
            Get
                If _adapter Is Nothing Then
                    Dim columns() As String = {"Name", "FileNamePathQualified", "fileNotfound", "size", "lastAccess", "Computer"}
                    Dim cmd As New SqlCeCommand("INSERT INTO T_Files (" & String.Join(", ", columns) & ") VALUES (@" & String.Join(", @", columns) & ")", Connection)
                    For Each col As String In columns
                        cmd.Parameters.Add(New SqlCeParameter With {.ParameterName = "@" & col, .SourceColumn = col})
                    Next
                    _adapter = New SqlCeDataAdapter With {.InsertCommand = cmd}
                End If
                Return _adapter
            End Get
        End Property

        Public Function GetDTByFilePath(ByVal FileNamePathQualified As String) As LibraryDataSet.T_FilesDataTable
            Return Fill(New LibraryDataSet.T_FilesDataTable, SelectFiles & " WHERE FileNamePathQualified = @p0", FileNamePathQualified)
        End Function

        Public Function GetDTByLibraryID(ByVal libraryId As Integer) As LibraryDataSet.T_FilesDataTable
            Return Fill(New LibraryDataSet.T_FilesDataTable, SelectFiles & " WHERE id IN (SELECT fileId FROM T_Library_Files WHERE libraryId = @p0)", libraryId)
        End Function

        Public Function Update(ByVal dataRow As DataRow) As Integer
            Return Adapter.Update(New DataRow() {dataRow})
        End Function

        Public Function UpdateT_Files_ByFileID(ByVal Name As String, ByVal FileNamePathQualified As String, ByVal size As Long, ByVal lastAccess As Date, ByVal Computer As String, ByVal fileNotfound As Boolean, ByVal id As Integer) As Integer
            Return ExecuteNonQuery("UPDATE T_Files SET Name = @p0, FileNamePathQualified = @p1, size = @p2, lastAccess = @p3, Computer = @p4, fileNotfound = @p5 WHERE id = @p6", Name, FileNamePathQualified, size, lastAccess, Computer, fileNotfound, id)
        End Function

        ''' <summary>
        ''' Tras cifrar o descifrar: el fichero pasa de oldPath a newPath (el Name se mantiene).
        ''' </summary>
        Public Function UpdateFileByFullPath(ByVal newPath As String, ByVal size As Long, ByVal lastAccess As Date, ByVal Computer As String, ByVal fileNotfound As Boolean, ByVal oldPath As String) As Integer
            Return ExecuteNonQuery("UPDATE T_Files SET FileNamePathQualified = @p0, size = @p1, lastAccess = @p2, Computer = @p3, fileNotfound = @p4 WHERE FileNamePathQualified = @p5", newPath, size, lastAccess, Computer, fileNotfound, oldPath)
        End Function

        ''' <summary>
        ''' Borra los ficheros que ninguna libreria referencia.
        ''' </summary>
        Public Function DeleteNotUsedFiles() As Integer
            Return ExecuteNonQuery("DELETE FROM T_Files WHERE id NOT IN (SELECT fileId FROM T_Library_Files)")
        End Function
    End Class

    Public Class T_Library_FilesTableAdapter
        Inherits TableAdapterBase

        ''' <summary>
        ''' Un vinculo repetido lanza SqlCeException (la pareja es clave primaria).
        ''' </summary>
        Public Function Insert(ByVal libraryId As Integer, ByVal fileId As Integer) As Integer
            Return ExecuteNonQuery("INSERT INTO T_Library_Files (libraryId, fileId) VALUES (@p0, @p1)", libraryId, fileId)
        End Function

        Public Function DeleteByLibraryIdAndFileId(ByVal libraryId As Integer, ByVal fileId As Integer) As Integer
            Return ExecuteNonQuery("DELETE FROM T_Library_Files WHERE libraryId = @p0 AND fileId = @p1", libraryId, fileId)
        End Function
    End Class

End Namespace
