Option Strict Off
Option Explicit On

Imports System.Data.SQLite

Namespace RssDbDataSetTableAdapters

    ''' <summary>
    ''' Connection and parameterised commands shared by the adapters that have no designer file.
    ''' Values are bound to the "?" placeholders in order.
    ''' </summary>
    Public MustInherit Class RssDbTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Created on first read of Connection and then kept, so every command this adapter builds
        ''' shares one connection object.
        ''' </summary>
        Private _connection As SQLiteConnection

        ''' <summary>
        ''' The getter builds the connection from the RssDBConnectionString setting only when none
        ''' is held. Assigning a connection first replaces that default, and assigning Nothing makes
        ''' the next read build a new one.
        ''' </summary>
        Friend Property Connection() As SQLiteConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New SQLiteConnection(Global.Srss.My.MySettings.Default.RssDBConnectionString)
                End If
                Return Me._connection
            End Get
            Set(value As SQLiteConnection)
                Me._connection = value
            End Set
        End Property

        ''' <summary>
        ''' Each parameter is unnamed and added in the order of values, so it binds by position to
        ''' the "?" placeholders. For example, UpdateSYSTEM_DATA binds VALUE to the first "?" and
        ''' NAME to the second. The caller disposes the returned command.
        ''' </summary>
        Private Function CreateCommand(sql As String, values() As Object) As SQLiteCommand
            Dim command As New SQLiteCommand(sql, Me.Connection)
            For Each value In values
                command.Parameters.Add(New SQLiteParameter() With {.Value = value})
            Next
            Return command
        End Function

        ''' <summary>
        ''' Rows are appended to the table passed in, and that same table is returned. This lets
        ''' callers create and return a new table in one expression. The command and data adapter
        ''' are both disposed before the method returns.
        ''' </summary>
        Protected Function Fill(Of TTable As Global.System.Data.DataTable)(dataTable As TTable, sql As String, ParamArray values() As Object) As TTable
            Using command = CreateCommand(sql, values)
                Using adapter As New SQLiteDataAdapter(command)
                    adapter.Fill(dataTable)
                End Using
            End Using
            Return dataTable
        End Function

        ''' <summary>
        ''' Returns the row count from ExecuteNonQuery, for example 0 when an UPDATE matches no
        ''' NAME.
        ''' </summary>
        Protected Function Execute(sql As String, ParamArray values() As Object) As Integer
            Using command = CreateCommand(sql, values)
                ' Returning inside Using still disposes the command.
                Return command.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class SYSTEM_DATATableAdapter
        Inherits RssDbTableAdapter

        ''' <summary>
        ''' Rows whose NAME matches in upper case; the caller compares the exact name.
        ''' </summary>
        Public Function GetDataByName(ByVal NAME As String) As RssDbDataSet.SYSTEM_DATADataTable
            ' Only the stored NAME is upper-cased, not the argument. So "ABC" matches stored "abc"
            ' and "Abc", while "abc" matches nothing.
            Return Fill(New RssDbDataSet.SYSTEM_DATADataTable(), "SELECT NAME, VALUE FROM SYSTEM_DATA WHERE UPPER(NAME) = ?", NAME)
        End Function

        Public Function InsertSYSTEM_DATA(ByVal NAME As String, ByVal VALUE As String) As Integer
            Return Execute("INSERT INTO SYSTEM_DATA (NAME, VALUE) VALUES (?, ?)", NAME, VALUE)
        End Function

        ''' <summary>
        ''' The parameter order is VALUE then NAME, matching the placeholder order of the UPDATE
        ''' statement rather than the column order of the insert.
        ''' </summary>
        Public Function UpdateSYSTEM_DATA(ByVal VALUE As String, ByVal NAME As String) As Integer
            ' NAME is compared as stored here, without the UPPER used by GetDataByName.
            Return Execute("UPDATE SYSTEM_DATA SET VALUE = ? WHERE NAME = ?", VALUE, NAME)
        End Function
    End Class

    Public Class APPLICATION_LISTTableAdapter
        Inherits RssDbTableAdapter

        Public Function GetData() As RssDbDataSet.APPLICATION_LISTDataTable
            Return Fill(New RssDbDataSet.APPLICATION_LISTDataTable(), "SELECT APPLICATION_PATH, INSERT_DATE, INSERT_UID FROM APPLICATION_LIST")
        End Function

        Public Function DeleteAll() As Integer
            ' Removes every row of the table and returns how many were deleted.
            Return Execute("DELETE FROM APPLICATION_LIST")
        End Function

        Public Function Insert(ByVal APPLICATION_PATH As String, ByVal INSERT_DATE As Date, ByVal INSERT_UID As String) As Integer
            ' The three values bind in column order, so changing the column list means reordering
            ' the arguments too.
            Return Execute("INSERT INTO APPLICATION_LIST (APPLICATION_PATH, INSERT_DATE, INSERT_UID) VALUES (?, ?, ?)", APPLICATION_PATH, INSERT_DATE, INSERT_UID)
        End Function
    End Class

    Public Class RSS_ITEM_STOCKTableAdapter
        Inherits RssDbTableAdapter

        Public Function GetData() As RssDbDataSet.RSS_ITEM_STOCKDataTable
            Return Fill(New RssDbDataSet.RSS_ITEM_STOCKDataTable(), "SELECT RSS_ID, ITEM_ID FROM RSS_ITEM_STOCK")
        End Function

        Public Function InsertRSS_ITEM_STOCK(ByVal RSS_ID As Guid, ByVal ITEM_ID As Guid) As Integer
            Return Execute("INSERT INTO RSS_ITEM_STOCK (RSS_ID, ITEM_ID) VALUES (?, ?)", RSS_ID, ITEM_ID)
        End Function

        Public Function DeleteAll() As Integer
            ' Clears the whole table; the return value is the number of rows removed.
            Return Execute("DELETE FROM RSS_ITEM_STOCK")
        End Function
    End Class
End Namespace
