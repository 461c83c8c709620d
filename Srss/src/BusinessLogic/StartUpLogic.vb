' Drives the tray-resident startup view model. Initialized loads the system setting, makes the
' user pick a language and restarts when none is stored, can show the side button window, and
' subscribes RssNewItems to the singleton's NewItems event. RssNewItems turns each batch of new
' stock items into one TaskTrayIconPopup event with a count per service. The window commands set
' IsMainWindowOpen and call CommandExecuteCheck around each window they open, and EndAppICommand
' closes the side button window before this one.
Imports Srss.ViewModel
Imports PelveNex.ViewModel
Imports Hardcodet.Wpf.TaskbarNotification
Imports Srss.Model
Imports PelveNex.Util
Imports System.Windows

Namespace BusinessLogic
Public Class StartUpLogic
    Inherits PelveNex.BusinessLogic.AbstractBusinessLogic

    ''' <summary>
    ''' Program started, with the current process id as its only argument, just before this process
    ''' shuts down after a language change in Initialized or LocalizeICommand.
    ''' </summary>
    Private Const RUN_SRSSKICK As String = "srss"

    Public Event TaskTrayIconPopup As EventHandler(Of Model.EventArg.TaskTrayIconPopupEventArgs)

    Private _vm As StartUpViewModel

    Public Overrides ReadOnly Property ViewModel As AbstractViewModel
        Get
            Return _vm
        End Get
    End Property

    Sub New(vm As StartUpViewModel)
        Me._vm = vm
    End Sub

    'RSS新着検知時の処理です。
    Public Sub RssNewItems(sender As Object, e As Model.EventArg.RssStockEventArgs)
        ' An empty batch raises no popup at all.
        If e.Stocks.Count = 0 Then
            Exit Sub
        End If
        Dim arg As New Model.EventArg.TaskTrayIconPopupEventArgs

        arg.Icon = Model.EventArg.TaskTrayIconPopupEventArgs.PopupIcon.Info
        arg.Title = XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.StartUpLogicNewItems)

        ' Lookup from RSS_ID to service; Dictionary.Add throws ArgumentException if two services
        ' share an RSS_ID.
        Dim rssServices As New Dictionary(Of Guid, Model.Entity.IRssService)
        For Each serv In SrssSinglton.GetInstance.RssService
            rssServices.Add(serv.RSS_ID, serv)
        Next

        '新着記事をサービスごとに数える
        Dim cnt As New Dictionary(Of Guid, Integer)
        ' Example: stocks with RSS_IDs A, A, B give counts A=2 and B=1, so the popup gets two
        ' lines, and the line for A carries "2" in its count message.
        For Each it As Model.Entity.IRssItemStock In e.Stocks
            If cnt.ContainsKey(it.RSS_ID) Then
                cnt(it.RSS_ID) += 1
            Else
                cnt.Add(it.RSS_ID, 1)
            End If
        Next

        Dim infos As New List(Of NewRssItemModel)
        For Each id As Guid In cnt.Keys
            ' Counts for RSS_IDs that match no configured service are dropped, so the popup can
            ' have fewer lines than there are ids, or none.
            If rssServices.ContainsKey(id) Then
                Dim info As New NewRssItemModel
                info.Service = rssServices(id).RSS_NAME
                info.Message = XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.StartUpLogicNewItemCount, CStr(cnt(id)))
                infos.Add(info)
            End If
        Next

        arg.ItemInfos = infos

        RaiseEvent TaskTrayIconPopup(Me, arg)

    End Sub

    'サイドバーウィンドウが閉じられるときのイベントをキャッチして後処理を行います。
    Private Sub RemoveViewModelSideBar(sender As Object, e As EventArgs)
        ' sender is the sidebar window that has closed, by its own close or by Alt+F4.
        RemoveHandler CType(sender, Window).Closed, AddressOf RemoveViewModelSideBar
        ' Undoes what ShowSidebarICommand set, so the other window commands become available again
        ' only once the sidebar has closed.
        _vm.SideBarViewModel = Nothing
        _vm.IsMainWindowOpen = False
        _vm.CommandExecuteCheck()
    End Sub

    '初期化処理。タスクトレイをクリックしたら表示するウィンドウを呼び出します。
    Public Sub Initialized(param As Object)
        Dim sys As Model.Setting.SettingModel = Util.DbUtil.LoadSystemSetting

        ' No stored language means first run: the chosen label is saved, and the program restarts
        ' itself through RUN_SRSSKICK before shutting down.
        If sys.LanguageFile Is Nothing Then
            Dim langMod As LanguageSelectViewModel = RaiseShowWindowEvent(GetType(LanguageSelect), Nothing, True)
            sys.LanguageFile = langMod.SelectLanguage.Label
            Util.DbUtil.SaveSystemSetting(sys)
            Process.Start(RUN_SRSSKICK, Process.GetCurrentProcess.Id.ToString)
            Application.Current.Shutdown()
        End If

        ' The side button window is shown only when the setting asks for it; EndAppICommand closes
        ' it only if this view model was set.
        If sys.RssButtonDisplayed Then _vm.SideButtonViewModel = RaiseShowWindowEvent(GetType(SideButton), Me, False)
        _vm.sRss = Model.SrssSinglton.GetInstance

        AddHandler _vm.sRss.NewItems, AddressOf RssNewItems


    End Sub


    '各ボタンの処理

    Public Sub OptionICommand(param As Object)
        _vm.IsMainWindowOpen = True
        _vm.CommandExecuteCheck()
        RaiseShowWindowEvent(GetType(Settings), Nothing, True)
        _vm.IsMainWindowOpen = False
        _vm.CommandExecuteCheck()
    End Sub

    Public Sub ShowAboutICommand(param As Object)
        _vm.IsMainWindowOpen = True
        _vm.CommandExecuteCheck()
        RaiseShowWindowEvent(GetType(About), Nothing, True)
        _vm.IsMainWindowOpen = False
        _vm.CommandExecuteCheck()
    End Sub

    Public Sub ShowSidebarICommand(param As Object)

        _vm.IsMainWindowOpen = True
        _vm.CommandExecuteCheck()
        ' Shown modeless, so that the close handler below is attached while the sidebar is open.
        Dim avm As AbstractViewModel = RaiseShowWindowEvent(GetType(SideBarWindow), _vm.WindowInstance, False)
        ' IsMainWindowOpen stays True here; RemoveViewModelSideBar resets it when the sidebar
        ' window closes.
        _vm.SideBarViewModel = avm
        AddHandler avm.WindowInstance.Closed, AddressOf RemoveViewModelSideBar

    End Sub

    Public Sub EndAppICommand(param As Object)
        If _vm.SideButtonViewModel IsNot Nothing Then
            _vm.SideButtonViewModel.BusinessLogic.RaiseCloseWindowEvent()
        End If
        RaiseCloseWindowEvent()
    End Sub

    Public Sub LocalizeICommand(param As Object)
        _vm.IsMainWindowOpen = True
        _vm.CommandExecuteCheck()
        Dim sys As Model.Setting.SettingModel = Util.DbUtil.LoadSystemSetting
        Dim langFile As PelveNex.Model.LanguageFileModel = Nothing

        ' Picks the stored language's entry so the dialog can start on it; if several labels
        ' match, the last one wins, and if none does, langFile stays Nothing.
        For Each lang As PelveNex.Model.LanguageFileModel In XmlMessageUtil.GetLanguages().Values
            If sys.LanguageFile.Equals(lang.Label) Then
                langFile = lang
            End If
        Next
        Dim langMod As LanguageSelectViewModel = RaiseShowWindowEvent(GetType(LanguageSelect), langFile, True)

        ' A False Result leaves the setting untouched and only resets the flag below.
        If langMod.Result Then
            sys.LanguageFile = langMod.SelectLanguage.Label
            Util.DbUtil.SaveSystemSetting(sys)
            Process.Start(RUN_SRSSKICK, Process.GetCurrentProcess.Id.ToString)
            Application.Current.Shutdown()
        End If

        _vm.IsMainWindowOpen = False
        _vm.CommandExecuteCheck()
    End Sub

    Public Sub OpenHelpICommand(param As Object)
        System.Diagnostics.Process.Start(My.Resources.AppResource.GeneralOnlineHelp)
    End Sub

    Public Sub ShowContextMenuICommand(param As Object)

    End Sub
End Class
End Namespace
