' Two logic classes drive a sliding sidebar: one works on a sidebar window's view model and the
' other on a small button window that opens it. Loaded subscribes to the shared feed-update event,
' fills the service list and the newest update date, and then applies fixed defaults.
' SelectedRssChange loads one feed's items, ListViewSelectChange mirrors the list selection into
' ListViewSelectItems, and the browse, read and remove commands act on that selection.
' ShowWindowICommand and Close animate Left with DispatcherTimers and share the flags
' WorkingOpenMethod, OpenMethodSkip, WorkingCloseMethod and CloseMethodCancel, which
' MovingCancelICommand sets to interrupt them. ShowWindowICommand records OpendLeft and
' ClosedLeft, which Close needs, so the window must be opened before it can be closed.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Threading
Imports PelveNex.BusinessLogic
Imports PelveNex.Util
Imports PelveNex.Util.AeroGlass
Imports PelveNex.ViewModel
Imports Srss.Model
Imports Srss.Model.Entity
Imports Srss.Model.EventArg
Imports Srss.Util
Imports Srss.ViewModel
Imports Scr = Srss.My.Resources.AppResource
Imports PelveNex.View.Trigger
Imports PelveNex.View.Trigger.Dialog

Namespace BusinessLogic
    ' -------------------------------------------------------------------------------------------------
    ' [クラス名]
    '  SideBarWindowLogic
    '
    ' [機能]
    '  サイドバーウインドウのロジック関連処理を行う
    '
    ' [備考]
    '
    ' -------------------------------------------------------------------------------------------------
    Public Class SideBarWindowLogic
        Inherits AbstractBusinessLogic

        ' ViewModel
        Private _vm As SideBarWindowViewModel

        '=========================================================================================
        ' プロパティ
        '=========================================================================================
        ''' <summary>
        ''' ViewModel
        ''' </summary>
        Public Overrides ReadOnly Property ViewModel As AbstractViewModel
            Get
                ' Returns the same instance that was passed to the constructor, typed as the base
                ' view model.
                Return _vm
            End Get
        End Property

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] コンストラクタ
        '
        ' [機能]
        '  
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  vm    : サイドバーウインドウ 用 ViewModel
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub New(vm As SideBarWindowViewModel)
            ' Every method reads and writes this one instance, and none checks it for Nothing, so
            ' a valid view model must be supplied here.
            _vm = vm
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] UpdateRssItems
        '
        ' [機能]
        '  記事更新イベント処理
        '
        ' [備考]
        '  記事更新をトリガーに更新日と記事一覧を更新する
        '
        ' [引数]
        '  sender : イベント発光元(不明)
        '  e      : イベントオブジェクト
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Private Sub UpdateRssItems(sender As Object, e As RssUpdateEventArgs)
            ' With no feed selected there is no list to merge into, so only the shown update date
            ' is refreshed.
            Dim service = _vm.SelectServices
            If service Is Nothing Then
                _vm.RssUpdateDate = e.UpdateDate
                Exit Sub
            End If
            ' Updates for any feed other than the selected one are ignored entirely, including
            ' their update date.
            If e.UpdateRssId.Equals(service.RSS_ID) Then
                _vm.RssUpdateDate = e.UpdateDate

                ' Each new item goes in at index 0, so NewItemList ends up reversed at the top:
                ' for [a, b], a is inserted first and then b above it. Items already shown, as
                ' judged by Contains, are skipped.
                For Each item As IRssItemStore In e.NewItemList
                    If _vm.RssSources.Contains(item) = False Then
                        _vm.RssSources.Insert(0, item)
                    End If
                Next

                ' The display limit is read from the settings store on every update, so a changed
                ' limit applies to the next update.
                Dim setting = DbUtil.LoadSystemSetting()
                ' Trims from the end downward so each removal does not shift indexes still to be
                ' visited. For example, 23 items with a limit of 20 removes indexes 22, 21 and 20.
                ' If Count is at or below the limit, the loop runs zero times.
                For i = _vm.RssSources.Count - 1 To setting.RssDisplayCount Step -1
                    Dim item = _vm.RssSources(i)
                    _vm.RssSources.Remove(item)
                Next
            End If
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] SetReaded
        '
        ' [機能]
        '  参照済にする
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  items : 参照済にする記事情報
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Private Sub SetReaded(items As IList(Of IRssItemStore))
            ' Flags are set in memory first so bound views show the read state, then the whole
            ' list is persisted in one call. An empty list still reaches DbUtil.
            For Each item In items
                item.READED = True
            Next
            DbUtil.UpdateRssStoreReaded(items)
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] LoadSetting
        '
        ' [機能]
        '  設定の読み込み
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  N/A
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Private Sub LoadSetting()
            ' These are fixed values, not saved settings. Collapsed keeps the window hidden until
            ' ShowWindowICommand slides it in, and Right picks the edge that both animations use.
            _vm.Width = 300
            _vm.Height = 500
            _vm.Visible = Visibility.Collapsed
            _vm.Location = SideBarWindowViewModel.SideBarLocation.Right
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] ExecAfterProcess
        '
        ' [機能]
        '  後処理
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  N/A
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Overrides Sub ExecAfterProcess()
            ' The selection-based commands should be disabled exactly when ListViewSelectItems is
            ' empty, and this keeps IsDisabled in step with it.
            If _vm.ListViewSelectItems.Count > 0 Then
                _vm.IsDisabled = False
            Else
                _vm.IsDisabled = True
            End If
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] Loaded
        '
        ' [機能]
        '  ロード処理
        '
        ' [備考]
        '  WiondowのLoadされたときに呼ばれる
        '
        ' [引数]
        '  param : オブジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub Loaded(param As Object)

            ' From here on, updates raised through the shared singleton reach UpdateRssItems,
            ' which changes the list only for the selected feed.
            AddHandler SrssSinglton.GetInstance.UpdateItems, AddressOf UpdateRssItems

            ' OSVersion major.minor 6.1 and 10.0 get partly transparent brushes (alpha &HBF and
            ' &HD8 out of &HFF). Any other version gets fully opaque black and white.
            If Environment.OSVersion.Version.Major = 6 AndAlso Environment.OSVersion.Version.Minor = 1 Then
                _vm.BackColorPanel = New SolidColorBrush(Color.FromArgb(&HBF, 0, 0, 0))
                _vm.InfoColorPanel = New SolidColorBrush(Color.FromArgb(&HD8, &HFF, &HFF, &HFF))
            ElseIf Environment.OSVersion.Version.Major = 10 AndAlso Environment.OSVersion.Version.Minor = 0 Then
                _vm.BackColorPanel = New SolidColorBrush(Color.FromArgb(&HBF, 0, 0, 0))
                _vm.InfoColorPanel = New SolidColorBrush(Color.FromArgb(&HD8, &HFF, &HFF, &HFF))
            Else
                _vm.BackColorPanel = New SolidColorBrush(Color.FromArgb(&HFF, 0, 0, 0))
                _vm.InfoColorPanel = New SolidColorBrush(Color.FromArgb(&HFF, &HFF, &HFF, &HFF))
            End If


            ' The singleton's services are copied into a new ObservableCollection, so adding to or
            ' removing from this collection does not change the singleton's list.
            _vm.RssServices = New ObservableCollection(Of IRssService)(SrssSinglton.GetInstance().RssService)
            _vm.RssServiceList = DbUtil.LoadItemStoreCount()

            Dim instance = SrssSinglton.GetInstance()
            ' Starts at MinValue so the latest date across all feeds wins. If no feed has an
            ' update date yet, MinValue is what gets shown.
            Dim maxDate = DateTime.MinValue
            For Each updateDate In instance.RssUpdateDate.Values
                If updateDate > maxDate Then
                    maxDate = updateDate
                End If
            Next
            _vm.RssUpdateDate = maxDate
            ' Runs last, so its Collapsed visibility and fixed size override anything set earlier
            ' during load.
            LoadSetting()

        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] MovingCancelICommand
        '
        ' [機能]
        '  サイドバー動作キャンセル処理
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : 
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub MovingCancelICommand(param As Object)
            ' Only sets flags that the running animation loops poll. If neither animation is
            ' running, nothing changes, and each method's Finally block clears its own flag.
            If _vm.WorkingOpenMethod Then
                _vm.OpenMethodSkip = True
            End If
            If _vm.WorkingCloseMethod Then
                _vm.CloseMethodCancel = True
            End If
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] SelectedRssChange
        '
        ' [機能]
        '  RSS選択イベント処理
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : オブジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub SelectedRssChange(param As Object)
            ' A selection is assumed: RSS_ID is read from selService without a Nothing check.
            Dim selService = _vm.SelectServices
            ' Clearing both lists first stops a stale selection from pointing at the previous
            ' feed's items.
            _vm.RssSources.Clear()
            _vm.ListViewSelectItems.Clear()

            Dim rssItems = RssCommonUtil.GetRssItems(selService.RSS_ID)

            Dim instance = SrssSinglton.GetInstance()
            ' The date is replaced only when this feed has a recorded update; otherwise the
            ' previous date stays on screen.
            If instance.RssUpdateDate.ContainsKey(selService.RSS_ID) Then
                _vm.RssUpdateDate = instance.RssUpdateDate(selService.RSS_ID)
            End If
            ' A new collection instance replaces the one just cleared, so bindings must follow the
            ' RssSources property rather than hold the old collection.
            _vm.RssSources = New ObservableCollection(Of IRssItemStore)(rssItems)
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] ListViewSelected
        '
        ' [機能]
        '  
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : 
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub ListViewSelected(param As Object)
            ' Copies the list's current item id into the property used as the selected id.
            _vm.SelectRssID = _vm.SelectedListRssID
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] ListViewSelectChange
        '
        ' [機能]
        '  
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : 
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub ListViewSelectChange(param As Object)
            ' param must be a SelectionChangedEventArgs or the cast throws. Removals are applied
            ' before additions, so an item reported in both sets ends up selected.
            Dim e As SelectionChangedEventArgs = CType(param, SelectionChangedEventArgs)
            For i = e.RemovedItems.Count - 1 To 0 Step -1
                Dim item = CType(e.RemovedItems(i), IRssItemStore)
                ' Contains guards Remove, so an item that was never tracked is ignored.
                If _vm.ListViewSelectItems.Contains(item) Then
                    _vm.ListViewSelectItems.Remove(item)
                End If
            Next

            ' Added with no duplicate check, so an item reported as added twice would appear twice
            ' in ListViewSelectItems.
            For Each item In e.AddedItems
                _vm.ListViewSelectItems.Add(CType(item, IRssItemStore))
            Next
        End Sub


        '-----------------------------------------------------------------------------------------
        ' [メソッド名] RssItemBrowse
        '
        ' [機能]
        '  RSS記事アイテムクリック処理
        '  
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : ボタンオプジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub RssItemBrowse(param As Object)
            ' Wraps the single clicked item in a list so it shares SetReaded and the open loop
            ' with RssItemBrowses. param must be an IRssItemStore.
            Dim items = New List(Of IRssItemStore)(New IRssItemStore() {CType(param, IRssItemStore)})
            SetReaded(items)
            For Each item In items
                OpenWebUrl(item.URL)
            Next
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] OpenWebUrl
        '
        ' [機能]
        '  http / https の URL をブラウザで開く
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  url       : 記事の URL
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Private Shared Sub OpenWebUrl(url As String)
            ' Only absolute http or https URLs reach Process.Start. Relative paths, other schemes
            ' and empty strings fail the test and are skipped silently. The normalized AbsoluteUri
            ' is passed on, not the raw string.
            Dim parsed As Uri = Nothing
            If Uri.TryCreate(url, UriKind.Absolute, parsed) AndAlso
                (parsed.Scheme = Uri.UriSchemeHttp OrElse parsed.Scheme = Uri.UriSchemeHttps) Then
                Process.Start(parsed.AbsoluteUri)
            End If
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] RssItemBrowses
        '
        ' [機能]
        '  RSS記事アイテムクリック処理
        '  
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : ボタンオプジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub RssItemBrowses(param As Object)
            ' Works on the live selection. Every item is marked read and persisted before any
            ' browser starts, so a failed launch still leaves items marked read.
            Dim items = _vm.ListViewSelectItems
            SetReaded(items)
            For Each item In items
                OpenWebUrl(item.URL)
            Next
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] RssItemRemoved
        '
        ' [機能]
        '  RSS記事アイテム削除処理
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : ボタンオプジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub RssItemRemoved(param As Object)
            ' REMOVED is set and persisted for the whole selection before anything leaves the
            ' displayed list.
            Dim items = _vm.ListViewSelectItems

            For Each item In items
                item.REMOVED = True
            Next
            DbUtil.UpdateRssStoreRemoved(items)

            ' Walks the selection backward so indexes already visited stay valid if the selection
            ' shrinks as items leave RssSources.
            For cnt = items.Count - 1 To 0 Step -1
                Dim item = items(cnt)
                If _vm.RssSources.Contains(item) Then
                    _vm.RssSources.Remove(item)
                End If
            Next
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] RssItemReaded
        '
        ' [機能]
        '  RSS記事アイテム参照済
        '  
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : ボタンオプジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub RssItemReaded(param As Object)
            ' Same read marking as the browse commands, without opening any URL.
            Dim items = _vm.ListViewSelectItems
            SetReaded(items)
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] OpenHelp
        '
        ' [機能]
        '  オンラインヘルプを開く
        '  
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : ボタンオプジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub OpenHelp(param As Object)
            ' Help opens only after the user answers yes to the question dialog; any other result
            ' does nothing.
            Dim message = XmlMessageUtil.GetMessageAsAid(Scr.SidbarWindowLogicConnectJalvaza)
            Dim result = RaiseShowDaialogEvent(New MessageYesNoDialog(DialogUtil.MessageKind.Question, message))
            If result Then
                Process.Start(Scr.GeneralOnlineHelp)
            End If
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] ShowWindowICommand
        '
        ' [機能]
        '  サイドバーウインドウ表示処理
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : ボタンオプジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Async Function ShowWindowICommand(param As Object) As Task

            ' The parent window and glass effect are set on every call, even when the window is
            ' already shown.
            _vm.ParentWindow = _vm.WindowInstance
            AeroGlassManager.SetAeroGlass(_vm.ParentWindow)

            Try
                ' Marks an open as in progress so MovingCancelICommand knows to request a skip.
                _vm.WorkingOpenMethod = True
                ' If the window is already shown, nothing moves, but Finally still clears both
                ' open flags.
                If _vm.WindowShowed = False Then

                    ' The window is hidden while its size and start position are recalculated.
                    _vm.OpendLeft = 0
                    _vm.Visible = Visibility.Collapsed

                    ' 作業領域を取得する
                    Dim workArea = ScreenUtil.GetWorkArea(_vm.ParentWindow)
                    Dim workPosition = ScreenUtil.GetWorkPostion(_vm.ParentWindow)
                    Dim screenSize = ScreenUtil.GetScreenArea(_vm.ParentWindow)
                    Dim taskbarLoc = ScreenUtil.GetTaskbarLocation(_vm.ParentWindow)

                    ' With a top taskbar, the window spans the work area height starting at its Y.
                    ' With a bottom taskbar, it starts at 0 with the work area height. Any other
                    ' location uses the full screen height from 0.
                    Select Case taskbarLoc

                        Case ScreenUtil.TaskbarLocation.Top
                            _vm.Height = workArea.Height
                            _vm.Top = workPosition.Y

                        Case ScreenUtil.TaskbarLocation.Bottom
                            _vm.Height = workArea.Height
                            _vm.Top = 0

                        Case Else
                            _vm.Height = screenSize.Height
                            _vm.Top = 0

                    End Select

                    Dim _step As Double = 0

                    ' Right: Left starts at the screen width, just off screen, and the target is
                    ' width minus window width, for example 1920 − 300 = 1620, with a negative
                    ' step. Left: Left starts at −Width, the target is 0, and the step is
                    ' positive.
                    Select Case _vm.Location
                        Case SideBarWindowViewModel.SideBarLocation.Right
                            _vm.Left = screenSize.Width
                            _vm.OpendLeft = screenSize.Width - _vm.Width
                            ' The tick stops only when Left equals OpendLeft exactly, so the slide
                            ' lands only if Width is a whole multiple of MOVING_DISTANCE; 300 with
                            ' a step of 30 takes 10 ticks.
                            _step = _step - SideBarWindowViewModel.MOVING_DISTANCE

                        Case SideBarWindowViewModel.SideBarLocation.Left
                            _vm.Left = -_vm.Width
                            _vm.OpendLeft = 0
                            _step = _step + SideBarWindowViewModel.MOVING_DISTANCE

                    End Select

                    ' Remembers the off-screen start so Close slides back to the same place.
                    _vm.ClosedLeft = _vm.Left

                    ' 移動アニメーション用のタイマーを作る。
                    Dim timer As New DispatcherTimer(DispatcherPriority.Normal)
                    AddHandler timer.Tick,
                        Sub(ByVal sender, ByVal e)
                            ' A skip disables the timer, but this tick still takes one more step
                            ' unless Left is already at the target. The position is corrected
                            ' after the wait loop.
                            If _vm.OpenMethodSkip Then
                                timer.IsEnabled = False
                            End If
                            If _vm.Left = _vm.OpendLeft Then
                                timer.IsEnabled = False
                                Exit Sub
                            End If
                            _vm.Left += _step


                        End Sub

                    ' Made visible only after Left is off screen, so the window never flashes at
                    ' its old position.
                    _vm.Visible = Visibility.Visible


                    ' Each step of MOVING_DISTANCE happens every MOVING_INTERVAL milliseconds.
                    timer.Interval = New TimeSpan(0, 0, 0, 0, SideBarWindowViewModel.MOVING_INTERVAL)
                    timer.IsEnabled = True
                    ' Polls every 100 ms instead of awaiting the timer, so control returns to the
                    ' dispatcher between checks. The end of the slide is noticed up to 100 ms
                    ' late.
                    Do While timer.IsEnabled
                        Await Task.Delay(100)
                    Loop

                    ' WindowShowed is set even after a skip. A skip snaps Left straight to
                    ' OpendLeft.
                    _vm.WindowShowed = True
                    If _vm.OpenMethodSkip Then
                        _vm.Left = _vm.OpendLeft
                    End If
                End If

            Finally
                ' Clearing both flags here stops a skip request from carrying over into the next
                ' open.
                _vm.WorkingOpenMethod = False
                _vm.OpenMethodSkip = False
            End Try

        End Function

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] Close
        '
        ' [機能]
        '  サイドバーウインドウクローズ処理
        '
        ' [備考]
        '  
        '
        ' [引数]
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Async Function Close() As Task

            Try
                ' CloseMethodCancel is reset at the start, so a cancel issued before Close begins
                ' has no effect.
                _vm.WorkingCloseMethod = True
                _vm.CloseMethodCancel = False

                ' A window that is not shown is left alone, and nothing is raised.
                If _vm.WindowShowed Then

                    ' The step runs opposite to the opening direction, moving from OpendLeft back
                    ' toward ClosedLeft.
                    Dim _step As Double = 0
                    Select Case _vm.Location
                        Case SideBarWindowViewModel.SideBarLocation.Right
                            _step = _step + SideBarWindowViewModel.MOVING_DISTANCE

                        Case SideBarWindowViewModel.SideBarLocation.Left
                            _step = _step - SideBarWindowViewModel.MOVING_DISTANCE

                    End Select

                    Dim timer As New DispatcherTimer(DispatcherPriority.Normal)
                    AddHandler timer.Tick,
                        Sub(ByVal sender, ByVal e)
                            ' While the context menu is open, each tick does nothing, pausing the
                            ' slide. Cancel is not checked, so the wait loop keeps polling.
                            If _vm.ContextMenuIsOpen Then
                                Exit Sub
                            End If

                            ' A cancel stops the timer, but this tick still moves one step unless
                            ' Left is already at ClosedLeft.
                            If _vm.CloseMethodCancel Then
                                timer.IsEnabled = False
                            End If

                            ' Same exact-equality stop as the open slide, which needs the distance
                            ' to be a multiple of MOVING_DISTANCE.
                            If _vm.Left = _vm.ClosedLeft Then
                                timer.IsEnabled = False
                                Exit Sub
                            End If
                            _vm.Left += _step

                        End Sub

                    timer.Interval = New TimeSpan(0, 0, 0, 0, SideBarWindowViewModel.MOVING_INTERVAL)
                    timer.IsEnabled = True
                    Do While timer.IsEnabled
                        Await Task.Delay(100)
                    Loop

                    ' On cancel, the window snaps back fully open and stays shown. Otherwise it is
                    ' hidden, marked not shown and emptied, and the close event is raised.
                    If _vm.CloseMethodCancel Then
                        _vm.Left = _vm.OpendLeft
                    Else
                        _vm.Visible = Visibility.Collapsed
                        _vm.WindowShowed = False
                        ' The list is emptied, so the next open shows no items until a feed is
                        ' selected again.
                        _vm.RssSources.Clear()

                        RaiseCloseWindowEvent()

                    End If
                End If

            Finally
                ' Clears the flags even if the slide throws, so a later Close or cancel starts
                ' from a known state.
                _vm.WorkingCloseMethod = False
                _vm.CloseMethodCancel = False

            End Try
        End Function

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] HiddenWindowICommand
        '
        ' [機能]
        '  サイドバーウインドウ非表示処理
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  param     : ボタンオプジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Async Function HiddenWindowICommand(param As Object) As Task
            ' クローズ処理を実行する
            Await Close()

        End Function


    End Class


    ' -------------------------------------------------------------------------------------------------
    ' [クラス名]
    '  SideButtonLogic
    '
    ' [機能]
    '  サイドバーボタンのロジック関連処理を行う
    '
    ' [備考]
    '
    ' -------------------------------------------------------------------------------------------------
    Public Class SideButtonLogic
        Inherits AbstractBusinessLogic

        ' ViewModel
        Private _vm As SideButtonViewModel

        '=========================================================================================
        ' プロパティ
        '=========================================================================================
        ''' <summary>
        ''' ViewModel
        ''' </summary>
        Public Overrides ReadOnly Property ViewModel As AbstractViewModel
            Get
                ' Returns the same button view model that was passed to the constructor, typed as
                ' the base view model.
                Return _vm
            End Get
        End Property

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] コンストラクタ
        '
        ' [機能]
        '  
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  vm    : サイドボタンウインドウ 用 ViewModel
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub New(vm As SideButtonViewModel)
            ' All methods of this class read and write this one instance.
            _vm = vm
        End Sub

        '-----------------------------------------------------------------------------------------
        ' [メソッド名] Loaded
        '
        ' [機能]
        '  ロード処理
        '
        ' [備考]
        '  WiondowのLoadされたときに呼ばれる
        '
        ' [引数]
        '  o     : ボタンオブジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub Loaded(o As Object)

            ' 作業領域を取得する
            Dim window = _vm.WindowInstance
            ' Positions the window in the work area vertically centred, with its right edge flush.
            ' For example, Y = 0, height 1040 and window height 200 gives Top = 420. ActualHeight
            ' and ActualWidth are 0 before layout, so this must run after the window has been
            ' measured.
            Dim workArea = ScreenUtil.GetWorkArea(window)
            Dim workPosition = ScreenUtil.GetWorkPostion(window)

            ' ボタンウインドウを右端中央に表示する
            _vm.Top = workPosition.Y + (workArea.Height - window.ActualHeight) / 2
            _vm.Left = workPosition.X + workArea.Width - window.ActualWidth

            ' Keeps the button above other windows so it stays reachable.
            _vm.TopMost = True

        End Sub


        '-----------------------------------------------------------------------------------------
        ' [メソッド名] ButtonClick
        '
        ' [機能]
        '  ボタンクリックイベント処理
        '
        ' [備考]
        '  
        '
        ' [引数]
        '  o     : ボタンオブジェクト
        '   
        '
        ' [戻り値]
        '  N/A
        '-----------------------------------------------------------------------------------------
        Public Sub ButtonClick(o As Object)

            ' The button does not open the sidebar itself; it passes Nothing to the startup logic,
            ' which handles the showing.
            _vm.StartupLogic.ShowSidebarICommand(Nothing)

        End Sub

    End Class
End Namespace
