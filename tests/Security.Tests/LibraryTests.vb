Imports System.Data.SqlServerCe
Imports ind.crypt
Imports ind.LibraryDataSetTableAdapters

''' <summary>
''' Library database jobs, each on a new database file in a temporary folder of its own.
''' </summary>
Public Class LibraryTests
    Implements IDisposable

    Private ReadOnly tempDir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName

    Private ReadOnly appDataBase As String = TableAdapterBase.DataBaseFile

    Public Sub New()
        TableAdapterBase.DataBaseFile = Path.Combine(tempDir, "Library.sdf")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TableAdapterBase.DataBaseFile = appDataBase
        Directory.Delete(tempDir, True)
    End Sub

    Private Function NewLibrary(name As String) As LibraryDataSet.T_LibraryRow
        Dim ta As New T_LibraryTableAdapter
        ta.Insert(name, 0, Date.Now, Date.Now)
        Return ta.GetDataByName(name)(0)
    End Function

    ''' <summary>Adds a new file to the library in an explorer and saves it, as the Save menu does.</summary>
    Private Function SaveNewFile(library As LibraryDataSet.T_LibraryRow) As FileObject
        Dim filePath As String = Path.Combine(tempDir, Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllText(filePath, "data")
        Dim saved As New FileObject(New FileInfo(filePath))
        Dim ucLib As New UCCryptExplorer With {.LibraryLoaded = New LibraryObj(library.Name, library.id)}
        ucLib.LibraryFilesAddedList.AddIfNotExist(saved)
        ucLib.LibrarySave("")
        Return saved
    End Function

    <Fact>
    Public Sub MissingDatabaseIsCreatedWithRecentFilesRow()
        Assert.Equal(1, New T_LibraryTableAdapter().GetDtLibraryRecentFiles().Rows.Count)
        Assert.True(File.Exists(TableAdapterBase.DataBaseFile))
    End Sub

    <Fact>
    Public Sub CreateLibrary()
        NewLibrary("Docs")
        Dim libraries = New T_LibraryTableAdapter().GetTableOrderByLastAccess().Rows.Cast(Of LibraryDataSet.T_LibraryRow)()
        Assert.Contains(libraries, Function(r) r.Name = "Docs")
    End Sub

    <Fact>
    Public Sub DuplicateLibraryNameFailsWith25016()
        NewLibrary("Docs")
        Dim ex = Assert.Throws(Of SqlCeException)(Sub() NewLibrary("Docs"))
        Assert.Equal(25016, ex.NativeError)
    End Sub

    <Fact>
    Public Sub SavedFilesLoadBack()
        Dim library = NewLibrary("Docs")
        Dim saved = SaveNewFile(library)
        Dim files = New T_FilesTableAdapter().GetDTByLibraryID(library.id)
        Assert.Equal(1, files.Rows.Count)
        Assert.Equal(saved.id, files(0).id)
        Assert.Equal(saved.FullPath, files(0).FileNamePathQualified)
    End Sub

    <Fact>
    Public Sub SaveAsStoresOpenFilesAsNewLibrary()
        Dim library = NewLibrary("Docs")
        Dim saved = SaveNewFile(library)
        Dim ucLib As New UCCryptExplorer
        ucLib.LibraryLoad(library)
        ucLib.LibrarySave("Copy")
        Dim copy = New T_LibraryTableAdapter().GetDataByName("Copy")(0)
        Assert.Equal(saved.FullPath, New T_FilesTableAdapter().GetDTByLibraryID(copy.id)(0).FileNamePathQualified)
    End Sub

    <Fact>
    Public Sub DeleteLibraryRemovesLinks()
        Dim library = NewLibrary("Docs")
        SaveNewFile(library)
        Call New T_LibraryTableAdapter().DeleteLibraryByID(library.id)
        Assert.Equal(0, New T_LibraryTableAdapter().GetDataByName("Docs").Rows.Count)
        ' The file no library points at any more is the one left to clean.
        Assert.Equal(1, LibraryDataHelper.deleteUnusedFiles())
    End Sub
End Class
