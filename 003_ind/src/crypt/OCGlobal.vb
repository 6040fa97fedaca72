' Holds process-wide shared state: one file collection, one library data row and an explorer
' control.
Imports ind.crypt
Namespace crypt
Public Class OCGlobal

    Public Shared WithEvents FileObjCollection As New FileObjCollection

    Public Shared libraryRecentFilesRow As LibraryDataSet.T_LibraryRow

    Public Shared WithEvents ocExplorer As UCExplorer


End Class
End Namespace
