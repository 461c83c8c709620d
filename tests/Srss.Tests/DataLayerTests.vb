Imports Srss.DataSet
Imports Srss.Model.AttributeModel
Imports Srss.Model.Entity
Imports Srss.Util
Imports Xunit

''' <summary>
''' DbUtil and DbConnectionUtil against a copy of the shipped RssDB.db.
''' </summary>
Public Class DataLayerTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts from a newly copied
    ''' database.
    ''' </summary>
    Public Sub New()
        TestDb.Fresh()
    End Sub

    ''' <summary>
    ''' This builds an unsaved, enabled feed of type RSS with an interval of 600, a loopback URL
    ''' ending in the name, and one keyword entry per given text. RSS_ID is left unset so
    ''' SaveRssService must assign it. MvvmTests reuses this helper.
    ''' </summary>
    Friend Shared Function NewService(name As String, ParamArray keywords() As String) As RssServiceModel
        Return New RssServiceModel With {
            .RSS_NAME = name, .RSS_URL = "http://127.0.0.1/" & name, .ENABELED = True, .UPDATE_INTERVAL = 600, .ITEM_TYPE = "RSS",
            .Keywords = keywords.Select(Function(k) CType(New RssServiceKeywordModel With {
                .COMMENT = String.Empty, .KeywordItem = New RssServiceKeywordItemModel With {.KEYWORD_TEXT = k}}, IRssServiceKeyword)).ToList()}
    End Function

    <Fact>
    Public Sub FeedWithKeywordsIsSavedChangedAndDeleted()
        Dim feed = NewService("news", "rain", "snow")
        Dim other = NewService("other")
        DbUtil.SaveRssService(feed)
        DbUtil.SaveRssService(other)
        ' The save writes the new id back into the model; the loads below depend on this.
        Assert.NotEqual(Guid.Empty, feed.RSS_ID)

        Dim loaded = DbUtil.LoadRssService().Single(Function(s) s.RSS_ID = feed.RSS_ID)
        Assert.Equal({"news", "http://127.0.0.1/news", "RSS"}, {loaded.RSS_NAME, loaded.RSS_URL, loaded.ITEM_TYPE})
        Assert.Equal(600L, loaded.UPDATE_INTERVAL)
        Assert.True(loaded.ENABELED)
        ' The texts are sorted before comparing because the load order of keywords is not part of
        ' what is checked.
        Assert.Equal({"rain", "snow"}, loaded.Keywords.Select(Function(k) k.KeywordItem.KEYWORD_TEXT).OrderBy(Function(t) t))
        ' After loading, each keyword link and its keyword item carry the same KEYWORD_ID.
        Assert.All(loaded.Keywords, Sub(k) Assert.Equal(k.KEYWORD_ID, k.KeywordItem.KEYWORD_ID))

        ' A second save replaces the feed and its keywords, dropped keywords included.
        feed.RSS_NAME = "renamed"
        ' The replacement keywords come from a throwaway model and have no ids yet, so the save
        ' must insert them.
        feed.Keywords = NewService("x", "hail").Keywords
        DbUtil.SaveRssService(feed)
        loaded = DbUtil.LoadRssService().Single(Function(s) s.RSS_ID = feed.RSS_ID)
        Assert.Equal("renamed", loaded.RSS_NAME)
        Assert.Equal({"hail"}, loaded.Keywords.Select(Function(k) k.KeywordItem.KEYWORD_TEXT))

        DbUtil.DeleteRssService(feed)
        ' Only the deleted feed is gone. The equality also requires that the fresh database holds
        ' no feeds of its own.
        Assert.Equal({other.RSS_ID}, DbUtil.LoadRssService().Select(Function(s) s.RSS_ID))
    End Sub

    <Fact>
    Public Sub ApplicationListIsSavedWithItsNotificationMode()
        ' The list is saved, then saved again with the first path removed. The reload holding a
        ' single entry shows that a save replaces the stored list rather than appending to it.
        Dim apps As New ApplicationListModel With {.RssNotify = IApplicationList.Notification.Notify}
        apps.Add(New ApplicationItemModel With {.Application_Path = "/opt/game/Game.exe"})
        apps.Add(New ApplicationItemModel With {.Application_Path = "/opt/video/Player.exe"})
        DbUtil.SaveApplicationList(apps)
        apps.RemoveAt(0)
        DbUtil.SaveApplicationList(apps)

        Dim loaded = DbUtil.LoadApplicationList()
        Assert.Equal(IApplicationList.Notification.Notify, loaded.RssNotify)
        ' The indexer matches the path without regard to case, yet the stored path keeps its
        ' original casing.
        Assert.Equal("/opt/video/Player.exe", loaded("/OPT/VIDEO/player.exe").Application_Path)
        Assert.Single(loaded)
    End Sub

    <Fact>
    Public Sub ItemStockIsSavedLoadedAndCleared()
        ' Three stock rows with random ids; both id columns are compared after sorting because the
        ' load order is not asserted.
        Dim stocks = Enumerable.Range(0, 3).Select(Function(i) CType(New RssItemStockModel With {.RSS_ID = Guid.NewGuid, .ITEM_ID = Guid.NewGuid}, IRssItemStock)).ToList()
        DbUtil.SaveRssItemStock(stocks)
        Dim loaded = DbUtil.LoadRssItemStocks()
        Assert.Equal(stocks.Select(Function(s) s.ITEM_ID).OrderBy(Function(g) g), loaded.Select(Function(s) s.ITEM_ID).OrderBy(Function(g) g))
        Assert.Equal(stocks.Select(Function(s) s.RSS_ID).OrderBy(Function(g) g), loaded.Select(Function(s) s.RSS_ID).OrderBy(Function(g) g))
        ' After the delete, no stock rows remain.
        DbUtil.DeleteRssItemStocks()
        Assert.Empty(DbUtil.LoadRssItemStocks())
    End Sub

    ''' <summary>
    ''' Inserts one stored item directly, with its title and unique id both set to uniqueId and the
    ''' same date for insert and update. The returned model holds only what the later updates need.
    ''' The caller decides whether to commit.
    ''' </summary>
    Private Shared Function StoreItem(db As DbConnectionUtil, rssId As Guid, uniqueId As String, inserted As Date) As RssItemStoreModel
        Dim item As New RssItemStoreModel With {.RSS_ID = rssId, .ITEM_ID = Guid.NewGuid, .UNIQUE_ITEM_ID = uniqueId, .TITLE = uniqueId}
        db.InsertRSS_Item_Store(item.RSS_ID, item.ITEM_ID, uniqueId, uniqueId, "http://127.0.0.1/" & uniqueId, String.Empty, String.Empty,
                                True, False, False, inserted, "test", inserted, "test")
        Return item
    End Function

    <Fact>
    Public Sub ItemsAreMarkedReadRemovedAndListedNewestFirst()
        Dim rssId = Guid.NewGuid
        Dim items As New List(Of IRssItemStore)
        ' Three rows for this feed are written out of date order, plus one row for another feed
        ' that LoadRssItems must leave out; all four are committed together.
        Using db As New DbConnectionUtil
            items.Add(StoreItem(db, rssId, "old", #2026-01-01 10:00:00#))
            items.Add(StoreItem(db, rssId, "new", #2026-03-01 10:00:00#))
            items.Add(StoreItem(db, rssId, "middle", #2026-02-01 10:00:00#))
            StoreItem(db, Guid.NewGuid, "other feed", #2026-02-01 10:00:00#)
            db.Commit()
        End Using

        ' "old" is marked read and "middle" is marked removed.
        items(0).READED = True
        DbUtil.UpdateRssStoreReaded({items(0)})
        items(2).REMOVED = True
        DbUtil.UpdateRssStoreRemoved({items(2)})

        ' With "middle" removed and the other feed excluded, the rows come newest first: "new"
        ' (March) and then "old" (January). Only "old" is read.
        Dim loaded = DbUtil.LoadRssItems(rssId)
        Assert.Equal({"new", "old"}, loaded.Select(Function(i) i.UNIQUE_ITEM_ID))
        Assert.Equal({False, True}, loaded.Select(Function(i) i.READED))
        ' The insert date comes back unchanged.
        Assert.Equal(#2026-03-01 10:00:00#, loaded(0).INSERT_DATE)
    End Sub

    <Fact>
    Public Sub UniqueItemIdIsCountedPerFeed()
        Dim rssId = Guid.NewGuid
        Using db As New DbConnectionUtil
            StoreItem(db, rssId, "a", Now)
            StoreItem(db, Guid.NewGuid, "b", Now)
            ' The count is per feed: "b" exists, but under another feed id, so it counts 0. The
            ' uncommitted rows are counted on this same connection.
            Assert.Equal(1, db.CountUniqItemId(rssId, "a"))
            Assert.Equal(0, db.CountUniqItemId(rssId, "b"))
        End Using
    End Sub

    ''' <summary>
    ''' The counts view: one row per feed, unread and not removed items only.
    ''' </summary>
    <Fact>
    Public Sub CountsViewCountsUnreadItemsPerFeed()
        ' "empty" gets no items but must still appear in the view with a count of 0.
        Dim feed = NewService("counted")
        Dim empty = NewService("empty")
        DbUtil.SaveRssService(feed)
        DbUtil.SaveRssService(empty)
        Dim items As New List(Of IRssItemStore)
        Using db As New DbConnectionUtil
            For Each id In {"a", "b", "c"}
                items.Add(StoreItem(db, feed.RSS_ID, id, Now))
            Next
            db.Commit()
        End Using
        ' "a" is read and "b" is removed, so only "c" counts, which gives 1.
        items(0).READED = True
        DbUtil.UpdateRssStoreReaded({items(0)})
        items(1).REMOVED = True
        DbUtil.UpdateRssStoreRemoved({items(1)})

        Using db As New DbConnectionUtil
            Dim counts = db.SelectView_Item_Store_Count().ToDictionary(Function(c) c.RSS_ID)
            ' There is one row per saved feed; two rows are expected only because the fresh
            ' database holds no other feeds.
            Assert.Equal(2, counts.Count)
            Assert.Equal("counted", counts(feed.RSS_ID).RSS_NAME)
            Assert.Equal(1, counts(feed.RSS_ID).COUNT)
            Assert.Equal(0, counts(empty.RSS_ID).COUNT)
        End Using
    End Sub

    <Fact>
    Public Sub SystemDataRowsRoundTrip()
        ' Empty is saved as Nothing. It loads back as Nothing, while its stored row reads as an
        ' empty string through GetSystemDataRow.
        DbUtil.SaveSystemDataRows(New SampleRows With {.Proxy = "127.0.0.1:8080", .Empty = Nothing})
        Dim loaded = DbUtil.LoadSystemDataRows(Of SampleRows)()
        Assert.Equal("127.0.0.1:8080", loaded.Proxy)
        Assert.Null(loaded.Empty)
        ' NotMapped has no row of its own, so the load leaves the value set by the initializer.
        Assert.Equal("constructor", loaded.NotMapped)
        Using db As New DbConnectionUtil
            Assert.Equal(String.Empty, db.GetSystemDataRow("TEST_EMPTY"))
            ' The lookup by row name does not find the lower-case name, so it returns Nothing.
            Assert.Null(db.GetSystemDataRow("test_proxy"))
        End Using
    End Sub
End Class

''' <summary>
''' The row names sit on the interface's properties; SampleRows declares none of its own and still
''' round-trips through them.
''' </summary>
<SystemDataRowUseInterface>
Public Interface ISampleRows
    <DbSystemDataRowName("TEST_PROXY")>
    Property Proxy As String
    <DbSystemDataRowName("TEST_EMPTY")>
    Property Empty As String
End Interface

''' <summary>
''' NotMapped is outside ISampleRows, so no stored row backs it.
''' </summary>
Public Class SampleRows
    Implements ISampleRows
    Public Property Proxy As String Implements ISampleRows.Proxy
    Public Property Empty As String Implements ISampleRows.Empty
    Public Property NotMapped As String = "constructor"
End Class
