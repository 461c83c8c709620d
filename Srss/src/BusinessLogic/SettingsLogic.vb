Imports PelveNex.Util
Imports PelveNex.ViewModel
Imports Srss.Model
Imports Srss.Model.Entity
Imports Srss.Util
Imports Srss.ViewModel

Namespace BusinessLogic
''' <summary>
''' Logic for the Options window. Feeds and applications are the poller's own collections, so each
''' change is saved at once and reaches the running poller through SrssSinglton.
''' </summary>
Public Class SettingsLogic
    Inherits PelveNex.BusinessLogic.AbstractBusinessLogic

    Private _vm As SettingsViewModel

    Public Overrides ReadOnly Property ViewModel As AbstractViewModel
        Get
            Return _vm
        End Get
    End Property

    Sub New(vm As SettingsViewModel)
        Me._vm = vm
    End Sub

#Region "メニューに対応する処理"

    Public Sub Loaded(param As Object)
        Dim sRss = SrssSinglton.GetInstance
        _vm.Service = sRss.RssService
        _vm.Applications = sRss.BlackApplications

        Dim sys = DbUtil.LoadSystemSetting
        _vm.ForeGroundColorEnabled = sys.RssButtonForeGroundColorEnabled
        _vm.BackGroundColorEnabled = sys.RssButtonBackGroundColorEnabled
        _vm.ForeGroundColorDisabled = sys.RssButtonForeGroundColorDisabled
        _vm.BackGroundColorDisabled = sys.RssButtonBackGroundColorDisabled
        _vm.RssButtonIsVisibled = sys.RssButtonDisplayed
        _vm.SaveCount = sys.RssSaveCount
        _vm.DisplayCount = sys.RssDisplayCount
    End Sub

    ''' <summary>
    ''' New feed: a confirmed feed is saved and polled from now on.
    ''' </summary>
    Public Sub CreateService(param As Object)
        Dim edit As RssEditViewModel = RaiseShowWindowEvent(GetType(RssEdit), Nothing, True)
        If edit.IsOk Then
            Dim sRss = SrssSinglton.GetInstance
            sRss.RssService.Add(edit.Service)
            sRss.SettingsSave()
            sRss.AddRssService()
        End If
    End Sub

    ''' <summary>
    ''' param is the feed of the row. The edit window writes into it only on OK.
    ''' </summary>
    Public Sub EditRss(param As Object)
        Dim service As IRssService = CType(param, IRssService)
        Dim edit As RssEditViewModel = RaiseShowWindowEvent(GetType(RssEdit), service, True)
        If edit.IsOk Then
            Dim sRss = SrssSinglton.GetInstance
            sRss.SettingsSave()
            sRss.UpdateRssService(service.RSS_ID)
            ' The feed raises no change notice, so the list is refreshed to show its new name and URL.
            System.Windows.Data.CollectionViewSource.GetDefaultView(_vm.Service).Refresh()
        End If
    End Sub

    Public Sub RemoveRss(param As Object)
        Dim service As IRssService = CType(param, IRssService)
        Dim message = XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.SettingLogicRemove, service.RSS_NAME)
        If DialogUtil.ShowDialogYesNo(DialogUtil.MessageKind.Question, message) = System.Windows.MessageBoxResult.Yes Then
            Dim sRss = SrssSinglton.GetInstance
            DbUtil.DeleteRssService(service)
            sRss.RemoveRssService(service.RSS_ID)
            sRss.RssService.Remove(service)
        End If
    End Sub

    ''' <summary>
    ''' Picks an executable; while it runs, new items are not announced.
    ''' </summary>
    Public Sub AddApplication(param As Object)
        Dim dialog As New Microsoft.Win32.OpenFileDialog With {
            .Title = XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.SettingLogicNotNotifiyApps),
            .Filter = "*.exe|*.exe"
        }
        If dialog.ShowDialog() = True Then
            _vm.Applications.Add(New ApplicationItemModel With {.Application_Path = dialog.FileName, .Insert_Date = Now, .Insert_Uid = My.User.Name})
            DbUtil.SaveApplicationList(_vm.Applications)
        End If
    End Sub

    ''' <summary>
    ''' param is the application of the row.
    ''' </summary>
    Public Sub RemoveApplication(param As Object)
        _vm.Applications.Remove(CType(param, IApplicationItem))
        DbUtil.SaveApplicationList(_vm.Applications)
    End Sub

    ''' <summary>
    ''' Saves the other settings. Both counts must be at least 1, and no more items can be listed
    ''' than are kept.
    ''' </summary>
    Public Sub SaveSetting(param As Object)
        If _vm.SaveCount < 1 OrElse _vm.DisplayCount < 1 OrElse _vm.DisplayCount > _vm.SaveCount Then
            DialogUtil.ShowDialogOk(DialogUtil.MessageKind.Information, XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.SettingLogicRSSLimitCheckError))
            Exit Sub
        End If
        Dim sys = DbUtil.LoadSystemSetting
        sys.RssButtonForeGroundColorEnabled = _vm.ForeGroundColorEnabled
        sys.RssButtonBackGroundColorEnabled = _vm.BackGroundColorEnabled
        sys.RssButtonForeGroundColorDisabled = _vm.ForeGroundColorDisabled
        sys.RssButtonBackGroundColorDisabled = _vm.BackGroundColorDisabled
        sys.RssButtonDisplayed = _vm.RssButtonIsVisibled
        sys.RssSaveCount = _vm.SaveCount
        sys.RssDisplayCount = _vm.DisplayCount
        DbUtil.SaveSystemSetting(sys)
        DialogUtil.ShowDialogOk(DialogUtil.MessageKind.Information, XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.SettingLogicOtherSaved))
    End Sub

    Public Sub CloseButton(param As Object)
        RaiseCloseWindowEvent()
    End Sub

    ''' <summary>
    ''' Escape key.
    ''' </summary>
    Public Sub CloseWindow(param As Object)
        RaiseCloseWindowEvent()
    End Sub

#End Region

End Class
End Namespace
