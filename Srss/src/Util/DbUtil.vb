' Sets up the per-user database file, then reads and writes application paths, settings, RSS
' services with their keywords, fetched items and stock entries through DbConnectionUtil.
' DbInitialize must run first, because it sets the shared DbConnectionUtil.DbPath used by every
' later connection and seeds the settings rows that SaveSystemSetting only updates. Each public
' method opens its own connection in a Using block and finishes its writes with Commit. Settings
' are stored as name/value text rows, and colors are packed into one ARGB number by ColorToUint
' and split back by UintToARGB.
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Media
Imports Srss.DataSet
Imports Srss.Model
Imports Srss.Model.Entity
Imports Srss.Model.Setting

Namespace Util
Public Class DbUtil

    ''' <summary>
    ''' The database lives in this folder under the application data folder. DB_FILE names both that
    ''' working copy and the bundled file in the program directory that it is copied from.
    ''' </summary>
    Private Const DB_FOLDER As String = "db"
    Private Const DB_FILE As String = "RssDB.db"

    ' SystemData の データ名一覧
    Private Const SYSTEM_DATA_DB_VERSION As String = "DB_VERSION" ' DBバージョン
    Private Const SYSTEM_DATA_RSS_NOTIFY As String = "RSS_NOTIFY" ' バルーンヘルプ表示状態
    Private Const SYSTEM_DATA_LANGUAGE As String = "LANGUAGE_FILE" ' 言語リソース

    ''' <summary>
    ''' Each of the four color rows holds an ARGB value packed as a UInt32 and written as decimal
    ''' text, in the layout used by ColorToUint and UintToARGB.
    ''' </summary>
    Private Const RSSBUTTON_FORECOLOR_ENABLED As String = "RSSBUTTON_FORECOLOR_ENABLED" ' Rss/Web表示ボタン文字前景色（通常時）
    Private Const RSSBUTTON_BACKCOLOR_ENABLED As String = "RSSBUTTON_BACKCOLOR_ENABLED" ' Rss/Web表示ボタン文字背景色（通常時）
    Private Const RSSBUTTON_FORECOLOR_DISABLED As String = "RSSBUTTON_FORECOLOR_DISABLED" ' Rss/Web表示ボタン文字前景色（通信中）
    Private Const RSSBUTTON_BACKCOLOR_DISABLED As String = "RSSBUTTON_BACKCOLOR_DISABLED" ' Rss/Web表示ボタン文字背景色（通信中）
    Private Const RSSBUTTON_DISPLAYED As String = "RSSBUTTON_DISPLAYED" ' ボタン表示状態

    ''' <summary>
    ''' SaveRssItems trims each service's stored items down to this many rows. The display count is
    ''' only stored and loaded here.
    ''' </summary>
    Private Const RSS_SAVE_COUNT As String = "RSS_SAVE_COUNT" ' RSS保存件数
    Private Const RSS_DISPLAY_COUNT As String = "RSS_DISPLAY_COUNT" ' RSS一覧の表示件数

    ''' <summary>
    ''' データベースの初期化
    ''' </summary>
    ''' <returns>初期化の成否</returns>
    Public Shared Function DbInitialize() As Boolean

        ' The working database sits under the user's application data folder, and the program
        ' directory holds the pristine copy used to create or replace it.
        Dim DataFolderPath As String = IO.Path.Combine(ApplicationEnvironmentUtil.GetAppDataFolder, DB_FOLDER)
        Dim DbFilePath As String = IO.Path.Combine(DataFolderPath, DB_FILE)
        Dim OriginalDBFilePath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, DB_FILE)

        If Not System.IO.Directory.Exists(DataFolderPath) Then
            IO.Directory.CreateDirectory(DataFolderPath)
        End If

        ' On first run, or after the file has been deleted, the bundled database is copied into
        ' place.
        If Not System.IO.File.Exists(DbFilePath) Then
            IO.File.Copy(OriginalDBFilePath, DbFilePath)
        End If

        ' When the read-only flag is set, Xor with the current attributes clears only that flag,
        ' so the connection opened below can write.
        If (IO.File.GetAttributes(DbFilePath) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
            IO.File.SetAttributes(DbFilePath, IO.FileAttributes.ReadOnly Xor IO.File.GetAttributes(DbFilePath))
        End If

        ' This must be set before the first New DbConnectionUtil, here and in every other method.
        DbConnectionUtil.DbPath = DbFilePath

        Dim ret As Boolean = True

        Using db = New DbConnectionUtil()
            Dim ver As Version = New Version(db.GetSystemDataRow(SYSTEM_DATA_DB_VERSION))
            If ver < My.Application.Info.Version Then
                'バージョンアップの場合
                If ver.Equals(New Version(1, 0, 0, 0)) Then
                    ret = True
                Else
                    'アップグレードできない場合、メッセージを表示する
                    Dim s As String = PelveNex.Util.XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.DBUtilDbError)
                    PelveNex.Util.DialogUtil.ShowDialogOk(PelveNex.Util.DialogUtil.MessageKind.Information, s)
                    ret = False
                End If
            ElseIf ver > My.Application.Info.Version Then
                'ダウングレードの場合
                Dim s As String = PelveNex.Util.XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.DBUtilDownGrade)
                ' A database written by a newer version is either refused, which returns False, or
                ' overwritten with the bundled copy when the user answers Yes.
                If PelveNex.Util.DialogUtil.ShowDialogYesNo(PelveNex.Util.DialogUtil.MessageKind.Confirm, s) = MessageBoxResult.No Then
                    ret = False
                Else
                    System.IO.File.Copy(OriginalDBFilePath, DbFilePath, True)
                    ' The open transaction still holds the replaced file's pages; a new one reads the copy.
                    db.RollBack()

                    ' The freshly copied file may carry the read-only flag again, so it is cleared
                    ' a second time.
                    If (IO.File.GetAttributes(DbFilePath) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                        IO.File.SetAttributes(DbFilePath, IO.FileAttributes.ReadOnly Xor IO.File.GetAttributes(DbFilePath))
                    End If
                End If
            End If

            ' Missing settings rows are seeded so that SaveSystemSetting, which only updates them,
            ' always finds a row. Colors are stored as decimal ARGB, for example FF0000FF becomes
            ' 4278190335 and FF000000 becomes 4278190080. Commit runs only when at least one row
            ' was inserted.
            If ret Then
                Dim commit As Boolean = False
                ' 設定が存在しなければ、デフォルトのデータを入れる
                If db.GetSystemDataRow(RSSBUTTON_FORECOLOR_ENABLED) Is Nothing Then
                    ' UInt32.MaxValue is FFFFFFFF, which UintToARGB splits into A, R, G and B all
                    ' equal to 255.
                    db.InsertSystemData(RSSBUTTON_FORECOLOR_ENABLED, UInt32.MaxValue.ToString)
                    commit = True
                End If

                If db.GetSystemDataRow(RSSBUTTON_BACKCOLOR_ENABLED) Is Nothing Then
                    db.InsertSystemData(RSSBUTTON_BACKCOLOR_ENABLED, UInteger.Parse("FF0000FF", Globalization.NumberStyles.HexNumber).ToString)
                    commit = True
                End If

                If db.GetSystemDataRow(RSSBUTTON_FORECOLOR_DISABLED) Is Nothing Then
                    db.InsertSystemData(RSSBUTTON_FORECOLOR_DISABLED, UInteger.Parse("FF000000", Globalization.NumberStyles.HexNumber).ToString)
                    commit = True
                End If

                If db.GetSystemDataRow(RSSBUTTON_BACKCOLOR_DISABLED) Is Nothing Then
                    db.InsertSystemData(RSSBUTTON_BACKCOLOR_DISABLED, UInteger.Parse("FFCCCCCC", Globalization.NumberStyles.HexNumber).ToString)
                    commit = True
                End If

                If db.GetSystemDataRow(RSSBUTTON_DISPLAYED) Is Nothing Then
                    db.InsertSystemData(RSSBUTTON_DISPLAYED, True.ToString)
                    commit = True
                End If

                If db.GetSystemDataRow(RSS_DISPLAY_COUNT) Is Nothing Then
                    db.InsertSystemData(RSS_DISPLAY_COUNT, 200.ToString)
                    commit = True
                End If

                If db.GetSystemDataRow(RSS_SAVE_COUNT) Is Nothing Then
                    db.InsertSystemData(RSS_SAVE_COUNT, 500.ToString)
                    commit = True
                End If

                If commit Then
                    db.Commit()
                End If

            End If
        End Using

        Return ret
    End Function

    ''' <summary>
    ''' アプリケーション一覧をロードする
    ''' </summary>
    Public Shared Function LoadApplicationList() As Entity.ApplicationListModel
        ' The RSS_NOTIFY row holds the enum's number as text, as written by SaveApplicationList. A
        ' missing or empty row falls back to Notification.None.
        Dim models As New Entity.ApplicationListModel

        Using db = New DbConnectionUtil
            ' 通知設定
            Dim notify As String = db.GetSystemDataRow(SYSTEM_DATA_RSS_NOTIFY)
            If String.IsNullOrEmpty(notify) Then
                models.RssNotify = Entity.IApplicationList.Notification.None
            Else
                models.RssNotify = notify
            End If

            ' アプリケーションの一覧
            Using app_rows = db.GetApplicationList
                For Each app_row In app_rows
                    ' Each row becomes one item model, copying the path along with the date and
                    ' user recorded when it was saved.
                    Dim model As New Entity.ApplicationItemModel With {
                        .Application_Path = app_row.APPLICATION_PATH,
                        .Insert_Date = app_row.INSERT_DATE,
                        .Insert_Uid = app_row.INSERT_UID
                        }
                    models.Add(model)
                Next
            End Using
        End Using
        Return models
    End Function

    ''' <summary>
    ''' アプリケーション一覧を保存する
    ''' </summary>
    ''' <param name="apps">アプリケーションの一覧</param>
    Public Shared Sub SaveApplicationList(ByVal apps As Entity.ApplicationListModel)
        ' A single timestamp is taken once, so every row written in this save shares the same
        ' INSERT_DATE.
        Dim InsertDate As DateTime = DateTime.Now

        Using db = New DbConnectionUtil()

            ' The table is emptied and then rebuilt from the model, so paths removed from the list
            ' disappear. The truncate, the notify setting and the inserts are all committed
            ' together at the end.
            db.TruncateApplicationList()

            ' The notify enum is stored as its integer text, for example "0", not as its name.
            SaveSystemData(db, SYSTEM_DATA_RSS_NOTIFY, CInt(apps.RssNotify).ToString)

            For Each app As Entity.IApplicationItem In apps
                ' The cast requires that every entry is an ApplicationItemModel. Any other
                ' IApplicationItem implementation raises InvalidCastException here.
                Dim model As Entity.ApplicationItemModel = CType(app, Entity.ApplicationItemModel)
                db.InsertApplicationList(model.Application_Path, InsertDate, My.User.Name)
            Next

            ' 変更をコミット
            db.Commit()
        End Using
    End Sub


    ''' <summary>
    ''' システムデータをクラスに読み込みます。
    ''' </summary>
    ''' <typeparam name="T">クラス型</typeparam>
    ''' <returns>システムデータが設定されたインスタンス</returns>
    Public Shared Function LoadSystemDataRows(Of T)() As T
        ' T needs a public parameterless constructor. Only properties declared on T's interfaces
        ' that carry SystemDataRowUseInterface are filled, and properties declared directly on the
        ' class are ignored.
        Dim setting As T = Activator.CreateInstance(Of T)()

        Using db = New DbConnectionUtil
            For Each c As Type In GetType(T).GetInterfaces
                If c.GetCustomAttribute(Of Model.AttributeModel.SystemDataRowUseInterface) IsNot Nothing Then
                    For Each p As Reflection.PropertyInfo In c.GetProperties
                        Dim a As Model.AttributeModel.DbSystemDataRowName = p.GetCustomAttribute(Of Model.AttributeModel.DbSystemDataRowName)
                        If TypeOf a Is Model.AttributeModel.DbSystemDataRowName Then
                            ' Each property marked with DbSystemDataRowName maps to the system
                            ' data row of that name. A missing or empty row sets the property to
                            ' Nothing, which becomes the default for a value type. Otherwise the
                            ' text is converted to the property's type, so "200" gives 200 for an
                            ' Integer property.
                            Dim value As String = db.GetSystemDataRow(a.RowName)
                            If String.IsNullOrEmpty(value) Then
                                p.SetValue(setting, Nothing)
                            Else
                                Dim v As Object = Convert.ChangeType(value, p.PropertyType)
                                p.SetValue(setting, v)
                            End If
                        End If
                    Next
                End If
            Next
        End Using

        Return setting
    End Function

    ''' <summary>
    ''' This mirrors LoadSystemDataRows, walking the same marked interfaces and properties and
    ''' upserting one row per property. It commits once after each marked interface.
    ''' </summary>
    Public Shared Sub SaveSystemDataRows(Of T)(ByVal model As T)
        Using db = New DbConnectionUtil
            For Each c As Type In GetType(T).GetInterfaces
                If c.GetCustomAttribute(Of Model.AttributeModel.SystemDataRowUseInterface) IsNot Nothing Then
                    For Each p As Reflection.PropertyInfo In c.GetProperties
                        Dim a As Model.AttributeModel.DbSystemDataRowName = p.GetCustomAttribute(Of Model.AttributeModel.DbSystemDataRowName)
                        If TypeOf a Is Model.AttributeModel.DbSystemDataRowName Then
                            ' The property value is converted to text. Nothing or empty text is
                            ' stored as String.Empty, which LoadSystemDataRows reads back as
                            ' Nothing.
                            Dim value As String = p.GetValue(model)
                            If String.IsNullOrEmpty(value) Then
                                SaveSystemData(db, a.RowName, String.Empty)
                            Else
                                SaveSystemData(db, a.RowName, value)
                            End If
                        End If
                    Next
                    db.Commit()
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' This is an upsert: an existing row is updated, and otherwise a new one is inserted. Changes
    ''' stay uncommitted until the caller commits.
    ''' </summary>
    Private Shared Sub SaveSystemData(ByVal db As DbConnectionUtil, ByVal name As String, ByVal value As String)
        If db.GetSystemDataRow(name) IsNot Nothing Then
            db.UpdateSystemData(name, value)
        Else
            db.InsertSystemData(name, value)
        End If
    End Sub

    Public Shared Sub SaveRssService(ByVal model As IRssService)
        Dim Current As DateTime
        Using db = New DbConnectionUtil
            ' Saving an existing service deletes its keyword items, then its keywords, then the
            ' service row, and inserts everything again. Children are removed before their parent,
            ' all by the service's id, so keywords that were dropped from the model go too.
            If Not Guid.Empty.Equals(model.RSS_ID) Then
                ' The delete order runs from keyword items to keywords to the service row.
                db.DeleteRSS_Keyword_Item(model.RSS_ID)
                db.DeleteRSS_Keyword(model.RSS_ID)
                db.DeleteRss_Service(model.RSS_ID)
            End If

            ' One timestamp serves as both the insert and the update date for every row written by
            ' this save.
            Current = Now
            If Guid.Empty.Equals(model.RSS_ID) Then
                ' A new service gets a fresh Guid. It is written back into the caller's model, so
                ' the caller sees the assigned id after the save.
                model.RSS_ID = Guid.NewGuid
            End If

            With model
                ' A Nothing comment or image URL is stored as an empty string, and missing image
                ' data is stored as a one-byte array by the overload below.
                db.InsertRss_Service(.RSS_ID,
                                     .RSS_NAME,
                                     .RSS_URL,
                                     .ENABELED,
                                     ReplaceNothingToEmpty(.COMMENT),
                                     .RSS_SERVICE_PRIORITY,
                                     .UPDATE_INTERVAL,
                                     .ITEM_TYPE,
                                     ReplaceNothingToEmpty(.IMAGE_URL),
                                     ReplaceNothingToEmpty(.IMAGE_DATA),
                                     Current,
                                     My.User.Name,
                                     Current,
                                     My.User.Name)
            End With

            For Each keyword As RssServiceKeywordModel In model.Keywords
                ' A keyword without ids inherits the service's RSS_ID and gets a new KEYWORD_ID,
                ' and both are written back into the keyword model.
                If Guid.Empty.Equals(keyword.RSS_ID) Then
                    keyword.RSS_ID = model.RSS_ID
                End If

                If Guid.Empty.Equals(keyword.KEYWORD_ID) Then
                    keyword.KEYWORD_ID = Guid.NewGuid
                End If

                With keyword
                    db.InsertRSS_Keyword(
                        .RSS_ID,
                        .KEYWORD_ID,
                        .ENABELED,
                        .COMMENT,
                        .KEYWORD_PRIORITY,
                        Current,
                        My.User.Name,
                        Current,
                        My.User.Name
                    )
                End With

                ' Each keyword carries exactly one item. It gets the parent ids if its own are
                ' empty, and its sequence is forced to 0, which is the single row LoadRssService
                ' reads back.
                Dim keywordItem As IRssServiceKeywordItem = keyword.KeywordItem
                If Guid.Empty.Equals(keywordItem.RSS_ID) Then
                    keywordItem.RSS_ID = model.RSS_ID
                End If

                If Guid.Empty.Equals(keywordItem.KEYWORD_ID) Then
                    keywordItem.KEYWORD_ID = keyword.KEYWORD_ID
                End If

                keywordItem.KEYWORD_SEQ = 0

                With keywordItem
                    db.InsertRSS_Keyword_Item(.RSS_ID, .KEYWORD_ID, .KEYWORD_SEQ, .KEYWORD_TEXT, Current, My.User.Name, Current, My.User.Name)
                End With
            Next

            ' The deletes and all the inserts are committed together.
            db.Commit()
        End Using
    End Sub

    Public Shared Sub DeleteRssService(ByVal model As IRssService)
        Using db = New DbConnectionUtil
            ' Keyword items and keywords are removed first, then the service's stored items, then
            ' the service row itself. A model whose RSS_ID is empty deletes nothing, but Commit
            ' still runs.
            If Not Guid.Empty.Equals(model.RSS_ID) Then
                For Each keyword As RssServiceKeywordModel In model.Keywords
                    Dim keywordItem As Model.Entity.IRssServiceKeywordItem = keyword.KeywordItem
                    db.DeleteRSS_Keyword_Item(keywordItem.RSS_ID)
                    db.DeleteRSS_Keyword(keyword.RSS_ID)
                Next
                db.DeleteRSS_Item_Store(model.RSS_ID)
                db.DeleteRss_Service(model.RSS_ID)
            End If
            db.Commit()
        End Using
    End Sub


    ''' <summary>
    ''' RSS サービス情報の一覧をロードする
    ''' </summary>
    Public Shared Function LoadRssService() As ObjectModel.ObservableCollection(Of IRssService)
        Dim models As ObjectModel.ObservableCollection(Of IRssService) = Nothing

        Using db = New DbConnectionUtil
            ' RSS サービスの一覧
            models = db.SelectRss_Service()
            For Each model As IRssService In models
                ' Each service is filled with its keywords, and each keyword takes only the first
                ' row of its keyword items. This matches the single sequence-0 row written by
                ' SaveRssService.
                model.Keywords = db.SelectRss_Service_Keyword(model.RSS_ID)
                For Each keyword As IRssServiceKeyword In model.Keywords
                    keyword.KeywordItem = db.SelectRss_Service_KeywordItem(keyword.RSS_ID, keyword.KEYWORD_ID)(0)
                Next
            Next
        End Using
        Return models
    End Function

    ''' <summary>
    ''' ItemStore（最新取得データ）を保存する
    ''' </summary>
    ''' <param name="models">オブジェクトの一覧</param>
    Public Shared Function SaveRssItems(ByVal models As List(Of IRssItemStore), ByVal InsertDate As DateTime) As List(Of IRssItemStock)
        Dim ret As List(Of IRssItemStock) = New List(Of IRssItemStock)
        ' システム設定情報
        Dim setting As SettingModel = LoadSystemSetting()
        Using db = New DbConnectionUtil
            For Each Item As IRssItemStore In models
                ' UNIQUE_ITEM_ID、RSS_IDで検索して、見つからなかったときだけ処理
                If db.CountUniqItemId(Item.RSS_ID, Item.UNIQUE_ITEM_ID) = 0 Then
                    With Item
                        db.InsertRSS_Item_Store(.RSS_ID,
                                                .ITEM_ID,
                                                .UNIQUE_ITEM_ID,
                                                .TITLE,
                                                .URL,
                                                .IMAGE_URL,
                                                .DESCRIPTION,
                                                .DISPLAYED,
                                                .READED,
                                                .REMOVED,
                                                InsertDate,
                                                My.User.Name,
                                                InsertDate,
                                                My.User.Name)
                    End With
                    '   古いデータを削除
                    Dim ItemStoreList As List(Of IRssItemStore) = db.SelectRss_Item_Store(Item.RSS_ID)
                    ' Rows at an index of RssSaveCount or higher are deleted, working backwards.
                    ' With 503 stored rows and a limit of 500, indexes 502, 501 and 500 go. When
                    ' the count does not exceed the limit, the loop does not run.
                    For delCount As Integer = ItemStoreList.Count - 1 To setting.RssSaveCount Step -1
                        db.DeleteRSS_Item_Store(ItemStoreList(delCount).RSS_ID, ItemStoreList(delCount).ITEM_ID)
                    Next

                    ' The caller's item gets the same dates as the row just inserted, so the
                    ' returned list matches what was stored.
                    Item.INSERT_DATE = InsertDate
                    Item.UPDATE_DATE = InsertDate

                    ' 挿入したものを返す
                    ret.Add(Item)
                End If
            Next
            ' All inserts and trims in the batch are committed together.
            db.Commit()
        End Using
        Return ret
    End Function
    ''' <summary>
    ''' 保存されているItemデータをRSS_IDをキーに検索する
    ''' </summary>
    ''' <param name="rss_id">検索キー</param>
    ''' <returns>結果</returns>
    Public Shared Function LoadRssItems(ByVal rss_id As Guid) As List(Of IRssItemStore)
        Dim ItemStores As List(Of IRssItemStore)

        Using db = New DbConnectionUtil
            ItemStores = db.SelectRss_Item_Store(rss_id)
        End Using

        Return ItemStores
    End Function

    ''' <summary>
    ''' 保存されているItemデータをRSS_IDをキーに削除する
    ''' </summary>
    ''' <param name="rss_id">キー</param>
    Public Shared Sub DeleteRssItemByRss_ID(ByVal rss_id As Guid)
        Using db = New DbConnectionUtil
            db.DeleteRSS_Item_Store(rss_id)
            db.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' ItemStoreをアップデートします
    ''' </summary>
    Public Shared Sub UpdateRssStoreReaded(ByVal models As Collections.Generic.IList(Of IRssItemStore))
        Using db = New DbConnectionUtil
            For Each model As IRssItemStore In models
                ' Only the READED flag is written, for the row matching both RSS_ID and ITEM_ID.
                ' Every update is committed together at the end.
                db.UpdateRSS_Item_StoreReaded(model.RSS_ID, model.ITEM_ID, model.READED)
            Next
            db.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' ItemStoreをアップデートします
    ''' </summary>
    Public Shared Sub UpdateRssStoreRemoved(ByVal models As Collections.Generic.IList(Of IRssItemStore))
        Using db = New DbConnectionUtil
            For Each model As IRssItemStore In models
                ' Only the REMOVED flag is written, for the row matching both RSS_ID and ITEM_ID.
                ' Every update is committed together at the end.
                db.UpdateRSS_Item_StoreRemoved(model.RSS_ID, model.ITEM_ID, model.REMOVED)
            Next
            db.Commit()
        End Using
    End Sub
    ''' <summary>
    ''' ItemStockを保存します。
    ''' </summary>
    ''' <param name="models">挿入するオブジェクトの一覧</param>
    Public Shared Sub SaveRssItemStock(ByVal models As List(Of IRssItemStock))
        Using db = New DbConnectionUtil
            For Each stock As IRssItemStock In models
                ' Each stock entry records only the RSS_ID and ITEM_ID pair of an item.
                db.InsertRSS_ITEM_STOCK(stock.RSS_ID, stock.ITEM_ID)
            Next
            db.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' ItemStockをロードする
    ''' </summary>
    ''' <returns>オブジェクトのコレクション</returns>
    Public Shared Function LoadRssItemStocks() As List(Of IRssItemStock)
        Using db = New DbConnectionUtil
            ' Returning from inside the Using block still disposes the connection after the list
            ' has been read.
            Return db.SelectRSS_ITEM_STOCK()
        End Using
    End Function

    ''' <summary>
    ''' システム設定を保存する
    ''' </summary>
    ''' <param name="model">システム設定モデル</param>
    Public Shared Sub SaveSystemSetting(ByVal model As Model.Setting.SettingModel)
        Using db = New DbConnectionUtil

            ' The language row is upserted because DbInitialize does not seed it. The remaining
            ' rows are only updated, relying on DbInitialize having inserted them.
            If db.GetSystemDataRow(SYSTEM_DATA_LANGUAGE) Is Nothing Then
                db.InsertSystemData(SYSTEM_DATA_LANGUAGE, model.LanguageFile)
            Else
                db.UpdateSystemData(SYSTEM_DATA_LANGUAGE, model.LanguageFile)
            End If

            Dim str As String = Nothing
            ' The packed color is turned into text, and the TryParse check lets only a valid
            ' UInt32 string through before the row is updated.
            str = ColorToUint(model.RssButtonForeGroundColorEnabled)
            If UInteger.TryParse(str, 0) Then
                db.UpdateSystemData(RSSBUTTON_FORECOLOR_ENABLED, str)
            End If

            str = ColorToUint(model.RssButtonBackGroundColorEnabled)
            If UInteger.TryParse(str, 0) Then
                db.UpdateSystemData(RSSBUTTON_BACKCOLOR_ENABLED, str)
            End If

            str = ColorToUint(model.RssButtonForeGroundColorDisabled)
            If UInteger.TryParse(str, 0) Then
                db.UpdateSystemData(RSSBUTTON_FORECOLOR_DISABLED, str)
            End If

            str = ColorToUint(model.RssButtonBackGroundColorDisabled)
            If UInteger.TryParse(str, 0) Then
                db.UpdateSystemData(RSSBUTTON_BACKCOLOR_DISABLED, str)
            End If

            str = model.RssButtonDisplayed
            ' A value is written only when it parses, "True" or "False" for the flag and an
            ' integer for the counts. Any other value leaves the stored row unchanged.
            If Boolean.TryParse(str, False) Then
                db.UpdateSystemData(RSSBUTTON_DISPLAYED, str)
            End If

            str = model.RssDisplayCount
            If Integer.TryParse(str, 0) Then
                db.UpdateSystemData(RSS_DISPLAY_COUNT, str)
            End If

            str = model.RssSaveCount
            If Integer.TryParse(str, 0) Then
                db.UpdateSystemData(RSS_SAVE_COUNT, str)
            End If
            db.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' システム設定をロードする
    ''' </summary>
    ''' <returns>システム設定モデル</returns>
    Public Shared Function LoadSystemSetting() As Model.Setting.SettingModel
        Dim str As String = Nothing
        Dim model As New Model.Setting.SettingModel
        Using db = New DbConnectionUtil
            ' This is Nothing when the language row has never been saved.
            model.LanguageFile = db.GetSystemDataRow(SYSTEM_DATA_LANGUAGE)

            ' When a row is missing or not a valid UInt32, the corresponding color keeps the
            ' SettingModel default. Otherwise the number is split into its bytes, so 4278190335
            ' becomes A=255, R=0, G=0, B=255.
            str = db.GetSystemDataRow(RSSBUTTON_FORECOLOR_ENABLED)
            If UInteger.TryParse(str, 0) Then
                Dim A As Byte
                Dim R As Byte
                Dim G As Byte
                Dim B As Byte
                UintToARGB(CUInt(str), A, R, G, B)
                model.RssButtonForeGroundColorEnabled = Color.FromArgb(A, R, G, B)
            End If

            str = db.GetSystemDataRow(RSSBUTTON_BACKCOLOR_ENABLED)
            If UInteger.TryParse(str, 0) Then
                Dim A As Byte
                Dim R As Byte
                Dim G As Byte
                Dim B As Byte
                UintToARGB(CUInt(str), A, R, G, B)
                model.RssButtonBackGroundColorEnabled = Color.FromArgb(A, R, G, B)
            End If

            str = db.GetSystemDataRow(RSSBUTTON_FORECOLOR_DISABLED)
            If UInteger.TryParse(str, 0) Then
                Dim A As Byte
                Dim R As Byte
                Dim G As Byte
                Dim B As Byte
                UintToARGB(CUInt(str), A, R, G, B)
                model.RssButtonForeGroundColorDisabled = Color.FromArgb(A, R, G, B)
            End If

            str = db.GetSystemDataRow(RSSBUTTON_BACKCOLOR_DISABLED)
            If UInteger.TryParse(str, 0) Then
                Dim A As Byte
                Dim R As Byte
                Dim G As Byte
                Dim B As Byte
                UintToARGB(CUInt(str), A, R, G, B)
                model.RssButtonBackGroundColorDisabled = Color.FromArgb(A, R, G, B)
            End If

            str = db.GetSystemDataRow(RSSBUTTON_DISPLAYED)
            ' Unparsable or missing flag and count rows also leave the model's defaults in place.
            If Boolean.TryParse(str, False) Then
                model.RssButtonDisplayed = str
            End If

            str = db.GetSystemDataRow(RSS_DISPLAY_COUNT)
            If Integer.TryParse(str, 0) Then
                model.RssDisplayCount = str
            End If

            str = db.GetSystemDataRow(RSS_SAVE_COUNT)
            If Integer.TryParse(str, 0) Then
                model.RssSaveCount = str
            End If
        End Using
        Return model
    End Function

    ''' <summary>
    ''' ItemStockを全件削除する
    ''' </summary>
    Public Shared Sub DeleteRssItemStocks()
        Using db = New DbConnectionUtil
            db.DeleteRSS_ITEM_STOCK()
            db.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' RSS記事データの読んでいない件数を取得する
    ''' </summary>
    ''' <returns>結果の一覧</returns>
    Public Shared Function LoadItemStoreCount() As ObjectModel.ObservableCollection(Of IRssItemStoreCount)
        Dim ItemCounts As List(Of IRssItemStoreCount) = Nothing
        Using db = New DbConnectionUtil
            ' The view supplies one entry per service, and its COUNT values are replaced below.
            ItemCounts = db.SelectView_Item_Store_Count()
        End Using
        ' After the connection is closed, each COUNT is recomputed as the number of items
        ' RssCommonUtil.GetRssItems returns for that service with READED False. For example, 5
        ' items with 2 read give 3.
        For Each itemCount As IRssItemStoreCount In ItemCounts
            Dim count As Integer = 0
            For Each item As IRssItemStore In RssCommonUtil.GetRssItems(itemCount.RSS_ID)
                If Not item.READED Then
                    count += 1
                End If
            Next
            itemCount.COUNT = count
        Next
        Return New ObjectModel.ObservableCollection(Of IRssItemStoreCount)(ItemCounts)
    End Function

    ''' <summary>
    ''' デフォルト値の文字列を返す
    ''' </summary>
    ''' <param name="value">文字列</param>
    ''' <returns>結果</returns>
    Private Shared Function ReplaceNothingToEmpty(ByVal value As String) As String
        If value Is Nothing Then
            Return String.Empty
        Else
            Return value
        End If
    End Function

    ''' <summary>
    ''' デフォルト値のbyte配列を返す
    ''' </summary>
    ''' <param name="values">配列</param>
    ''' <returns>結果</returns>
    Private Shared Function ReplaceNothingToEmpty(ByVal values As Byte()) As Byte()
        ' Nothing or an empty array both become New Byte(0) {}, which in VB is a one-element array
        ' holding 0, so the stored value is never zero-length.
        If values Is Nothing OrElse values.Length = 0 Then
            Return New Byte(0) {}
        Else
            Return values
        End If
    End Function

    ''' <summary>
    ''' 色を数値に変換する
    ''' </summary>
    ''' <param name="c">色</param>
    ''' <returns>数値</returns>
    Private Shared Function ColorToUint(ByVal c As Color) As UInt32
        ' Nothing for a UInt32 is 0. Each channel is shifted by multiplying by a power of two
        ' (2^24, 2^16, 2^8), so A=255, R=0, G=0, B=255 gives 4278190080 + 255 = 4278190335.
        Dim Value As UInt32 = Nothing
        Value += c.A * 16777216.0
        Value += c.R * 65536.0
        Value += c.G * 256.0
        Value += c.B
        Return Value
    End Function

    ''' <summary>
    ''' 数値を、ARGBの各値に変換する
    ''' </summary>
    ''' <param name="u">数値</param>
    Private Shared Sub UintToARGB(ByVal u As UInt32, ByRef a As Byte, ByRef r As Byte, ByRef g As Byte, ByRef b As Byte)
        ' The L suffix makes each mask a Long. Without it, &HFF000000 would be the negative
        ' Integer -16777216. Masking and then dividing recovers each byte, so 4278190335 gives
        ' a=255, r=0, g=0, b=255.
        a = Math.Truncate(u And &HFF000000L) / 16777216.0
        r = Math.Truncate(u And &HFF0000L) / 65536.0
        g = Math.Truncate(u And &HFF00L) / 256.0
        b = Math.Truncate(u And &HFFL)
    End Sub

End Class
End Namespace
