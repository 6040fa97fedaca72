''' <summary>
''' DataSet tipado de la base de datos de librerias. Las tablas las rellenan los adaptadores de
''' LibraryDataSetTableAdapters; los nombres de columna son los de la base de datos.
''' </summary>
Public Class LibraryDataSet
    Inherits DataSet

    ''' <summary>
    ''' Librerias: id, Name (unico), FileCount y LastAccessDate (pueden ser NULL), CreationDate.
    ''' </summary>
    Public Class T_LibraryDataTable
        Inherits DataTable

        ''' <summary>
        ''' Column names match the SELECT list of T_LibraryTableAdapter, so a fill maps the query's
        ''' columns onto these by name. No column sets AllowDBNull to False, so the NULL FileCount
        ''' and LastAccessDate values of the database load without error.
        ''' </summary>
        Public Sub New()
            MyBase.New("T_Library")
            Columns.Add("id", GetType(Integer))
            Columns.Add("Name", GetType(String))
            Columns.Add("FileCount", GetType(Integer))
            Columns.Add("LastAccessDate", GetType(Date))
            Columns.Add("CreationDate", GetType(Date))
        End Sub

        ''' <summary>
        ''' The cast holds because NewRowFromBuilder makes every row of this table a T_LibraryRow;
        ''' an index outside 0 to Rows.Count - 1 throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As T_LibraryRow
            Get
                Return CType(Rows(index), T_LibraryRow)
            End Get
        End Property

        ''' <summary>
        ''' DataTable calls this for each row it creates, including rows loaded by a fill, so Rows
        ''' only ever holds T_LibraryRow objects.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New T_LibraryRow(builder)
        End Function
    End Class

    Public Class T_LibraryRow
        Inherits DataRow

        ''' <summary>
        ''' Friend, so rows are made only through the table's DataRowBuilder and never stand alone.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' CType of a DBNull value throws InvalidCastException; id and Name are always filled for
        ''' rows read from the database (primary key and NOT NULL).
        ''' </summary>
        Public Property id As Integer
            Get
                Return CType(Me("id"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("id") = value
            End Set
        End Property

        Public Property Name As String
            Get
                Return CType(Me("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        ''' <summary>
        ''' Lanza una excepcion si es NULL: compruebe antes IsFileCountNull.
        ''' </summary>
        Public Property FileCount As Integer
            Get
                ' For example, the reserved recent-files row is inserted with Name only, so
                ' FileCount and LastAccessDate are NULL until the first update.
                Return CType(Me("FileCount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FileCount") = value
            End Set
        End Property

        ''' <summary>
        ''' Lanza una excepcion si es NULL: compruebe antes IsLastAccessDateNull.
        ''' </summary>
        Public Property LastAccessDate As Date
            Get
                Return CType(Me("LastAccessDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("LastAccessDate") = value
            End Set
        End Property

        ''' <summary>
        ''' True when the cell holds DBNull, the state in which the typed getter would throw.
        ''' </summary>
        Public Function IsFileCountNull() As Boolean
            Return IsNull("FileCount")
        End Function

        Public Function IsLastAccessDateNull() As Boolean
            Return IsNull("LastAccessDate")
        End Function
    End Class

    ''' <summary>
    ''' Ficheros: id (lo genera la base de datos al insertar; la columna se puede escribir),
    ''' Name, FileNamePathQualified, fileNotfound, size (bytes), lastAccess, Computer.
    ''' </summary>
    Public Class T_FilesDataTable
        Inherits DataTable

        ''' <summary>
        ''' The same names as SelectFiles in T_FilesTableAdapter. id is writable but not
        ''' AutoIncrement, so a new row keeps DBNull in id until it is set.
        ''' </summary>
        Public Sub New()
            MyBase.New("T_Files")
            Columns.Add("id", GetType(Integer))
            Columns.Add("Name", GetType(String))
            Columns.Add("FileNamePathQualified", GetType(String))
            Columns.Add("fileNotfound", GetType(Boolean))
            Columns.Add("size", GetType(Long))
            Columns.Add("lastAccess", GetType(Date))
            Columns.Add("Computer", GetType(String))
        End Sub

        ''' <summary>
        ''' Same rule as the library table: valid because NewRowFromBuilder creates every row as
        ''' T_FilesRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As T_FilesRow
            Get
                Return CType(Rows(index), T_FilesRow)
            End Get
        End Property

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast cannot fail; the row comes back
        ''' detached, with every column DBNull, and is not yet in Rows.
        ''' </summary>
        Public Function NewT_FilesRow() As T_FilesRow
            Return CType(NewRow(), T_FilesRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New T_FilesRow(builder)
        End Function
    End Class

    Public Class T_FilesRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' Reading this on a new row before the database id is copied in throws
        ''' InvalidCastException.
        ''' </summary>
        Public Property id As Integer
            Get
                Return CType(Me("id"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("id") = value
            End Set
        End Property

        Public Property Name As String
            Get
                Return CType(Me("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property FileNamePathQualified As String
            Get
                Return CType(Me("FileNamePathQualified"), String)
            End Get
            Set(ByVal value As String)
                Me("FileNamePathQualified") = value
            End Set
        End Property

        ''' <summary>
        ''' All T_Files columns are NOT NULL in the database, so only rows built in memory can hold
        ''' DBNull here.
        ''' </summary>
        Public Property fileNotfound As Boolean
            Get
                Return CType(Me("fileNotfound"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("fileNotfound") = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as BIGINT, so file sizes above 2 GB fit.
        ''' </summary>
        Public Property size As Long
            Get
                Return CType(Me("size"), Long)
            End Get
            Set(ByVal value As Long)
                Me("size") = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike T_LibraryRow, no IsNull check exists here; an unset cell throws on read.
        ''' </summary>
        Public Property lastAccess As Date
            Get
                Return CType(Me("lastAccess"), Date)
            End Get
            Set(ByVal value As Date)
                Me("lastAccess") = value
            End Set
        End Property

        Public Property Computer As String
            Get
                Return CType(Me("Computer"), String)
            End Get
            Set(ByVal value As String)
                Me("Computer") = value
            End Set
        End Property
    End Class

End Class
