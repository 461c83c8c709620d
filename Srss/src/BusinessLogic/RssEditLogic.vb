Imports PelveNex.Util
Imports PelveNex.ViewModel
Imports Srss.Model.Entity
Imports Srss.ViewModel
Imports Suyati.FeedAggreagator

Namespace BusinessLogic
''' <summary>
''' Logic for the feed edit window. The fields are written into the view model's Service only on OK.
''' </summary>
Public Class RssEditLogic
    Inherits PelveNex.BusinessLogic.AbstractBusinessLogic

    Private _vm As RssEditViewModel

    ''' <summary>
    ''' The kind of feed the last check found (RSS_SERVICE.ITEM_TYPE).
    ''' </summary>
    Private _itemType As String

    Public Overrides ReadOnly Property ViewModel As AbstractViewModel
        Get
            Return _vm
        End Get
    End Property

    Sub New(vm As RssEditViewModel)
        Me._vm = vm
    End Sub

#Region "メニューに対応する処理"

    ''' <summary>
    ''' Fills the fields from Service. IsLoading keeps the URL check until ContentRendered.
    ''' </summary>
    Public Sub Loaded(param As Object)
        _vm.IsLoading = True
        With _vm.Service
            _vm.RssUrl = .RSS_URL
            _vm.BackupUrl = .RSS_URL
            _vm.RssDescription = .COMMENT
            _vm.Hour = CInt(.UPDATE_INTERVAL \ 3600)
            _vm.Minute = CInt((.UPDATE_INTERVAL Mod 3600) \ 60)
            If .Keywords IsNot Nothing Then
                ' KEYWORD_PRIORITY is the keyword's position, Keyword1 first.
                Dim keywords = .Keywords.OrderBy(Function(k) k.KEYWORD_PRIORITY).ToList()
                If keywords.Count > 0 Then _vm.Keyword1 = keywords(0).KeywordItem.KEYWORD_TEXT
                If keywords.Count > 1 Then _vm.Keyword2 = keywords(1).KeywordItem.KEYWORD_TEXT
            End If
        End With
    End Sub

    Public Sub ContentRendered(param As Object)
        _vm.IsLoading = False
    End Sub

    ''' <summary>
    ''' A URL other than the checked one must be checked again.
    ''' </summary>
    Public Sub UrlChange(param As Object)
        If Not _vm.IsLoading AndAlso _vm.RssUrl <> _vm.BackupUrl Then
            _vm.UrlChecked = False
        End If
    End Sub

    Public Sub ChangeURL(param As Object)
        UrlChange(param)
    End Sub

    Public Sub UrlTest(param As Object)
        If String.IsNullOrEmpty(_vm.RssUrl) Then
            DialogUtil.ShowDialogOk(DialogUtil.MessageKind.Information, XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.RssEditLogicEmptyURL))
            Exit Sub
        End If
        ' One fetch both checks the URL and tells the kind of feed.
        Try
            _itemType = SyndicationFeed.Load(_vm.RssUrl).FeedType.ToString()
        Catch ex As Exception
            _vm.UrlChecked = False
            DialogUtil.ShowDialogOk(DialogUtil.MessageKind.Information, XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.RssEditLogicErrorURL))
            Exit Sub
        End Try
        _vm.BackupUrl = _vm.RssUrl
        _vm.UrlChecked = True
        DialogUtil.ShowDialogOk(DialogUtil.MessageKind.Information, XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.RssEditLogicCheckURL))
    End Sub

    Public Sub Keyword1Clear(param As Object)
        _vm.Keyword1 = String.Empty
    End Sub

    Public Sub Keyword2Clear(param As Object)
        _vm.Keyword2 = String.Empty
    End Sub

    ''' <summary>
    ''' Writes the fields into Service: the description names the feed (the URL when there is
    ''' none), the interval is stored in seconds and each keyword given becomes a keyword with its item,
    ''' its position as KEYWORD_PRIORITY.
    ''' </summary>
    Public Sub OkButton(param As Object)
        Dim interval = (_vm.Hour * 60L + _vm.Minute) * 60L
        If interval = 0 Then
            DialogUtil.ShowDialogOk(DialogUtil.MessageKind.Information, XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.RssEditLogicUpdateintervalZero))
            Exit Sub
        End If
        With _vm.Service
            .RSS_URL = _vm.RssUrl
            .COMMENT = _vm.RssDescription
            .RSS_NAME = If(String.IsNullOrEmpty(_vm.RssDescription), _vm.RssUrl, _vm.RssDescription)
            .UPDATE_INTERVAL = interval
            .ENABELED = True
            .ITEM_TYPE = If(_itemType, .ITEM_TYPE)
            Dim rssId = .RSS_ID
            .Keywords = {_vm.Keyword1, _vm.Keyword2}.Where(Function(text) Not String.IsNullOrEmpty(text)).
                Select(Function(text, priority) CType(New RssServiceKeywordModel With {
                    .RSS_ID = rssId, .ENABELED = True, .COMMENT = String.Empty, .KEYWORD_PRIORITY = priority,
                    .KeywordItem = New RssServiceKeywordItemModel With {.RSS_ID = rssId, .KEYWORD_TEXT = text}
                }, IRssServiceKeyword)).ToList()
        End With
        _vm.IsOk = True
        RaiseCloseWindowEvent()
    End Sub

    Public Sub CancelButton(param As Object)
        RaiseCloseWindowEvent()
    End Sub

#End Region

End Class
End Namespace
