Imports System.Net
Imports System.Threading
Imports System.Windows.Threading
Imports Srss.Model
Imports Srss.Model.Entity
Imports Srss.Util
Imports Xunit

''' <summary>
''' SrssSinglton: the feeds and applications it loads, and one timer per feed that polls the feed's
''' URL (a server on 127.0.0.1 counts the fetches).
''' </summary>
Public Class PollerTests

    <Fact>
    Public Sub EachFeedIsPolledByOneTimerThatFollowsItsSettings()
        ' Fresh sets DbPath only in this domain; the copy's path travels as data, and Poll sets it
        ' again inside the new one.
        TestDb.InNewDomain(AddressOf Poll, TestDb.Fresh())
    End Sub

    ''' <summary>
    ''' Fetches counted since the last reset; the listener callback increments it on another thread,
    ''' and the pump reads it.
    ''' </summary>
    Private Shared _requests As Integer

    Private Shared Sub Poll()
        Srss.DataSet.DbConnectionUtil.DbPath = CStr(TestDb.Data)
        Using server As New HttpListener
            Dim port = FreePort()
            server.Prefixes.Add($"http://127.0.0.1:{port}/")
            server.Start()
            ' Serve answers one request and then re-arms itself for the next one.
            server.BeginGetContext(AddressOf Serve, server)

            Dim feed = DataLayerTests.NewService("local")
            feed.RSS_URL = $"http://127.0.0.1:{port}/feed.xml"
            ' An interval of 1 means a fetch every second, so a five-second pump sees one.
            feed.UPDATE_INTERVAL = 1
            DbUtil.SaveRssService(feed)
            Dim apps As New ApplicationListModel With {.RssNotify = IApplicationList.Notification.Notify}
            apps.Add(New ApplicationItemModel With {.Application_Path = "/opt/game/Game.exe"})
            DbUtil.SaveApplicationList(apps)

            ' GetInstance loads the feed and the application list saved above from the fresh
            ' database.
            Dim sRss = SrssSinglton.GetInstance()
            Dim service = Assert.Single(sRss.RssService)
            Assert.Equal(feed.RSS_URL, service.RSS_URL)
            Assert.Equal("/opt/game/Game.exe", Assert.Single(sRss.BlackApplications).Application_Path)
            Assert.Equal(IApplicationList.Notification.Notify, sRss.BlackApplications.RssNotify)

            ' The timers run on this thread's dispatcher, so it must be pumped before any fetch
            ' can happen.
            Assert.True(PumpUntilRequested(5), "the feed is fetched every second")
            sRss.AddRssService()

            ' Re-timed to an hour: once a fetch under way has ended, no fetch in the next seconds.
            service.UPDATE_INTERVAL = 3600
            sRss.UpdateRssService(service.RSS_ID)
            ' The result is ignored: this pump only lets a fetch already under way finish before
            ' the hour-long interval is checked.
            PumpUntilRequested(1)
            Assert.False(PumpUntilRequested(3))

            sRss.RemoveRssService(service.RSS_ID)
            ' Removing the same id a second time throws KeyNotFoundException, which shows the
            ' first call dropped the feed.
            Assert.Throws(Of KeyNotFoundException)(Sub() sRss.RemoveRssService(service.RSS_ID))

            Dim added = DataLayerTests.NewService("added")
            ' A new id avoids clashing with the removed feed, and the same URL lets the same
            ' server count its fetches.
            added.RSS_ID = Guid.NewGuid
            added.RSS_URL = feed.RSS_URL
            added.UPDATE_INTERVAL = 1
            sRss.RssService.Add(added)
            ' The feed goes straight into RssService, and the assertion below needs AddRssService
            ' to start polling it.
            sRss.AddRssService()
            Assert.True(PumpUntilRequested(5), "a feed added later is polled too")
        End Using
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system pick a free port; the probe is stopped so HttpListener can bind
        ' it, though another process could take it in between.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Return port
    End Function

    Private Shared Sub Serve(result As IAsyncResult)
        Dim server = CType(result.AsyncState, HttpListener)
        Try
            Dim context = server.EndGetContext(result)
            Interlocked.Increment(_requests)
            ' A minimal RSS 2.0 channel with one item.
            Dim body = Text.Encoding.UTF8.GetBytes("<rss version='2.0'><channel><title>t</title><link>http://127.0.0.1/</link><description>d</description>" &
                                                   "<item><title>one</title><link>http://127.0.0.1/1</link><description>first</description></item></channel></rss>")
            context.Response.ContentType = "application/rss+xml"
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
            ' Without re-arming, only one request would ever be answered.
            server.BeginGetContext(AddressOf Serve, server)
        Catch ex As ObjectDisposedException
        Catch ex As HttpListenerException
        End Try
    End Sub

    ''' <summary>
    ''' Runs this thread's dispatcher (the poller's timers) until the server is asked for the feed
    ''' or the seconds have passed; True when it was asked.
    ''' </summary>
    Private Shared Function PumpUntilRequested(seconds As Integer) As Boolean
        ' The counter is reset, so only fetches during this pump count.
        Interlocked.Exchange(_requests, 0)
        Dim frame As New DispatcherFrame
        Dim deadline = Date.Now.AddSeconds(seconds)
        ' Checking every 100 ms lets the pump end up to about 100 ms after a fetch or the
        ' deadline.
        Dim watch As New DispatcherTimer With {.Interval = TimeSpan.FromMilliseconds(100)}
        AddHandler watch.Tick, Sub(sender, e)
                                   If _requests > 0 OrElse Date.Now > deadline Then frame.Continue = False
                               End Sub
        watch.Start()
        ' PushFrame runs a nested message loop, so the feed timers fire on this thread, until the
        ' tick handler sets Continue to False.
        Dispatcher.PushFrame(frame)
        watch.Stop()
        Return _requests > 0
    End Function
End Class
