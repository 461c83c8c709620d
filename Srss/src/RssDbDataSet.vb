Option Strict Off
Option Explicit On

''' <summary>
''' Typed data set of the tables that the table adapters in RssDbDataSetTableAdapters fill; column
''' types follow the adapters' parameters.
''' </summary>
Partial Public Class RssDbDataSet
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Adds one instance of each of the eight typed tables to the set, in this order; each table
    ''' gets its name and columns from its own constructor, so a new RssDbDataSet holds eight empty
    ''' tables ready to fill. DataSet.Tables throws DuplicateNameException if two added tables share
    ''' a name, so each table name below must be unique.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "RssDbDataSet"
        Me.Tables.Add(New SYSTEM_DATADataTable())
        Me.Tables.Add(New APPLICATION_LISTDataTable())
        Me.Tables.Add(New RSS_SERVICEDataTable())
        Me.Tables.Add(New RSS_SERVICE_KEYWORDDataTable())
        Me.Tables.Add(New RSS_SERVICE_KEYWORD_ITEMDataTable())
        Me.Tables.Add(New RSS_ITEM_STOREDataTable())
        Me.Tables.Add(New RSS_ITEM_STOCKDataTable())
        Me.Tables.Add(New WORK_RSS_ITEM_DISPLAYEDDataTable())
    End Sub

    ''' <summary>
    ''' A table whose rows are TRow, built from (column name, column type) pairs.
    ''' </summary>
    Public MustInherit Class RssDbDataTable(Of TRow As Global.System.Data.DataRow)
        Inherits Global.System.Data.TypedTableBase(Of TRow)

        ''' <summary>
        ''' Factory set once by the constructor and called by NewRowFromBuilder, so every row the
        ''' table creates is built as TRow rather than as a plain DataRow.
        ''' </summary>
        Private ReadOnly _newRow As Func(Of Global.System.Data.DataRowBuilder, TRow)

        ''' <summary>
        ''' The columns array is read as (name, type) pairs: even indexes hold the column name and
        ''' odd indexes its Type. For example ("NAME", GetType(String), "VALUE", GetType(String))
        ''' adds NAME at i = 0 and VALUE at i = 2. An odd count makes columns(i + 1) run past the
        ''' end and throws IndexOutOfRangeException; a non-Type value in an odd slot throws
        ''' InvalidCastException; an empty array adds no columns.
        ''' </summary>
        Protected Sub New(tableName As String, newRow As Func(Of Global.System.Data.DataRowBuilder, TRow), ParamArray columns() As Object)
            MyBase.New()
            Me.TableName = tableName
            _newRow = newRow
            ' Step 2 moves from one pair to the next; the order of the pairs sets the column
            ' ordinals.
            For i = 0 To columns.Length - 1 Step 2
                Me.Columns.Add(CStr(columns(i)), CType(columns(i + 1), Type))
            Next
        End Sub

        ''' <summary>
        ''' DataTable calls this whenever it creates a row, both for NewRow and while loading data,
        ''' so returning the factory's result keeps each row a TRow. TypedTableBase enumeration
        ''' casts rows to TRow and depends on that.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return _newRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row class this table holds; it must agree with the type _newRow
        ''' builds.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(TRow)
        End Function
    End Class

    ''' <summary>
    ''' Columns that the feed, keyword, keyword item and item rows share.
    ''' </summary>
    Public MustInherit Class RssDbRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' Read-only accessors for the five columns that the RSS_SERVICE, RSS_SERVICE_KEYWORD,
        ''' RSS_SERVICE_KEYWORD_ITEM and RSS_ITEM_STORE tables all define. A row of this class may
        ''' only belong to a table that has columns with exactly these names, because Field throws
        ''' ArgumentException for an unknown column.
        ''' </summary>
        Protected Sub New(builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property RSS_ID As Guid
            Get
                ' Field(Of Guid) throws InvalidCastException when the cell holds DBNull, because
                ' Guid is a value type; the row must have an RSS_ID before this is read.
                Return Me.Field(Of Guid)("RSS_ID")
            End Get
        End Property
        Public ReadOnly Property INSERT_DATE As Date
            Get
                ' As with RSS_ID, a DBNull INSERT_DATE throws here instead of returning a default
                ' Date.
                Return Me.Field(Of Date)("INSERT_DATE")
            End Get
        End Property
        Public ReadOnly Property INSERT_UID As String
            Get
                ' For a reference type such as String, Field returns Nothing for a DBNull cell, so
                ' callers may receive Nothing here.
                Return Me.Field(Of String)("INSERT_UID")
            End Get
        End Property
        Public ReadOnly Property UPDATE_DATE As Date
            Get
                Return Me.Field(Of Date)("UPDATE_DATE")
            End Get
        End Property
        Public ReadOnly Property UPDATE_UID As String
            Get
                Return Me.Field(Of String)("UPDATE_UID")
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Name/value pairs held as two string columns.
    ''' </summary>
    Public Class SYSTEM_DATADataTable
        Inherits RssDbDataTable(Of SYSTEM_DATARow)
        Public Sub New()
            ' VALUE is typed String, so a numeric setting read from this table arrives as text and
            ' has to be converted by whoever reads it.
            MyBase.New("SYSTEM_DATA", Function(b) New SYSTEM_DATARow(b), "NAME", GetType(String), "VALUE", GetType(String))
        End Sub
    End Class

    ''' <summary>
    ''' Derives from DataRow, not RssDbRow, because SYSTEM_DATA has neither RSS_ID nor the audit
    ''' columns that RssDbRow reads.
    ''' </summary>
    Public Class SYSTEM_DATARow
        Inherits Global.System.Data.DataRow
        Friend Sub New(builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property NAME As String
            Get
                Return Me.Field(Of String)("NAME")
            End Get
        End Property
        Public ReadOnly Property VALUE As String
            Get
                Return Me.Field(Of String)("VALUE")
            End Get
        End Property
    End Class

    Public Class APPLICATION_LISTDataTable
        Inherits RssDbDataTable(Of APPLICATION_LISTRow)
        Public Sub New()
            ' Only the path and the insert audit columns; there are no update columns, so the row
            ' derives from DataRow.
            MyBase.New("APPLICATION_LIST", Function(b) New APPLICATION_LISTRow(b), "APPLICATION_PATH", GetType(String), "INSERT_DATE", GetType(Date), "INSERT_UID", GetType(String))
        End Sub
    End Class

    ''' <summary>
    ''' Reads APPLICATION_PATH and the two insert columns; INSERT_DATE throws on DBNull while the
    ''' strings return Nothing.
    ''' </summary>
    Public Class APPLICATION_LISTRow
        Inherits Global.System.Data.DataRow
        Friend Sub New(builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property APPLICATION_PATH As String
            Get
                Return Me.Field(Of String)("APPLICATION_PATH")
            End Get
        End Property
        Public ReadOnly Property INSERT_DATE As Date
            Get
                Return Me.Field(Of Date)("INSERT_DATE")
            End Get
        End Property
        Public ReadOnly Property INSERT_UID As String
            Get
                Return Me.Field(Of String)("INSERT_UID")
            End Get
        End Property
    End Class

    Public Class RSS_ITEM_STOCKDataTable
        Inherits RssDbDataTable(Of RSS_ITEM_STOCKRow)
        Public Sub New()
            ' Holds only the two keys that IRssItemStock describes; no audit columns.
            MyBase.New("RSS_ITEM_STOCK", Function(b) New RSS_ITEM_STOCKRow(b), "RSS_ID", GetType(Guid), "ITEM_ID", GetType(Guid))
        End Sub
    End Class

    ''' <summary>
    ''' Both properties are Guid, so a DBNull in either cell throws InvalidCastException when read.
    ''' </summary>
    Public Class RSS_ITEM_STOCKRow
        Inherits Global.System.Data.DataRow
        Friend Sub New(builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property RSS_ID As Guid
            Get
                Return Me.Field(Of Guid)("RSS_ID")
            End Get
        End Property
        Public ReadOnly Property ITEM_ID As Guid
            Get
                Return Me.Field(Of Guid)("ITEM_ID")
            End Get
        End Property
    End Class

    Public Class RSS_SERVICEDataTable
        Inherits RssDbDataTable(Of RSS_SERVICERow)
        Public Sub New()
            ' Fourteen columns. IMAGE_DATA is typed Byte(), so it holds raw image bytes alongside
            ' IMAGE_URL; the last four audit columns are the ones RssDbRow reads.
            MyBase.New("RSS_SERVICE", Function(b) New RSS_SERVICERow(b),
                       "RSS_ID", GetType(Guid), "RSS_NAME", GetType(String), "RSS_URL", GetType(String), "ENABELED", GetType(Boolean),
                       "COMMENT", GetType(String), "RSS_SERVICE_PRIORITY", GetType(Long), "UPDATE_INTERVAL", GetType(Long),
                       "ITEM_TYPE", GetType(String), "IMAGE_URL", GetType(String), "IMAGE_DATA", GetType(Byte()),
                       "INSERT_DATE", GetType(Date), "INSERT_UID", GetType(String), "UPDATE_DATE", GetType(Date), "UPDATE_UID", GetType(String))
        End Sub
    End Class

    ''' <summary>
    ''' Inherits RSS_ID and the audit accessors from RssDbRow and adds the feed-specific columns.
    ''' </summary>
    Public Class RSS_SERVICERow
        Inherits RssDbRow
        Friend Sub New(builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property RSS_NAME As String
            Get
                Return Me.Field(Of String)("RSS_NAME")
            End Get
        End Property
        Public ReadOnly Property RSS_URL As String
            Get
                Return Me.Field(Of String)("RSS_URL")
            End Get
        End Property
        ''' <summary>
        ''' The string passed to Field must equal the column name added in the table constructor
        ''' character for character, or Field throws ArgumentException.
        ''' </summary>
        Public ReadOnly Property ENABELED As Boolean
            Get
                Return Me.Field(Of Boolean)("ENABELED")
            End Get
        End Property
        Public ReadOnly Property COMMENT As String
            Get
                Return Me.Field(Of String)("COMMENT")
            End Get
        End Property
        ''' <summary>
        ''' Long columns such as this one and UPDATE_INTERVAL throw on DBNull, since Long is a value
        ''' type.
        ''' </summary>
        Public ReadOnly Property RSS_SERVICE_PRIORITY As Long
            Get
                Return Me.Field(Of Long)("RSS_SERVICE_PRIORITY")
            End Get
        End Property
        Public ReadOnly Property UPDATE_INTERVAL As Long
            Get
                Return Me.Field(Of Long)("UPDATE_INTERVAL")
            End Get
        End Property
        Public ReadOnly Property ITEM_TYPE As String
            Get
                Return Me.Field(Of String)("ITEM_TYPE")
            End Get
        End Property
        Public ReadOnly Property IMAGE_URL As String
            Get
                Return Me.Field(Of String)("IMAGE_URL")
            End Get
        End Property
        ''' <summary>
        ''' Returns Nothing when no image bytes are stored, because Byte() is a reference type.
        ''' </summary>
        Public ReadOnly Property IMAGE_DATA As Byte()
            Get
                Return Me.Field(Of Byte())("IMAGE_DATA")
            End Get
        End Property
    End Class

    Public Class RSS_SERVICE_KEYWORDDataTable
        Inherits RssDbDataTable(Of RSS_SERVICE_KEYWORDRow)
        Public Sub New()
            ' KEYWORD_ID together with RSS_ID ties a keyword to its feed; the audit columns let
            ' the row use RssDbRow.
            MyBase.New("RSS_SERVICE_KEYWORD", Function(b) New RSS_SERVICE_KEYWORDRow(b),
                       "RSS_ID", GetType(Guid), "KEYWORD_ID", GetType(Guid), "ENABELED", GetType(Boolean), "COMMENT", GetType(String),
                       "KEYWORD_PRIORITY", GetType(Long), "INSERT_DATE", GetType(Date), "INSERT_UID", GetType(String),
                       "UPDATE_DATE", GetType(Date), "UPDATE_UID", GetType(String))
        End Sub
    End Class

    ''' <summary>
    ''' Adds keyword-specific columns to the shared ones; ENABELED and KEYWORD_PRIORITY throw on
    ''' DBNull, COMMENT returns Nothing.
    ''' </summary>
    Public Class RSS_SERVICE_KEYWORDRow
        Inherits RssDbRow
        Friend Sub New(builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property KEYWORD_ID As Guid
            Get
                Return Me.Field(Of Guid)("KEYWORD_ID")
            End Get
        End Property
        Public ReadOnly Property ENABELED As Boolean
            Get
                Return Me.Field(Of Boolean)("ENABELED")
            End Get
        End Property
        Public ReadOnly Property COMMENT As String
            Get
                Return Me.Field(Of String)("COMMENT")
            End Get
        End Property
        Public ReadOnly Property KEYWORD_PRIORITY As Long
            Get
                Return Me.Field(Of Long)("KEYWORD_PRIORITY")
            End Get
        End Property
    End Class

    Public Class RSS_SERVICE_KEYWORD_ITEMDataTable
        Inherits RssDbDataTable(Of RSS_SERVICE_KEYWORD_ITEMRow)
        Public Sub New()
            ' Keyword text rows: KEYWORD_SEQ orders the text entries under one KEYWORD_ID.
            MyBase.New("RSS_SERVICE_KEYWORD_ITEM", Function(b) New RSS_SERVICE_KEYWORD_ITEMRow(b),
                       "RSS_ID", GetType(Guid), "KEYWORD_ID", GetType(Guid), "KEYWORD_SEQ", GetType(Long), "KEYWORD_TEXT", GetType(String),
                       "INSERT_DATE", GetType(Date), "INSERT_UID", GetType(String), "UPDATE_DATE", GetType(Date), "UPDATE_UID", GetType(String))
        End Sub
    End Class

    ''' <summary>
    ''' KEYWORD_ID and KEYWORD_SEQ are value types and throw on DBNull; KEYWORD_TEXT returns
    ''' Nothing.
    ''' </summary>
    Public Class RSS_SERVICE_KEYWORD_ITEMRow
        Inherits RssDbRow
        Friend Sub New(builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property KEYWORD_ID As Guid
            Get
                Return Me.Field(Of Guid)("KEYWORD_ID")
            End Get
        End Property
        Public ReadOnly Property KEYWORD_SEQ As Long
            Get
                Return Me.Field(Of Long)("KEYWORD_SEQ")
            End Get
        End Property
        Public ReadOnly Property KEYWORD_TEXT As String
            Get
                Return Me.Field(Of String)("KEYWORD_TEXT")
            End Get
        End Property
    End Class

    Public Class RSS_ITEM_STOREDataTable
        Inherits RssDbDataTable(Of RSS_ITEM_STORERow)
        Public Sub New()
            ' Columns match the IRssItemStore interface: the item keys, its content strings, three
            ' Boolean state flags and the audit columns.
            MyBase.New("RSS_ITEM_STORE", Function(b) New RSS_ITEM_STORERow(b),
                       "RSS_ID", GetType(Guid), "ITEM_ID", GetType(Guid), "UNIQUE_ITEM_ID", GetType(String), "TITLE", GetType(String),
                       "URL", GetType(String), "IMAGE_URL", GetType(String), "DESCRIPTION", GetType(String), "DISPLAYED", GetType(Boolean),
                       "READED", GetType(Boolean), "REMOVED", GetType(Boolean), "INSERT_DATE", GetType(Date), "INSERT_UID", GetType(String),
                       "UPDATE_DATE", GetType(Date), "UPDATE_UID", GetType(String))
        End Sub
    End Class

    ''' <summary>
    ''' Each of DISPLAYED, READED and REMOVED is a Boolean read through Field, so an unset flag
    ''' stored as DBNull throws InvalidCastException rather than reading as False.
    ''' </summary>
    Public Class RSS_ITEM_STORERow
        Inherits RssDbRow
        Friend Sub New(builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub
        Public ReadOnly Property ITEM_ID As Guid
            Get
                Return Me.Field(Of Guid)("ITEM_ID")
            End Get
        End Property
        ''' <summary>
        ''' UNIQUE_ITEM_ID is a String next to the Guid ITEM_ID; it returns Nothing when the cell is
        ''' DBNull.
        ''' </summary>
        Public ReadOnly Property UNIQUE_ITEM_ID As String
            Get
                Return Me.Field(Of String)("UNIQUE_ITEM_ID")
            End Get
        End Property
        Public ReadOnly Property TITLE As String
            Get
                Return Me.Field(Of String)("TITLE")
            End Get
        End Property
        Public ReadOnly Property URL As String
            Get
                Return Me.Field(Of String)("URL")
            End Get
        End Property
        Public ReadOnly Property IMAGE_URL As String
            Get
                Return Me.Field(Of String)("IMAGE_URL")
            End Get
        End Property
        Public ReadOnly Property DESCRIPTION As String
            Get
                Return Me.Field(Of String)("DESCRIPTION")
            End Get
        End Property
        Public ReadOnly Property DISPLAYED As Boolean
            Get
                Return Me.Field(Of Boolean)("DISPLAYED")
            End Get
        End Property
        Public ReadOnly Property READED As Boolean
            Get
                Return Me.Field(Of Boolean)("READED")
            End Get
        End Property
        Public ReadOnly Property REMOVED As Boolean
            Get
                Return Me.Field(Of Boolean)("REMOVED")
            End Get
        End Property
    End Class

    Public Class WORK_RSS_ITEM_DISPLAYEDDataTable
        Inherits RssDbDataTable(Of WORK_RSS_ITEM_DISPLAYEDRow)
        Public Sub New()
            ' Combines feed columns (name, priority, image) with item columns in one flat table;
            ' it has RSS_ID but no audit columns, so its row cannot use RssDbRow.
            MyBase.New("WORK_RSS_ITEM_DISPLAYED", Function(b) New WORK_RSS_ITEM_DISPLAYEDRow(b),
                       "RSS_ID", GetType(Guid), "ITEM_ID", GetType(Guid), "RSS_NAME", GetType(String), "RSS_SERVICE_PRIORITY", GetType(Long),
                       "SERVICE_IIMAGE_URL", GetType(String), "SERVICE_IIMAGE_DATA", GetType(Byte()), "ITEM_PRIORITY", GetType(Long),
                       "UNIQUE_ITEM_ID", GetType(String), "TITLE", GetType(String), "URL", GetType(String), "ITEM_IMAGE_URL", GetType(String),
                       "DESCRIPTION", GetType(String), "READED", GetType(Boolean))
        End Sub
    End Class

    ''' <summary>
    ''' Filled by its adapter only; no caller reads its columns.
    ''' </summary>
    Public Class WORK_RSS_ITEM_DISPLAYEDRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' Only passes the builder on; the row exposes no typed accessors, so its cells are
        ''' reachable only through the DataRow indexer.
        ''' </summary>
        Friend Sub New(builder As Global.System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub
    End Class
End Class
