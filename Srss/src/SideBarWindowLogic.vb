' Drives a side-bar window that slides in from a screen edge, lists RSS items for the selected
' service, and marks chosen items read or removed in the database. Loaded subscribes
' UpdateRssItems to the singleton's UpdateItems event and seeds brushes, services, counts and the
' newest update date. SelectedRssChange reloads the list from DbUtil, and UpdateRssItems merges
' pushed items into it. ShowWindowICommand and Close animate Left with DispatcherTimer ticks and
' wait for them by polling. Flags on the view model let MovingCancelICommand cut an opening short
' or abort a closing while either is running.
Imports PelveNex.BusinessLogic
Imports PelveNex.ViewModel
Imports System.Windows
Imports PelveNex.View.Trigger
Imports PelveNex.View.Trigger.Dialog
Imports PelveNex.Util
Imports System.Windows.Controls
Imports Srss.Model.Entity
Imports Srss.ViewModel
Imports Srss.Model
Imports System.Windows.Threading
Imports PelveNex.Util.ScreenUtil
Imports Srss.Model.EventArg
Imports Srss.Util

Public Class SideBarWindowLogic
    Inherits AbstractBusinessLogic

    ''' <summary>
    ''' All window state lives in this view model, and every handler below reads and writes it.
    ''' </summary>
    Private _vm As SideBarWindowViewModel
    Public Overrides ReadOnly Property ViewModel As AbstractViewModel
        Get
            Return _vm
        End Get
    End Property

    Sub New(vm As SideBarWindowViewModel)
        Me._vm = vm
    End Sub

    ''' <summary>
    ''' Runs on each UpdateItems push. With no service selected only the update date changes; pushes
    ''' for other services are ignored entirely.
    ''' </summary>
    Private Sub UpdateRssItems(sender As Object, e As RssUpdateEventArgs)

        '選択されているサービスと異なる場合
        Dim service As IRssService = _vm.SelectServices

        If service Is Nothing Then
            _vm.RssUpdateDate = e.UpdateDate
            Exit Sub
        End If

        If e.UpdateRssId.Equals(service.RSS_ID) Then
            'こちらのサービスの場合

            _vm.RssUpdateDate = e.UpdateDate
            For Each itemstore As IRssItemStore In e.NewItemList
                'すでに登録済みではない場合追加する
                If Not _vm.RssSources.Contains(itemstore) Then
                    ' Each new item goes to the top, so the push order is reversed: NewItemList
                    ' [A, B] ends as B, A, then the older items. Items already in the list are
                    ' skipped.
                    _vm.RssSources.Insert(0, itemstore)
                End If
            Next

            '表示数より追加されている場合後ろを削除する
            For idx As Integer = _vm.RssSources.Count - 1 To My.Settings.MAX_ITEM_COUNT Step -1
                ' Trims from the end down to MAX_ITEM_COUNT. With a limit of 50 and 53 items, idx
                ' runs 52, 51, 50 and the three oldest go. When Count is at or below the limit the
                ' loop body never runs.
                Dim target As IRssItemStore = _vm.RssSources(idx)
                _vm.RssSources.Remove(target)
            Next

        End If

    End Sub

    ''' <summary>
    ''' 既読処理を行う
    ''' </summary>
    ''' <param name="items"></param>
    Private Sub SetReaded(items As IList(Of IRssItemStore))

        ' The flag is set on the in-memory items first, so the displayed list shows them as read
        ' before the database update is made.
        For Each item In items
            item.READED = True
        Next

        DbUtil.UpdateRssStoreReaded(items)

    End Sub

    ''' <summary>
    ''' Opens only absolute http or https URLs, through the shell's default handler. Relative,
    ''' malformed or other-scheme URLs are skipped without any message.
    ''' </summary>
    Private Shared Sub OpenInBrowser(url As String)
        Dim parsed As Uri = Nothing
        If Uri.TryCreate(url, UriKind.Absolute, parsed) AndAlso
            (parsed.Scheme = Uri.UriSchemeHttp OrElse parsed.Scheme = Uri.UriSchemeHttps) Then
            Process.Start(parsed.AbsoluteUri)
        End If
    End Sub

    ''' <summary>
    ''' Fixed defaults applied at the end of Loaded. Height 500 is later replaced by
    ''' ShowWindowICommand, which sizes the bar to the screen or work area.
    ''' </summary>
    Private Sub LoadSetting()

        '####setting
        _vm.Width = 300
        _vm.Height = 500
        _vm.Visible = Visibility.Collapsed
        _vm.Location = SideBarWindowViewModel.SideBarLocation.Right
    End Sub

    ''' <summary>
    ''' Sets IsDisabled to True exactly when no list items are selected, so it must run after the
    ''' selection list changes.
    ''' </summary>
    Public Overrides Sub ExecAfterProcess()

        If _vm.ListViewSelectItems.Count > 0 Then
            _vm.IsDisabled = False
        Else
            _vm.IsDisabled = True
        End If

    End Sub

    Public Sub Loaded(param As Object)

        ' From here on, new items for the selected service arrive through UpdateRssItems.
        AddHandler SrssSinglton.GetInstance.UpdateItems, AddressOf UpdateRssItems

        Dim ver As Version
        ver = Environment.OSVersion.Version

        'Windows 7の場合黒Alphaを変更しAeroを考慮する
        If (ver.Major = 6 AndAlso ver.Minor = 1) OrElse
            (ver.Major = 10 AndAlso ver.Minor = 0) Then

            ' OS versions 6.1 and 10.0 get translucent panels: alpha 191 of 255 (about 75%) for
            ' the black background and 216 (about 85%) for the white info panel. Every other
            ' version gets opaque panels.
            _vm.BackColorPanel = New Media.SolidColorBrush(Media.Color.FromArgb(191, 0, 0, 0))
            _vm.InfoColorPanel = New Media.SolidColorBrush(Media.Color.FromArgb(216, 255, 255, 255))
        Else

            _vm.BackColorPanel = New Media.SolidColorBrush(Media.Color.FromArgb(255, 0, 0, 0))
            _vm.InfoColorPanel = New Media.SolidColorBrush(Media.Color.FromArgb(255, 255, 255, 255))

        End If

        ' Copies the singleton's services into a new observable collection for binding.
        _vm.RssServices = New ObjectModel.ObservableCollection(Of IRssService)(SrssSinglton.GetInstance.RssService)

        '全体のデータ件数取得
        _vm.RssServiceList = DbUtil.LoadItemStoreCount()

        '最大更新日付
        Dim singleton As SrssSinglton = SrssSinglton.GetInstance()
        ' Starts at MinValue, so with no recorded dates the displayed update date stays MinValue.
        ' Otherwise the latest date across all services wins.
        Dim maxDate As DateTime = DateTime.MinValue
        For Each updateDate As DateTime In singleton.RssUpdateDate.Values
            If DateTime.Compare(updateDate, maxDate) > 0 Then
                maxDate = updateDate
            End If
        Next
        _vm.RssUpdateDate = maxDate

        LoadSetting()
    End Sub

    ''' <summary>
    ''' Only sets flags. They take effect on the next tick of an open or close that is already
    ''' running, and both methods clear them in their Finally blocks.
    ''' </summary>
    Public Sub MovingCancelICommand(param As Object)

        If _vm.WorkingOpenMethod Then
            '開始中の場合スキップ
            _vm.OpenMethodSkip = True
        End If

        If _vm.WorkingCloseMethod Then
            'Closing中の場合キャンセル
            _vm.CloseMethodCancel = True

        End If

    End Sub

    ''' <summary>
    ''' Requires SelectServices to be set, since its RSS_ID is read with no Nothing check. The
    ''' selection list is cleared together with the items, and the previous update date is kept if
    ''' the singleton has none for this service.
    ''' </summary>
    Public Sub SelectedRssChange(param As Object)

        Dim service As IRssService = _vm.SelectServices

        Dim items As List(Of IRssItemStore) = DbUtil.LoadRssItems(service.RSS_ID)

        _vm.RssSources.Clear()
        _vm.ListViewSelectItems.Clear()

        Dim singleton As SrssSinglton
        singleton = SrssSinglton.GetInstance()
        If singleton.RssUpdateDate.ContainsKey(service.RSS_ID) Then
            _vm.RssUpdateDate = singleton.RssUpdateDate(service.RSS_ID)
        End If

        '初期表示すべき件数
        Dim firstShowMAX As Integer = My.Settings.MAX_ITEM_COUNT

        Dim i As Integer = 0
        ' Adds at most MAX_ITEM_COUNT items in the order DbUtil returns them. With 120 stored
        ' items and a limit of 50, the first 50 are shown and Exit Sub ends the loop.
        For idx = 0 To items.Count - 1
            If i >= firstShowMAX Then
                Exit Sub
            End If

            _vm.RssSources.Add(items(idx))

            i += 1
        Next

    End Sub

    Public Sub ListViewSelected(param As Object)
        _vm.SelectRssID = _vm.SelectedListRssID
    End Sub

    ''' <summary>
    ''' 選択が変更された場合
    ''' </summary>
    ''' <param name="param"></param>
    Public Sub ListViewSelectChange(param As Object)

        ' param must be a SelectionChangedEventArgs, or the cast throws. ListViewSelectItems
        ' mirrors the ListView's multi-selection: removed items are taken out and added ones
        ' appended.
        Dim args As SelectionChangedEventArgs = CType(param, SelectionChangedEventArgs)

        For idx = args.RemovedItems.Count - 1 To 0 Step -1
            Dim item As IRssItemStore = CType(args.RemovedItems(idx), IRssItemStore)

            If _vm.ListViewSelectItems.Contains(item) Then
                _vm.ListViewSelectItems.Remove(item)
            End If

        Next

        For Each selected As IRssItemStore In args.AddedItems
            _vm.ListViewSelectItems.Add(selected)
        Next

    End Sub

    Public Sub RssItemBrowse(param As Object)

        ' Wraps the single item in a list so the list-based SetReaded and its one database call
        ' can be reused.
        Dim readList As New List(Of IRssItemStore)({CType(param, IRssItemStore)})
        SetReaded(readList)

        For Each item In readList
            OpenInBrowser(item.URL)
        Next

    End Sub

    Public Sub RssItemBrowses(param As Object)

        'ブラウザ表示
        Dim arr As List(Of IRssItemStore) = _vm.ListViewSelectItems
        ' Works on the live selection list rather than a copy.
        SetReaded(arr)

        For Each item In arr
            OpenInBrowser(item.URL)
        Next

    End Sub

    Public Sub RssItemRemoved(param As Object)

        'Removedを設定しDBを更新する
        Dim removedList As List(Of IRssItemStore) = _vm.ListViewSelectItems

        ' REMOVED is set in memory and persisted before the items leave the display. The selection
        ' list itself is left unchanged.
        For Each item In removedList
            item.REMOVED = True
        Next

        DbUtil.UpdateRssStoreRemoved(removedList)

        For idx = removedList.Count - 1 To 0 Step -1
            Dim item As IRssItemStore = removedList(idx)

            If _vm.RssSources.Contains(item) Then
                _vm.RssSources.Remove(item)
            End If

        Next

    End Sub

    Public Sub RssItemReaded(param As Object)

        '既読設定
        Dim arr As List(Of IRssItemStore) = _vm.ListViewSelectItems
        SetReaded(arr)

    End Sub

    Public Sub OpenHelp(param As Object)

        ' Help opens only when the user answers Yes in the dialog.
        Dim msg As String = XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.SidbarWindowLogicConnectJalvaza)
        If RaiseShowDaialogEvent(New MessageYesNoDialog(DialogUtil.MessageKind.Question, msg)) Then
            Process.Start(My.Resources.AppResource.GeneralOnlineHelp)
        End If

    End Sub

    ''' <summary>
    ''' Async Sub so it can be bound as a command. AeroGlass is applied on every call, even when the
    ''' bar is already shown, and the Finally block still resets the opening flags after that early
    ''' exit.
    ''' </summary>
    Public Async Sub ShowWindowICommand(param As Object)

        '親ウィンドウに対しAeroGlassを設定する
        _vm.ParentWindow = _vm.WindowInstance
        AeroGlass.AeroGlassManager.SetAeroGlass(_vm.ParentWindow)

        Try
            _vm.WorkingOpenMethod = True

            If _vm.WindowShowed Then
                Exit Sub
            End If

            _vm.OpendLeft = 0
            _vm.Visible = Visibility.Collapsed

            Dim workArea As Size = GetWorkArea(_vm.ParentWindow)
            Dim workPosition As Point = GetWorkPostion(_vm.ParentWindow)
            Dim screenArea As Size = GetScreenArea(_vm.ParentWindow)
            Dim taskbarPos As TaskbarLocation = GetTaskbarLocation(_vm.ParentWindow)
            ' With the taskbar at the top or bottom, the bar fills the work area's height from its
            ' Y. With the taskbar at a side it uses the full screen height from 0.
            Select Case taskbarPos
                Case TaskbarLocation.Bottom
                    _vm.Height = workArea.Height
                    _vm.Top = workPosition.Y
                Case TaskbarLocation.Top
                    _vm.Height = workArea.Height
                    _vm.Top = workPosition.Y
                Case Else
                    _vm.Height = screenArea.Height
                    _vm.Top = 0
            End Select

            'Left位置へアニメーションさせる
            Dim leftStep As Double = 0
            ' For the right edge on a 1920-wide screen with Width 300, Left starts at 1920 and the
            ' target is 1620. For the left edge it starts at -300 and the target is 0. The tick
            ' stops only when Left equals OpendLeft exactly.
            If _vm.Location = SideBarWindowViewModel.SideBarLocation.Right Then
                _vm.Left = screenArea.Width
                _vm.OpendLeft = screenArea.Width - _vm.Width
                leftStep -= SideBarWindowViewModel.MOVING_DISTANCE
            ElseIf _vm.Location = SideBarWindowViewModel.SideBarLocation.Left Then
                _vm.Left = -_vm.Width
                _vm.OpendLeft = 0
                leftStep += SideBarWindowViewModel.MOVING_DISTANCE
            End If
            ' Remembers the off-screen start so Close slides back to it.
            _vm.ClosedLeft = _vm.Left

            Dim timer As DispatcherTimer
            timer = New DispatcherTimer(DispatcherPriority.Normal)
            AddHandler timer.Tick, Sub(sender As Object, e As EventArgs)
                                       ' A skip request stops the timer here, and the code after
                                       ' the wait loop snaps Left to the opened position.
                                       If _vm.OpenMethodSkip Then
                                           timer.IsEnabled = False
                                       End If

                                       If _vm.Left = _vm.OpendLeft Then
                                           timer.IsEnabled = False
                                       Else
                                           _vm.Left += leftStep
                                       End If

                                   End Sub

            '表示
            _vm.Visible = Visibility.Visible
            timer.Interval = New TimeSpan(0, 0, 0, 0, SideBarWindowViewModel.MOVING_INTERVAL)
            timer.IsEnabled = True

            ' Polls every 100 ms instead of awaiting the tick itself, handing control back to the
            ' dispatcher so the ticks can run.
            Do While timer.IsEnabled
                Await Task.Delay(100)
            Loop

            _vm.WindowShowed = True

            If _vm.OpenMethodSkip Then
                _vm.Left = _vm.OpendLeft
            End If
        Finally
            ' Cleared on every exit path so the next opening starts without a pending skip.
            _vm.WorkingOpenMethod = False
            _vm.OpenMethodSkip = False
        End Try
    End Sub

    ''' <summary>
    ''' Clears any stale cancel request at the start and does nothing when the bar is not shown. The
    ''' step direction is the reverse of the one used for opening.
    ''' </summary>
    Public Async Function Close() As Task

        Try
            _vm.WorkingCloseMethod = True
            _vm.CloseMethodCancel = False

            If Not _vm.WindowShowed Then
                Exit Function
            End If

            'Left位置へアニメーションさせる
            Dim leftStep As Double = 0
            If _vm.Location = SideBarWindowViewModel.SideBarLocation.Right Then
                leftStep += SideBarWindowViewModel.MOVING_DISTANCE
            ElseIf _vm.Location = SideBarWindowViewModel.SideBarLocation.Left Then
                leftStep -= SideBarWindowViewModel.MOVING_DISTANCE
            End If

            Dim timer As DispatcherTimer
            timer = New DispatcherTimer(DispatcherPriority.Normal)
            AddHandler timer.Tick, Sub(sender As Object, e As EventArgs)
                                       ' While a context menu is open, ticks do nothing, so the
                                       ' bar pauses mid-slide without ending the close.
                                       If _vm.ContextMenuIsOpen Then
                                           Exit Sub
                                       End If

                                       If _vm.CloseMethodCancel Then
                                           timer.IsEnabled = False
                                       End If

                                       If _vm.Left = _vm.ClosedLeft Then
                                           timer.IsEnabled = False
                                       Else
                                           _vm.Left += leftStep
                                       End If
                                   End Sub

            timer.Interval = New TimeSpan(0, 0, 0, 0, SideBarWindowViewModel.MOVING_INTERVAL)
            timer.IsEnabled = True

            Do While timer.IsEnabled
                Await Task.Delay(100)
            Loop

            ' A cancelled close snaps back to the opened position and leaves WindowShowed True, so
            ' the bar stays usable.
            If _vm.CloseMethodCancel Then
                _vm.Left = _vm.OpendLeft
                Exit Function
            End If

            ' After a completed close the bar is collapsed, its items are dropped, and the close
            ' event is raised last.
            _vm.Visible = Visibility.Collapsed
            _vm.WindowShowed = False
            _vm.RssSources.Clear()

            RaiseCloseWindowEvent()

        Finally
            _vm.WorkingCloseMethod = False
            _vm.CloseMethodCancel = False
        End Try

    End Function

    ''' <summary>
    ''' Async Sub wrapper that lets Close be bound as a command.
    ''' </summary>
    Public Async Sub HiddenWindowICommand(param As Object)
        Await Close()
    End Sub

End Class
