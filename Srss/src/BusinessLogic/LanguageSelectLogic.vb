Imports PelveNex.Util
Imports PelveNex.ViewModel
Imports Srss.ViewModel

Namespace BusinessLogic
''' <summary>
''' Logic for the language choice: lists the language files and returns the chosen one.
''' </summary>
Public Class LanguageSelectLogic
    Inherits PelveNex.BusinessLogic.AbstractBusinessLogic

    Private _vm As LanguageSelectViewModel

    Public Overrides ReadOnly Property ViewModel As AbstractViewModel
        Get
            Return _vm
        End Get
    End Property

    Sub New(vm As LanguageSelectViewModel)
        Me._vm = vm
    End Sub

#Region "メニューに対応する処理"

    ''' <summary>
    ''' The ids are the same on every call, so SelectLanguageId preselects the language handed in.
    ''' </summary>
    Public Sub Loaded(param As Object)
        _vm.Languages = XmlMessageUtil.GetLanguages().Values.ToList()
    End Sub

    Public Sub OK_CLICK(param As Object)
        If _vm.SelectLanguage Is Nothing Then
            DialogUtil.ShowDialogOk(DialogUtil.MessageKind.Information, XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.SelectLogicNotSelectLanguage))
            Exit Sub
        End If
        _vm.Result = True
        RaiseCloseWindowEvent()
    End Sub

    Public Sub CANCEL_CLICK(param As Object)
        _vm.Result = False
        RaiseCloseWindowEvent()
    End Sub

#End Region

End Class
End Namespace
