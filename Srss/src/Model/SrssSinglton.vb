' Process-wide object that loads the RSS service list and the application list through DbUtil,
' then gives each service its own DispatcherTimer that polls the feed every UPDATE_INTERVAL
' seconds. Each tick parses the feed into RssItemStoreModel records, saves them with
' DbUtil.SaveRssItems, records the time in RssUpdateDate and raises UpdateItems. When any process
' from BlackApplications is running, the returned new items go to stock storage. Otherwise,
' stocked items are merged in, the stock is cleared and NewItems is raised. Timers are kept in
' _timers by RSS_ID so they can be stopped and rebuilt, and GetInstance creates the single
' instance on first use.
Imports System
Imports System.Collections.ObjectModel
Imports Srss.Model.Entity
Imports Srss.Util
Imports System.Diagnostics
Imports System.IO
Imports Suyati.FeedAggreagator

Namespace Model
Public Class SrssSinglton
    ''' <summary>
    ''' Raised with this tick's new items plus every earlier stocked item, and only on ticks where
    ''' no listed application is running.
    ''' </summary>
    Public Event NewItems As EventHandler(Of Srss.Model.EventArg.RssStockEventArgs)
    ''' <summary>
    ''' Raised after every tick that loads and saves successfully, whether or not a listed
    ''' application is running.
    ''' </summary>
    Public Event UpdateItems As EventHandler(Of Srss.Model.EventArg.RssUpdateEventArgs)
    Private Shared _instance As SrssSinglton

    ''' <summary>
    ''' Keeps each timer together with the exact delegate added to its Tick event. RemoveHandler
    ''' needs that same delegate instance to detach the lambda.
    ''' </summary>
    Private Class TimerAndDelegate
        Public Property Timer As System.Windows.Threading.DispatcherTimer
        Public Property Tick As EventHandler
    End Class
    Public Property RssService As ObservableCollection(Of IRssService)
    Public Property BlackApplications As ApplicationListModel
    ''' <summary>
    ''' Time of the last successful poll per RSS_ID. It is written only from tick handlers, so a
    ''' service that has not polled yet has no entry.
    ''' </summary>
    Public Property RssUpdateDate As New Dictionary(Of Guid, DateTime)
    ''' <summary>
    ''' Holds one entry per service with a live timer. AddRssService uses key presence to avoid
    ''' starting a second timer for a service.
    ''' </summary>
    Private _timers As New Dictionary(Of Guid, TimerAndDelegate)

    ''' <summary>
    ''' The order matters: AddRssService iterates RssService, which SettingsLoad fills.
    ''' </summary>
    Private Sub New()
        SettingsLoad()
        AddRssService()
    End Sub

    ''' <summary>
    ''' Replaces both collections but leaves _timers as it is. Calling AddRssService afterward
    ''' starts timers only for services whose RSS_ID has none yet.
    ''' </summary>
    Public Sub SettingsLoad()
        BlackApplications = DbUtil.LoadApplicationList
        RssService = DbUtil.LoadRssService

    End Sub

    ''' <summary>
    ''' Services that already have a timer keep it unchanged, including its interval and the service
    ''' object its handler captured.
    ''' </summary>
    Public Sub AddRssService()
        For Each service As IRssService In RssService
            If _timers.ContainsKey(service.RSS_ID) = False Then
                SettingRssItem(service.RSS_ID)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds a service's timer so a changed URL or interval takes effect. rss_id must already
    ''' have a timer, or RemoveRssService throws. If no service in RssService matches, no new timer
    ''' is created.
    ''' </summary>
    Public Sub UpdateRssService(rss_id As Guid)
        RemoveRssService(rss_id)
        SettingRssItem(rss_id)
    End Sub

    ''' <summary>
    ''' The indexer throws KeyNotFoundException for an rss_id without a timer. The timer is disabled
    ''' and its handler detached before the entry is dropped, so no further ticks reach this
    ''' service.
    ''' </summary>
    Public Sub RemoveRssService(rss_id As Guid)
        With _timers(rss_id)
            .Timer.IsEnabled = False
            RemoveHandler .Timer.Tick, .Tick
        End With
        _timers.Remove(rss_id)
    End Sub

    ''' <summary>
    ''' Writes every service and then the application list back through DbUtil.
    ''' </summary>
    Public Sub SettingsSave()
        For Each service As IRssService In RssService
            DbUtil.SaveRssService(service)
        Next
        DbUtil.SaveApplicationList(BlackApplications)
    End Sub

    ''' <summary>
    ''' Creates a timer for each service whose RSS_ID matches. A second service with the same RSS_ID
    ''' would make _timers.Add throw ArgumentException.
    ''' </summary>
    Private Sub SettingRssItem(rss_id As Guid)
        For Each service As IRssService In RssService
            If service.RSS_ID.Equals(rss_id) Then
                ' A DispatcherTimer raises Tick on the dispatcher of the thread that created it.
                ' The tick handler and the events it raises therefore run on that thread.
                Dim timer As New System.Windows.Threading.DispatcherTimer(System.Windows.Threading.DispatcherPriority.Normal) With {.IsEnabled = True}
                Dim tickEvent As EventHandler = New EventHandler(
                            Sub(sender, e)
                                ' A fresh list is built on each tick, so items never carry over
                                ' between polls.
                                Dim itemStoreList As New List(Of IRssItemStore)
                                ' An invalid feed ends the tick silently: nothing is saved,
                                ' RssUpdateDate is untouched and no event is raised.
                                If SyndicationFeed.IsValidFeed(service.RSS_URL) Then
                                    ' Any exception from loading, parsing, saving or an event
                                    ' handler is logged and ends this tick. The timer keeps
                                    ' running and retries at the next interval.
                                    Try
                                        'Get RSS
                                        Dim feed As SyndicationFeed = SyndicationFeed.Load(service.RSS_URL)
                                        ' Every branch builds records that are displayed, unread
                                        ' and not removed, each with a new ITEM_ID Guid.
                                        ' UNIQUE_ITEM_ID comes from the item Id for Atom and
                                        ' YouTube feeds and from the item Url for MediaRSS and
                                        ' plain RSS feeds.
                                        Select Case feed.FeedType
                                            Case FeedType.Atom
                                                Dim _atom As AtomFeed = CType(feed.Feed, AtomFeed)
                                                For Each _item As AtomFeedItem In _atom.Items
                                                    Dim itemStore As New Model.Entity.RssItemStoreModel With {.DESCRIPTION = _item.Description,
                                                                                                       .IMAGE_URL = _item.ImageUrl,
                                                                                                       .DISPLAYED = True,
                                                                                                       .ITEM_ID = Guid.NewGuid,
                                                                                                       .REMOVED = False,
                                                                                                       .RSS_ID = service.RSS_ID,
                                                                                                       .READED = False,
                                                                                                       .TITLE = _item.Title,
                                                                                                       .UNIQUE_ITEM_ID = _item.Id,
                                                                                                       .URL = _item.Url
                                                                                                      }
                                                    itemStoreList.Add(itemStore)
                                                Next
                                            Case FeedType.MediaRSS
                                                Dim _media As MediaRSSFeed = CType(feed.Feed, MediaRSSFeed)

                                                For Each _item As MediaRSSFeedItem In _media.Items
                                                    Dim itemStore As New Model.Entity.RssItemStoreModel With {.DESCRIPTION = _item.Description,
                                                                                                       .IMAGE_URL = _item.ImageUrl,
                                                                                                       .DISPLAYED = True,
                                                                                                       .ITEM_ID = Guid.NewGuid,
                                                                                                       .REMOVED = False,
                                                                                                       .RSS_ID = service.RSS_ID,
                                                                                                       .READED = False,
                                                                                                       .TITLE = _item.Title,
                                                                                                       .UNIQUE_ITEM_ID = _item.Url,
                                                                                                       .URL = _item.Url
                                                                                                      }
                                                    itemStoreList.Add(itemStore)
                                                Next
                                            Case FeedType.YouTube
                                                Dim _youTube As YoutubeFeed = CType(feed.Feed, YoutubeFeed)

                                                For Each _item As YoutubeFeedItem In _youTube.Items
                                                    Dim itemStore As New Model.Entity.RssItemStoreModel With {.DESCRIPTION = _item.Description,
                                                                                                       .IMAGE_URL = _item.ImageUrl,
                                                                                                       .DISPLAYED = True,
                                                                                                       .ITEM_ID = Guid.NewGuid,
                                                                                                       .REMOVED = False,
                                                                                                       .RSS_ID = service.RSS_ID,
                                                                                                       .READED = False,
                                                                                                       .TITLE = _item.Title,
                                                                                                       .UNIQUE_ITEM_ID = _item.Id,
                                                                                                       .URL = _item.Url
                                                                                                      }
                                                    itemStoreList.Add(itemStore)
                                                Next
                                            ' Every other feed type is cast to RSSFeed. If the
                                            ' cast fails, the exception is logged by the Catch
                                            ' below.
                                            Case Else
                                                Dim _rss As RSSFeed = CType(feed.Feed, RSSFeed)

                                                For Each _item As RSSFeedItem In _rss.Items
                                                    Dim itemStore As New Model.Entity.RssItemStoreModel With {.DESCRIPTION = _item.Description,
                                                                                                       .DISPLAYED = True,
                                                                                                       .ITEM_ID = Guid.NewGuid,
                                                                                                       .REMOVED = False,
                                                                                                       .RSS_ID = service.RSS_ID,
                                                                                                       .READED = False,
                                                                                                       .TITLE = _item.Title,
                                                                                                       .UNIQUE_ITEM_ID = _item.Url,
                                                                                                       .URL = _item.Url
                                                                                                      }
                                                    ' Plain RSS items get no image mapping, so a null
                                                    ' IMAGE_URL is stored as an empty string. The other
                                                    ' branches pass ImageUrl through unchanged.
                                                    If itemStore.IMAGE_URL Is Nothing Then
                                                        itemStore.IMAGE_URL = String.Empty
                                                    End If
                                                    itemStoreList.Add(itemStore)
                                                Next
                                        End Select

                                        ' A single timestamp is shared by the save, the
                                        ' RssUpdateDate entry and the UpdateItems event, so all
                                        ' three agree.
                                        Dim updateDate As DateTime = DateTime.Now

                                        ' The list returned here is what the event and stock steps
                                        ' below treat as this tick's new items.
                                        Dim newStockList = DbUtil.SaveRssItems(itemStoreList, updateDate)

                                        ' Add-or-replace, because the first successful tick for a
                                        ' service finds no entry.
                                        If RssUpdateDate.ContainsKey(service.RSS_ID) = False Then
                                            RssUpdateDate.Add(service.RSS_ID, updateDate)
                                        Else
                                            RssUpdateDate(service.RSS_ID) = updateDate
                                        End If

                                        ' Raised before the stock decision, so listeners see each
                                        ' update even while a listed application is running.
                                        RaiseEvent UpdateItems(Me, New Model.EventArg.RssUpdateEventArgs With {.UpdateDate = updateDate, .UpdateRssId = service.RSS_ID, .NewItemList = newStockList})

                                        ' While a listed application runs, new items pile up in
                                        ' stock. On the next tick with none running, they are
                                        ' released together. For example, 3 new items plus 5
                                        ' stocked items give Stocks a list of 8, and the stock is
                                        ' then deleted.
                                        If IsRunPrograms() Then
                                            DbUtil.SaveRssItemStock(newStockList)
                                        Else
                                            newStockList.AddRange(DbUtil.LoadRssItemStocks)
                                            DbUtil.DeleteRssItemStocks()
                                            RaiseEvent NewItems(Me, New Model.EventArg.RssStockEventArgs With {.Stocks = newStockList})
                                        End If
                                    Catch ex As Exception
                                        LogUtil.EntryLog(ex)
                                    End Try
                                End If
                            End Sub)

                ' Stored together with its delegate so RemoveRssService can stop and detach this
                ' timer.
                _timers.Add(rss_id, New TimerAndDelegate With {.Timer = timer, .Tick = tickEvent})
                ' UPDATE_INTERVAL is in seconds. For example, 300 becomes 3,000,000,000 ticks, which
                ' is 5 minutes.
                timer.Interval = New TimeSpan(service.UPDATE_INTERVAL * TimeSpan.TicksPerSecond)
                ' The handler is attached only after the interval is set. The first poll therefore
                ' comes one full interval after the timer is created, not immediately.
                AddHandler timer.Tick, tickEvent
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns True if a running process has the same name as any listed application path, compared
    ''' by file name without extension and ignoring case. For example, a path ending in Game.exe
    ''' matches a process named game. An empty list gives False.
    ''' </summary>
    Private Function IsRunPrograms() As Boolean
        For Each item As ApplicationItemModel In BlackApplications
            Dim processes() As Process = System.Diagnostics.Process.GetProcessesByName(Path.GetFileNameWithoutExtension(item.Application_Path))
            For Each proc As Process In processes
                If Path.GetFileNameWithoutExtension(item.Application_Path).ToLower.Equals(proc.ProcessName.ToLower) Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' The first call builds the instance, loads settings and starts every timer, so that caller's
    ''' thread owns the dispatcher that runs all ticks.
    ''' </summary>
    Public Shared Function GetInstance() As SrssSinglton
        If _instance Is Nothing Then
            _instance = New SrssSinglton
        End If
        Return _instance
    End Function

End Class
End Namespace
