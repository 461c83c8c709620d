Imports System.Threading
Imports PelveNex.BusinessLogic
Imports PelveNex.ViewModel
Imports Srss.BusinessLogic
Imports Srss.Model.EventArg
Imports Srss.Model.Entity
Imports Srss.ViewModel
Imports Xunit

''' <summary>
''' The view models' commands, dispatched by GenericCommand to their logic classes.
''' </summary>
Public Class MvvmTests

    <Fact>
    Public Sub TextViewerShowsItsTextAndCloses()
        ' Checks that the initialize data becomes the shown text and that Close raises
        ' CloseWindowEvent exactly once.
        Dim vm As New TextViewerViewModel
        Dim closed = 0
        AddHandler vm.CloseWindowEvent, Sub(sender, e) closed += 1
        vm.SetInitializeData("license text")
        Assert.Equal("license text", vm.Text)
        vm.CloseCommand.Execute(Nothing)
        Assert.Equal(1, closed)
    End Sub

    ''' <summary>
    ''' Exit: the side button closes first, then the tray window.
    ''' </summary>
    <Fact>
    Public Sub EndAppClosesTheSideButtonThenTheTray()
        ' The handlers record the order in which the windows are asked to close.
        Dim vm As New StartUpViewModel With {.SideButtonViewModel = New SideButtonViewModel}
        Dim closed As New List(Of String)
        AddHandler vm.SideButtonViewModel.CloseWindowEvent, Sub(sender, e) closed.Add("button")
        AddHandler vm.CloseWindowEvent, Sub(sender, e) closed.Add("tray")
        vm.EndAppICommand.Execute(Nothing)
        Assert.Equal({"button", "tray"}, closed)

        ' With no side button, exiting must still close the tray and must not fail.
        vm.SideButtonViewModel = Nothing
        closed.Clear()
        vm.EndAppICommand.Execute(Nothing)
        Assert.Equal({"tray"}, closed)
    End Sub

    ''' <summary>
    ''' The side button follows the tray: it opens no second sidebar while a window is open.
    ''' </summary>
    <Fact>
    Public Sub TrayCommandsAreDisabledWhileAWindowIsOpen()
        Dim vm As New StartUpViewModel
        ' Using the tray's own logic makes ButtonClick's CanExecute read this tray's
        ' IsMainWindowOpen.
        vm.SideButtonViewModel = New SideButtonViewModel With {.StartupLogic = CType(vm.BusinessLogic, StartUpLogic)}
        Dim changed = 0
        ' The weights 1 and 10 make the total show which commands raised the event; 11 is expected
        ' from one raise each.
        AddHandler vm.OptionICommand.CanExecuteChanged, Sub(sender, e) changed += 1
        AddHandler vm.SideButtonViewModel.ButtonClick.CanExecuteChanged, Sub(sender, e) changed += 10
        Assert.True(vm.OptionICommand.CanExecute(Nothing))
        Assert.True(vm.SideButtonViewModel.ButtonClick.CanExecute(Nothing))
        ' Setting the flag raises nothing by itself; CommandExecuteCheck is what fires both
        ' events.
        vm.IsMainWindowOpen = True
        vm.CommandExecuteCheck()
        Assert.Equal(11, changed)
        Assert.All({vm.ShowSidebarICommand, vm.OptionICommand, vm.ShowAboutICommand, vm.LocalizeICommand, vm.OpenHelpICommand, vm.EndAppICommand, vm.SideButtonViewModel.ButtonClick},
                   Sub(c) Assert.False(c.CanExecute(Nothing)))
        Assert.True(vm.Initialized.CanExecute(Nothing))
    End Sub

    ''' <summary>
    ''' An Async logic method is awaited before the execute body, ExecAfterProcess and the
    ''' CanExecute re-check run.
    ''' </summary>
    <Fact>
    Public Sub CommandAwaitsItsLogicThenRunsTheAfterProcess()
        Dim vm As New SampleViewModel
        Dim steps = vm.Steps
        AddHandler vm.Work.CanExecuteChanged, Sub(sender, e) steps.Add("check")
        vm.Work.Execute("param")
        ' Right after Execute, only the part of the logic before its Await has run, so Execute
        ' returns before the command completes.
        Assert.Equal({"Work param"}, steps)
        ' Completing Finish resumes the logic. The wait on Done, which ExecAfterProcess sets, is
        ' capped at five seconds so a hang fails the test instead of blocking it.
        vm.Logic.Finish.SetResult(True)
        Assert.True(vm.Logic.Done.Wait(5000))
        Assert.Equal({"Work param", "awaited", "body", "after", "check"}, steps)
    End Sub

    <Fact>
    Public Sub NewItemsBecomeOneNoticeLinePerFeed()
        ' This runs in its own application domain and receives the result of TestDb.Fresh, so the
        ' static database path and message settings set there stay inside that domain.
        TestDb.InNewDomain(AddressOf NoticeLines, TestDb.Fresh())
    End Sub

    Private Shared Sub NoticeLines()
        ' Statics start empty in the new domain, so the database path and the English messages are
        ' set again here.
        Srss.DataSet.DbConnectionUtil.DbPath = CStr(TestDb.Data)
        PelveNex.Util.XmlMessageUtil.Initalize(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Language"), "en")
        Dim news = DataLayerTests.NewService("News")
        Dim blog = DataLayerTests.NewService("Blog")
        Srss.Util.DbUtil.SaveRssService(news)
        Srss.Util.DbUtil.SaveRssService(blog)

        Dim logic = CType(New StartUpViewModel().BusinessLogic, StartUpLogic)
        Dim notices As New List(Of TaskTrayIconPopupEventArgs)
        AddHandler logic.TaskTrayIconPopup, Sub(sender, e) notices.Add(e)
        Dim stock = Function(id As Guid) CType(New RssItemStockModel With {.RSS_ID = id, .ITEM_ID = Guid.NewGuid}, IRssItemStock)

        ' An empty batch must raise no popup.
        logic.RssNewItems(Nothing, New RssStockEventArgs With {.Stocks = New List(Of IRssItemStock)})
        Assert.Empty(notices)

        ' Five stocks: three for News, one for Blog, and one for an unknown feed id. The result is
        ' one popup with a line per known feed and no line for the unknown id.
        logic.RssNewItems(Nothing, New RssStockEventArgs With {.Stocks = New List(Of IRssItemStock) From {
            stock(news.RSS_ID), stock(blog.RSS_ID), stock(news.RSS_ID), stock(Guid.NewGuid), stock(news.RSS_ID)}})
        Dim notice = Assert.Single(notices)
        Assert.Equal(TaskTrayIconPopupEventArgs.PopupIcon.Info, notice.Icon)
        Assert.Equal("New items", notice.Title)
        ' The lines are compared after sorting because their order is not asserted.
        Assert.Equal({"Blog : 1 new items", "News : 3 new items"}, notice.ItemInfos.Select(Function(i) i.ToString()).OrderBy(Function(t) t))
    End Sub
End Class

''' <summary>
''' A minimal view model whose Work command records each step, so the test can check the order: the
''' logic method, its continuation, the command body, ExecAfterProcess and the CanExecute re-check.
''' </summary>
Friend Class SampleViewModel
    Inherits AbstractViewModel

    Public ReadOnly Property Steps As New List(Of String)
    Public ReadOnly Property Logic As SampleLogic
    Public Property Work As Windows.Input.ICommand

    Public Sub New()
        Logic = New SampleLogic(Me)
        ' The command property is named Work, matching SampleLogic.Work. The test's step order
        ' shows that the logic method is called with the command parameter before this body runs.
        Work = New GenericCommand(Sub() Steps.Add("body"), Function(param) True, Me)
    End Sub

    Public Overrides ReadOnly Property BusinessLogic As AbstractBusinessLogic
        Get
            Return Logic
        End Get
    End Property
End Class

Friend Class SampleLogic
    Inherits AbstractBusinessLogic

    Private ReadOnly _vm As SampleViewModel
    ''' <summary>
    ''' Finish keeps Work suspended until the test completes it; Done lets the test wait until
    ''' ExecAfterProcess has run.
    ''' </summary>
    Public ReadOnly Property Finish As New TaskCompletionSource(Of Boolean)
    Public ReadOnly Property Done As New ManualResetEventSlim

    Public Sub New(vm As SampleViewModel)
        _vm = vm
    End Sub

    Public Overrides ReadOnly Property ViewModel As AbstractViewModel
        Get
            Return _vm
        End Get
    End Property

    ''' <summary>
    ''' The step recorded before the Await appears at once on Execute; "awaited" appears only after
    ''' Finish completes.
    ''' </summary>
    Public Async Function Work(param As Object) As Task
        _vm.Steps.Add("Work " & CStr(param))
        Await Finish.Task
        _vm.Steps.Add("awaited")
    End Function

    ''' <summary>
    ''' This runs after the logic and the command body, and setting Done releases the test's wait.
    ''' </summary>
    Public Overrides Sub ExecAfterProcess()
        _vm.Steps.Add("after")
        Done.Set()
    End Sub
End Class
