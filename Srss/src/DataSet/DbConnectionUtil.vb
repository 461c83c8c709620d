' Keeps one SQLite connection and one open transaction per instance, and offers per-table read and
' write helpers for the RSS store. Each helper creates a generated table adapter, points it at the
' shared _connect, and disposes the adapter when done. Because SQLite keeps one transaction per
' connection, every insert, update and delete runs inside the transaction begun at construction.
' Commit or RollBack ends that transaction and at once starts a new one, so the instance is always
' inside a transaction. DbPath must be set before the first instance is built, and Commit must be
' called before Dispose, because Dispose rolls back any work not yet committed.
Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.Text
Imports PelveNex.Util
Imports Srss.Model.Entity

Namespace DataSet
    ''' <summary>
    ''' sqlite用コネクションユーティリティ
    ''' </summary>
    Public Class DbConnectionUtil
        Implements IDisposable

        'ConnectionString系定数
        Private Const CONNECTION_STRING_DATASOURCE As String = "data source="
        ''' <summary>
        ''' Joined with CONNECTION_STRING_DATASOURCE around DbPath in the constructor; for example,
        ''' a DbPath of rss.db gives the connection string "data source=rss.db;".
        ''' </summary>
        Private Const CONNECTION_STRING_SEPARATOR As String = ";"

        '利用SQL
        Private Const SQL_STORE_COUNT As String = "SELECT RSS_ID,RSS_NAME,COUNT FROM VIEW_ITEM_STORE_COUNT"

        'その他定数
        Private Const SYSTEM_DATA_ROW_1 As Integer = 0

        ''' <summary>
        ''' 利用するdbファイルパス
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Property DbPath As String

        ''' <summary>
        ''' コネクション
        ''' </summary>
        ''' <remarks></remarks>
        Private _connect As SQLiteConnection

        ''' <summary>
        ''' トランザクション
        ''' </summary>
        ''' <remarks></remarks>
        Private _transact As SQLiteTransaction

        ''' <summary>
        ''' 構築
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

            'コネクション生成
            Dim connection_string As New Text.StringBuilder
            ' The connection string is built from the shared DbPath at construction time, so
            ' changing DbPath later affects only instances created afterwards.
            connection_string.Append(CONNECTION_STRING_DATASOURCE)
            connection_string.Append(DbPath)
            connection_string.Append(CONNECTION_STRING_SEPARATOR)
            ' The connection is owned by this instance and stays open until Dispose, so every
            ' helper below reuses it without reopening.
            _connect = New SQLiteConnection(connection_string.ToString)
            ' Open must come before BeginTransaction, because a transaction can only be started on
            ' an open connection; after this the object always holds a live transaction that
            ' Commit, RollBack and Dispose rely on.
            _connect.Open()

            'トランザクション開始
            _transact = _connect.BeginTransaction

        End Sub

        ''' <summary>
        ''' コミット
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub Commit()

            ' Makes permanent everything written through any helper since construction or since
            ' the last Commit or RollBack.
            _transact.Commit()
            _transact = Nothing
            ' A fresh transaction is begun straight away so later helper calls stay transactional
            ' and Dispose always has a live _transact to roll back.
            _transact = _connect.BeginTransaction

        End Sub

        ''' <summary>
        ''' ロールバック
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub RollBack()

            ' Discards every change made since construction or the last Commit, including bulk
            ' deletes such as TruncateApplicationList or DeleteRSS_ITEM_STOCK.
            _transact.Rollback()
            _transact = Nothing
            ' As in Commit, a new transaction replaces the finished one so the object remains
            ' usable after a rollback.
            _transact = _connect.BeginTransaction

        End Sub
#Region "SYSTEM_DATA__"
        ''' <summary>
        ''' SYSTEM_DATAテーブル取り出し
        ''' </summary>
        ''' <param name="name"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetSystemDataRow(ByVal name As String) As String

            ' Each call creates its own adapter and binds it to the shared connection, so reads
            ' see uncommitted writes made earlier through this same instance.
            Using adapter As New RssDbDataSetTableAdapters.SYSTEM_DATATableAdapter
                adapter.Connection = _connect

                ' The query receives the upper-cased name, so name must not be Nothing, because
                ' ToUpper is called on it before any check.
                Using system_data As RssDbDataSet.SYSTEM_DATADataTable = adapter.GetDataByName(name.ToUpper)
                    For Each row As RssDbDataSet.SYSTEM_DATARow In system_data.Rows
                        ' A row is accepted only when its stored NAME equals the argument exactly,
                        ' including case; the VALUE of the first such row is returned.
                        If name.Equals(row.NAME) Then
                            Return row.VALUE
                        End If
                    Next
                    ' Reached when the query returns no rows or no row passes the exact
                    ' comparison; callers get Nothing instead of an empty string.
                    Return Nothing
                End Using
            End Using

        End Function

        ''' <summary>
        ''' SYSTEM_DATAテーブルINSERT
        ''' </summary>
        ''' <param name="name"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub InsertSystemData(ByVal name As String, ByVal value As String)

            ' Inserts with no existence check, so the caller chooses between this and
            ' UpdateSystemData according to whether GetSystemDataRow found the name.
            Using adapter As New RssDbDataSetTableAdapters.SYSTEM_DATATableAdapter
                adapter.Connection = _connect
                adapter.InsertSYSTEM_DATA(
                    name,
                    value)
            End Using

        End Sub

        ''' <summary>
        ''' SYSTEM_DATAテーブルUPDATE
        ''' </summary>
        ''' <param name="name"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub UpdateSystemData(ByVal name As String, ByVal value As String)

            Using adapter As New RssDbDataSetTableAdapters.SYSTEM_DATATableAdapter
                adapter.Connection = _connect
                ' The generated query takes the new value first and the key name second; swapping
                ' these arguments would write the name into another row's value.
                adapter.UpdateSYSTEM_DATA(value, name)
            End Using

        End Sub

#End Region
#Region "APPLICATION_LIST"
        ''' <summary>
        ''' APPLICATION_LISTテーブル全件取得
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetApplicationList() As RssDbDataSet.APPLICATION_LISTDataTable

            ' The adapter is disposed when the block ends, but the returned DataTable is not, so
            ' the caller owns it and its lifetime.
            Using adapter As New RssDbDataSetTableAdapters.APPLICATION_LISTTableAdapter
                adapter.Connection = _connect
                Return adapter.GetData
            End Using

        End Function

        ''' <summary>
        ''' APPLICATION_LISTテーブル全件削除
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub TruncateApplicationList()

            Using adapter As New RssDbDataSetTableAdapters.APPLICATION_LISTTableAdapter
                adapter.Connection = _connect
                ' Removes every APPLICATION_LIST row inside the current transaction, so a RollBack
                ' before Commit restores them.
                adapter.DeleteAll()
            End Using

        End Sub

        ''' <summary>
        ''' 起動アプリケーション登録
        ''' </summary>
        ''' <param name="applicationPath">起動アプリケーション</param>
        ''' <param name="insertDate"></param>
        ''' <param name="insertUid"></param>
        ''' <remarks></remarks>
        Public Sub InsertApplicationList(ByVal applicationPath As String,
                                         ByVal insertDate As Date,
                                         ByVal insertUid As String)

            Using adapter As New RssDbDataSetTableAdapters.APPLICATION_LISTTableAdapter
                adapter.Connection = _connect
                ' Arguments are passed positionally in the column order the generated Insert
                ' expects: path, date, then user id.
                adapter.Insert(applicationPath,
                               insertDate,
                               insertUid)
            End Using

        End Sub
#End Region
#Region "RSS_SERVICE__"
        ''' <summary>
        ''' RSS_SERVICEテーブルインサート
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="rss_name"></param>
        ''' <param name="rss_url"></param>
        ''' <param name="enabled"></param>
        ''' <param name="comment"></param>
        ''' <param name="priority"></param>
        ''' <param name="interval"></param>
        ''' <param name="item_type"></param>
        ''' <param name="image_url"></param>
        ''' <param name="image_data"></param>
        ''' <param name="insert_date"></param>
        ''' <param name="insert_uid"></param>
        ''' <param name="update_date"></param>
        ''' <param name="update_uid"></param>
        ''' <remarks></remarks>
        Public Sub InsertRss_Service(ByVal rss_id As Guid,
                                     ByVal rss_name As String,
                                     ByVal rss_url As String,
                                     ByVal enabled As Boolean,
                                     ByVal comment As String,
                                     ByVal priority As Long,
                                     ByVal interval As Long,
                                     ByVal item_type As String,
                                     ByVal image_url As String,
                                     ByVal image_data As Byte(),
                                     ByVal insert_date As DateTime,
                                     ByVal insert_uid As String,
                                     ByVal update_date As DateTime,
                                     ByVal update_uid As String)

            ' All fourteen values are passed positionally; adding a column to RSS_SERVICE means
            ' changing this signature and the generated Insert together.
            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICETableAdapter
                adapter.Connection = _connect
                adapter.Insert(
                    rss_id,
                    rss_name,
                    rss_url,
                    enabled,
                    comment,
                    priority,
                    interval,
                    item_type,
                    image_url,
                    image_data,
                    insert_date,
                    insert_uid,
                    update_date,
                    update_uid)
            End Using

        End Sub

        ''' <summary>
        ''' RSS_SERVICEテーブルをキー指定で削除
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <remarks></remarks>
        Public Sub DeleteRss_Service(ByVal rss_id As Guid)

            ' Touches only RSS_SERVICE; the rows of other tables for the same service are removed
            ' by the rss_id overloads of DeleteRSS_Keyword, DeleteRSS_Keyword_Item and
            ' DeleteRSS_Item_Store.
            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICETableAdapter
                adapter.Connection = _connect
                adapter.DeleteQueryKey(
                    rss_id)
            End Using

        End Sub

        ''' <summary>
        ''' Rss_service全件削除
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub DeleteRss_Service()

            ' This parameterless overload empties RSS_SERVICE inside the current transaction.
            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICETableAdapter
                adapter.Connection = _connect
                adapter.DeleteQueryAll()
            End Using

        End Sub

        ''' <summary>
        ''' RSS_SERVICEテーブル選択
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SelectRss_Service() As ObjectModel.ObservableCollection(Of IRssService)

            ' Unlike the other Select helpers, this one returns an ObservableCollection, so the
            ' result can notify listeners when items are later added or removed.
            Dim rtn As New ObjectModel.ObservableCollection(Of IRssService)

            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICETableAdapter
                adapter.Connection = _connect
                ' GetData loads every service row; the DataTable is disposed after copying, so
                ' only the model objects outlive this call.
                Using result As RssDbDataSet.RSS_SERVICEDataTable = adapter.GetData()
                    For Each row As RssDbDataSet.RSS_SERVICERow In result.Rows
                        ' One new model object per row, filled field by field; no IsNull check is
                        ' made before reading the typed row properties.
                        Dim rssService As New Model.Entity.RssServiceModel
                        rssService.RSS_ID = row.RSS_ID
                        rssService.RSS_NAME = row.RSS_NAME
                        rssService.RSS_URL = row.RSS_URL
                        rssService.ENABELED = row.ENABELED
                        rssService.COMMENT = row.COMMENT
                        rssService.RSS_SERVICE_PRIORITY = row.RSS_SERVICE_PRIORITY
                        rssService.UPDATE_INTERVAL = row.UPDATE_INTERVAL
                        rssService.ITEM_TYPE = row.ITEM_TYPE
                        rssService.IMAGE_URL = row.IMAGE_URL
                        rssService.IMAGE_DATA = row.IMAGE_DATA
                        rssService.INSERT_DATE = row.INSERT_DATE
                        rssService.INSERT_UID = row.INSERT_UID
                        rssService.UPDATE_DATE = row.UPDATE_DATE
                        rssService.UPDATE_UID = row.UPDATE_UID
                        rtn.Add(rssService)
                    Next
                End Using

            End Using

            ' An empty collection, not Nothing, is returned when the table has no rows.
            Return rtn
        End Function

#End Region
#Region "RSS_ITEM_STOCK__"
        ''' <summary>
        ''' RSS_ITEM_STOCKテーブル選択
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SelectRSS_ITEM_STOCK() As List(Of IRssItemStock)

            ' Reads the whole RSS_ITEM_STOCK table and copies only its two id columns into model
            ' objects.
            Dim rtn As New List(Of IRssItemStock)
            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STOCKTableAdapter
                adapter.Connection = _connect
                Using result As RssDbDataSet.RSS_ITEM_STOCKDataTable = adapter.GetData()
                    For Each row As RssDbDataSet.RSS_ITEM_STOCKRow In result.Rows
                        ' Only RSS_ID and ITEM_ID are copied, so any other column in the table is
                        ' not exposed through this method.
                        Dim RssItemStock As New Model.Entity.RssItemStockModel
                        RssItemStock.RSS_ID = row.RSS_ID
                        RssItemStock.ITEM_ID = row.ITEM_ID
                        rtn.Add(RssItemStock)
                    Next
                End Using
            End Using

            ' Returns an empty list when the table is empty.
            Return rtn
        End Function

        ''' <summary>
        ''' RSS_ITEM_STOCKテーブルインサート
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="item_id"></param>
        ''' <remarks></remarks>
        Public Sub InsertRSS_ITEM_STOCK(ByVal rss_id As Guid,
                                     ByVal item_id As Guid)

            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STOCKTableAdapter
                adapter.Connection = _connect
                ' Uses the adapter's named insert query rather than the generated Insert, passing
                ' the service id and item id as a pair.
                adapter.InsertRSS_ITEM_STOCK(
                    rss_id,
                    item_id)
            End Using
        End Sub

        ''' <summary>
        ''' RSS_ITEM_STOCKテーブル全件削除
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub DeleteRSS_ITEM_STOCK()

            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STOCKTableAdapter
                adapter.Connection = _connect
                ' Clears the whole table in the current transaction; it is often paired with
                ' InsertRSS_ITEM_STOCK so the table can be rebuilt, and it is undone by RollBack.
                adapter.DeleteAll()
            End Using

        End Sub

#End Region
#Region "RSS_SERVICE_KEYWORD__"

        ''' <summary>
        ''' RSS_SERVICE_KEYWORDテーブルインサート
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="keyword_id"></param>
        ''' <param name="enabled"></param>
        ''' <param name="comment"></param>
        ''' <param name="priority"></param>
        ''' <param name="insert_date"></param>
        ''' <param name="insert_uid"></param>
        ''' <param name="update_date"></param>
        ''' <param name="update_uid"></param>
        ''' <remarks></remarks>
        Public Sub InsertRSS_Keyword(ByVal rss_id As Guid,
                                     ByVal keyword_id As Guid,
                                     ByVal enabled As Boolean,
                                     ByVal comment As String,
                                     ByVal priority As Long,
                                     ByVal insert_date As DateTime,
                                     ByVal insert_uid As String,
                                     ByVal update_date As DateTime,
                                     ByVal update_uid As String)

            ' Inserts one keyword row under a service; the pair rss_id and keyword_id is the key
            ' also used by DeleteRSS_Keyword and SelectRss_Service_KeywordItem.
            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICE_KEYWORDTableAdapter
                adapter.Connection = _connect
                adapter.Insert(
                    rss_id,
                    keyword_id,
                    enabled,
                    comment,
                    priority,
                    insert_date,
                    insert_uid,
                    update_date,
                    update_uid)
            End Using

        End Sub


        ''' <summary>
        ''' RSS_SERVICE_KEYWORDテーブルをすべてのキー指定で削除する場2
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="keyword_id"></param>
        ''' <remarks></remarks>
        Public Sub DeleteRSS_Keyword(ByVal rss_id As Guid, ByVal keyword_id As Guid)

            ' Deletes the single keyword row identified by both ids; its RSS_SERVICE_KEYWORD_ITEM
            ' rows are not touched here.
            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICE_KEYWORDTableAdapter
                adapter.Connection = _connect
                adapter.DeleteQueryKey(rss_id, keyword_id)
            End Using

        End Sub

        ''' <summary>
        ''' Rss削除
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <remarks></remarks>
        Public Sub DeleteRSS_Keyword(ByVal rss_id As Guid)

            ' This overload deletes every keyword row belonging to the service, whatever its
            ' keyword_id.
            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICE_KEYWORDTableAdapter
                adapter.Connection = _connect
                adapter.DeleteQueryRSS_ID(rss_id)
            End Using

        End Sub

        ''' <summary>
        ''' RSS_SERVICE_KEYWORDテーブル選択
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SelectRss_Service_Keyword(ByVal rss_id As Guid) As List(Of IRssServiceKeyword)

            Dim rtn As New List(Of IRssServiceKeyword)

            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICE_KEYWORDTableAdapter
                adapter.Connection = _connect
                ' Only keywords of the given service are loaded; an unknown rss_id yields an empty
                ' list.
                Using result As RssDbDataSet.RSS_SERVICE_KEYWORDDataTable = adapter.GetDataByRSS_ID(rss_id)
                    For Each row As RssDbDataSet.RSS_SERVICE_KEYWORDRow In result.Rows
                        ' Each row becomes a new RssServiceKeywordModel; the priority column is
                        ' KEYWORD_PRIORITY here, not RSS_SERVICE_PRIORITY.
                        Dim rssServiceKeyword As New Model.Entity.RssServiceKeywordModel
                        rssServiceKeyword.RSS_ID = row.RSS_ID
                        rssServiceKeyword.KEYWORD_ID = row.KEYWORD_ID
                        rssServiceKeyword.ENABELED = row.ENABELED
                        rssServiceKeyword.COMMENT = row.COMMENT
                        rssServiceKeyword.KEYWORD_PRIORITY = row.KEYWORD_PRIORITY
                        rssServiceKeyword.INSERT_DATE = row.INSERT_DATE
                        rssServiceKeyword.INSERT_UID = row.INSERT_UID
                        rssServiceKeyword.UPDATE_DATE = row.UPDATE_DATE
                        rssServiceKeyword.UPDATE_UID = row.UPDATE_UID
                        rtn.Add(rssServiceKeyword)
                    Next
                End Using

            End Using

            ' Returns a new list each call, so changes to it do not reach the database.
            Return rtn
        End Function

#End Region
#Region "RSS_SERVICE_KEYWORD_ITEM__"
        ''' <summary>
        ''' RSS_SERVICE_KEYWORD_ITEMテーブルインサート
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="keyword_id"></param>
        ''' <param name="keyword_seq"></param>
        ''' <param name="keyword_text"></param>
        ''' <param name="insert_date"></param>
        ''' <param name="insert_uid"></param>
        ''' <param name="update_date"></param>
        ''' <param name="update_uid"></param>
        ''' <remarks></remarks>
        Public Sub InsertRSS_Keyword_Item(ByVal rss_id As Guid,
                                     ByVal keyword_id As Guid,
                                     ByVal keyword_seq As Int64,
                                     ByVal keyword_text As String,
                                     ByVal insert_date As DateTime,
                                     ByVal insert_uid As String,
                                     ByVal update_date As DateTime,
                                     ByVal update_uid As String)

            ' keyword_seq orders or distinguishes several texts under the same service and
            ' keyword, and together with both ids it forms the key used by the three-argument
            ' delete.
            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICE_KEYWORD_ITEMTableAdapter
                adapter.Connection = _connect
                adapter.Insert(
                    rss_id,
                    keyword_id,
                    keyword_seq,
                    keyword_text,
                    insert_date,
                    insert_uid,
                    update_date,
                    update_uid)
            End Using

        End Sub

        ''' <summary>
        ''' RSS_SERVICE_KEYWORD_ITEMテーブルをすべてのキー指定で削除する場2
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="keyword_id"></param>
        ''' <param name="keyword_seq"></param>
        ''' <remarks></remarks>
        Public Sub DeleteRSS_Keyword_Item(ByVal rss_id As Guid,
                                     ByVal keyword_id As Guid,
                                     ByVal keyword_seq As Int64)

            ' All three key parts must match for a row to be deleted; for example, (service A,
            ' keyword B, 2) leaves seq 1 and 3 in place.
            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICE_KEYWORD_ITEMTableAdapter
                adapter.Connection = _connect
                adapter.DeleteQueryKey(rss_id, keyword_id, keyword_seq)
            End Using

        End Sub

        ''' <summary>
        ''' Rss削除
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <remarks></remarks>
        Public Sub DeleteRSS_Keyword_Item(ByVal rss_id As Guid)

            ' Removes every keyword item of the service across all its keywords.
            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICE_KEYWORD_ITEMTableAdapter
                adapter.Connection = _connect
                adapter.DeleteQueryRSS_ID(rss_id)
            End Using

        End Sub

        ''' <summary>
        ''' RSS_SERVICE_KEYWORD_ITEMテーブル選択
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SelectRss_Service_KeywordItem(ByVal rss_id As Guid,
                                                      ByVal keyword_id As Guid) As List(Of IRssServiceKeywordItem)

            Dim rtn As New List(Of IRssServiceKeywordItem)

            Using adapter As New RssDbDataSetTableAdapters.RSS_SERVICE_KEYWORD_ITEMTableAdapter
                adapter.Connection = _connect
                ' Filters by both service and keyword, so items of other keywords under the same
                ' service are excluded.
                Using result As RssDbDataSet.RSS_SERVICE_KEYWORD_ITEMDataTable = adapter.GetDataByRSS_IDandKEYWORD_ID(rss_id, keyword_id)
                    For Each row As RssDbDataSet.RSS_SERVICE_KEYWORD_ITEMRow In result.Rows
                        ' Copies each row into a new RssServiceKeywordItemModel, including its
                        ' sequence number and text.
                        Dim rssServiceKeywordItem As New Model.Entity.RssServiceKeywordItemModel
                        rssServiceKeywordItem.RSS_ID = row.RSS_ID
                        rssServiceKeywordItem.KEYWORD_ID = row.KEYWORD_ID
                        rssServiceKeywordItem.KEYWORD_SEQ = row.KEYWORD_SEQ
                        rssServiceKeywordItem.KEYWORD_TEXT = row.KEYWORD_TEXT
                        rssServiceKeywordItem.INSERT_DATE = row.INSERT_DATE
                        rssServiceKeywordItem.INSERT_UID = row.INSERT_UID
                        rssServiceKeywordItem.UPDATE_DATE = row.UPDATE_DATE
                        rssServiceKeywordItem.UPDATE_UID = row.UPDATE_UID
                        rtn.Add(rssServiceKeywordItem)
                    Next
                End Using

            End Using

            ' An empty list means the keyword has no items stored.
            Return rtn
        End Function

#End Region
#Region "RSS_ITEM_STORE__"

        ''' <summary>
        ''' UniqueItemIdカウント
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="UniqueItemId"></param>
        ''' <remarks></remarks>
        Public Function CountUniqItemId(ByVal rss_id As Guid, UniqueItemId As String) As Integer

            ' Counts stored rows matching the service and unique item id through the adapter's
            ' scalar query.
            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STORETableAdapter
                adapter.Connection = _connect
                ' The scalar result comes back as Object and is converted with CInt; a Nothing
                ' result becomes 0, so a caller can test for 0 before calling
                ' InsertRSS_Item_Store.
                Return CInt(adapter.ScalarQueryUniqueItem(rss_id, UniqueItemId))
            End Using
        End Function

        ''' <summary>
        ''' RSS_ITEM_STOREテーブルインサート
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="item_id"></param>
        ''' <param name="unique_item_id"></param>
        ''' <param name="title"></param>
        ''' <param name="url"></param>
        ''' <param name="image_url"></param>
        ''' <param name="description"></param>
        ''' <param name="displayed"></param>
        ''' <param name="readed"></param>
        ''' <param name="removed"></param>
        ''' <param name="insert_date"></param>
        ''' <param name="insert_uid"></param>
        ''' <param name="update_date"></param>
        ''' <param name="update_uid"></param>
        ''' <remarks></remarks>
        Public Sub InsertRSS_Item_Store(ByVal rss_id As Guid,
                                     ByVal item_id As Guid,
                                     ByVal unique_item_id As String,
                                     ByVal title As String,
                                     ByVal url As String,
                                     ByVal image_url As String,
                                     ByVal description As String,
                                     ByVal displayed As Boolean,
                                     ByVal readed As Boolean,
                                     ByVal removed As Boolean,
                                     ByVal insert_date As DateTime,
                                     ByVal insert_uid As String,
                                     ByVal update_date As DateTime,
                                     ByVal update_uid As String)

            ' The three Boolean flags are stored as given; READED and REMOVED can later be changed
            ' by the two update helpers below.
            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STORETableAdapter
                adapter.Connection = _connect
                adapter.Insert(
                    rss_id,
                    item_id,
                    unique_item_id,
                    title,
                    url,
                    image_url,
                    description,
                    displayed,
                    readed,
                    removed,
                    insert_date,
                    insert_uid,
                    update_date,
                    update_uid)
            End Using

        End Sub

        ''' <summary>
        ''' RSS_ITEM_STOREテーブルをすべてのキー指定で削除する場2
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="item_id"></param>
        ''' <remarks></remarks>
        Public Sub DeleteRSS_Item_Store(ByVal rss_id As Guid,
                                        ByVal item_id As Guid)

            ' Physically deletes one item row identified by service and item id.
            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STORETableAdapter
                adapter.Connection = _connect
                adapter.DeleteQueryKey(rss_id, item_id)
            End Using

        End Sub

        ''' <summary>
        ''' Rss削除
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <remarks></remarks>
        Public Sub DeleteRSS_Item_Store(ByVal rss_id As Guid)

            ' Deletes all stored items of the service, for use alongside
            ' DeleteRss_Service(rss_id).
            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STORETableAdapter
                adapter.Connection = _connect
                adapter.DeleteQueryRSS_ID(rss_id)
            End Using

        End Sub

        ''' <summary>
        ''' 既読状態更新
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="item_id"></param>
        ''' <remarks></remarks>
        Public Sub UpdateRSS_Item_StoreReaded(ByVal rss_id As Guid,
                                        ByVal item_id As Guid,
                                        readed As Boolean)

            ' The generated query takes the new flag value first, then the two key parts.
            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STORETableAdapter
                adapter.Connection = _connect
                adapter.UpdateQueryReaded(readed, rss_id, item_id)
            End Using

        End Sub

        ''' <summary>
        ''' 削除処理
        ''' </summary>
        ''' <param name="rss_id"></param>
        ''' <param name="item_id"></param>
        ''' <remarks></remarks>
        Public Sub UpdateRSS_Item_StoreRemoved(ByVal rss_id As Guid,
                                        ByVal item_id As Guid,
                                        removed As Boolean)

            ' Only sets the REMOVED flag; the row stays in the table and is still returned by
            ' SelectRss_Item_Store until DeleteRSS_Item_Store deletes it.
            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STORETableAdapter
                adapter.Connection = _connect
                ' Argument order mirrors UpdateQueryReaded: new value first, then rss_id and
                ' item_id.
                adapter.UpdateQueryRemoved(removed, rss_id, item_id)
            End Using

        End Sub

        ''' <summary>
        ''' RSS_ITEM_STOREテーブル選択
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SelectRss_Item_Store(ByVal rss_id As Guid) As List(Of IRssItemStore)

            Dim rtn As New List(Of IRssItemStore)

            Using adapter As New RssDbDataSetTableAdapters.RSS_ITEM_STORETableAdapter
                adapter.Connection = _connect
                ' Loads every stored item of the service, including rows flagged as removed or
                ' read; any filtering is left to the caller.
                Using result As RssDbDataSet.RSS_ITEM_STOREDataTable = adapter.GetDataByRSSID(rss_id)
                    For Each row As RssDbDataSet.RSS_ITEM_STORERow In result.Rows
                        ' Each row becomes a new RssItemStoreModel with all fourteen columns
                        ' copied.
                        Dim rssItemStore As New Model.Entity.RssItemStoreModel
                        rssItemStore.RSS_ID = row.RSS_ID
                        rssItemStore.ITEM_ID = row.ITEM_ID
                        rssItemStore.UNIQUE_ITEM_ID = row.UNIQUE_ITEM_ID
                        rssItemStore.TITLE = row.TITLE
                        rssItemStore.URL = row.URL
                        rssItemStore.IMAGE_URL = row.IMAGE_URL
                        rssItemStore.DESCRIPTION = row.DESCRIPTION
                        rssItemStore.DISPLAYED = row.DISPLAYED
                        rssItemStore.READED = row.READED
                        rssItemStore.REMOVED = row.REMOVED
                        rssItemStore.INSERT_DATE = row.INSERT_DATE
                        rssItemStore.INSERT_UID = row.INSERT_UID
                        rssItemStore.UPDATE_DATE = row.UPDATE_DATE
                        rssItemStore.UPDATE_UID = row.UPDATE_UID
                        rtn.Add(rssItemStore)
                    Next
                End Using

            End Using

            ' An empty list is returned for a service with no stored items.
            Return rtn
        End Function

        ''' <summary>
        ''' システムカウントテーブル選択
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SelectView_Item_Store_Count() As List(Of IRssItemStoreCount)

            ' Reads the view through a plain SQLiteCommand instead of a table adapter; it still
            ' uses the shared connection, so it sees uncommitted inserts and deletes.
            Dim rtn As New List(Of IRssItemStoreCount)

            ' The command and reader are disposed by the Using blocks; the connection is not,
            ' because it belongs to this instance.
            Using command As New SQLiteCommand(SQL_STORE_COUNT, _connect)
                Using result As SQLiteDataReader = command.ExecuteReader
                    ' Read advances one row per pass and returns False after the last row, so an
                    ' empty view gives an empty list.
                    While (result.Read)
                        Dim itemStoreCount As New Model.Entity.RssItemStoreCountModel
                        ' Ordinals 0, 1 and 2 follow the column order of SQL_STORE_COUNT (RSS_ID,
                        ' RSS_NAME, COUNT); reordering that SELECT means changing these indexes
                        ' too.
                        itemStoreCount.RSS_ID = result.GetGuid(0)
                        itemStoreCount.RSS_NAME = result.GetString(1)
                        ' COUNT is read as a 32-bit integer through GetInt32.
                        itemStoreCount.COUNT = result.GetInt32(2)
                        rtn.Add(itemStoreCount)
                    End While
                End Using
            End Using

            ' Returns one entry per row of the view.
            Return rtn
        End Function

#End Region

        ''' <summary>
        ''' Set once cleanup has run, so a second Dispose call does nothing.
        ''' </summary>
        Private disposedValue As Boolean ' 重複する呼び出しを検出するには

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            ' After the first cleanup, _connect is Nothing, so this outer test alone skips every
            ' later call.
            If _connect IsNot Nothing Then
                If Not Me.disposedValue Then
                    If disposing Then
                        ' Rolls back whatever was not committed, so changes are kept only if
                        ' Commit ran after the last write.
                        _transact.Rollback()
                        ' The connection is closed after the rollback; closing first would leave
                        ' no transaction to roll back.
                        _connect.Close()
                    End If

                    ' Runs for both values of disposing; since the class has no finalizer, only
                    ' Dispose() reaches this method, and it passes True.
                    _transact.Dispose()
                    _connect.Dispose()
                    ' Clearing the field makes the outer Nothing test stop repeated cleanup.
                    _connect = Nothing
                End If

                ' Set even when the inner block was skipped, which keeps the flag consistent with
                ' the cleared connection.
                Me.disposedValue = True
            End If
        End Sub

        ' Visual Basic によって追加されたコードは、正しく実装できるように Dispose() の呼び出しに使用されます。
        Public Sub Dispose() Implements IDisposable.Dispose
            ' このコードを変更しないでください。クリーンアップ コードを、上の Dispose(disposing As Boolean) に入力します。
            Dispose(True)
        End Sub

    End Class
End Namespace
