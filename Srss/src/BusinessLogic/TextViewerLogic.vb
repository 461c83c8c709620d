' Window logic for the text viewer view model, which it keeps for the ViewModel property; its only
' command, CloseCommand, closes the window through the inherited RaiseCloseWindowEvent.
Imports Srss.ViewModel
Imports PelveNex.ViewModel
Imports Hardcodet.Wpf.TaskbarNotification
Imports Srss.Util
Namespace BusinessLogic
Public Class TextViewerLogic
    Inherits PelveNex.BusinessLogic.AbstractBusinessLogic

    Private _vm As TextViewerViewModel

    Public Overrides ReadOnly Property ViewModel As AbstractViewModel
        Get
            Return _vm
        End Get
    End Property

    Sub New(vm As TextViewerViewModel)
        Me._vm = vm

    End Sub

#Region "メニューに対応する処理"

    Public Sub CloseCommand(param As Object)
        RaiseCloseWindowEvent()
    End Sub

#End Region


End Class
End Namespace
