Imports PelveNex.Util

Namespace Global.PelveNex.View.Trigger.Dialog
''' <summary>
''' A yes/no question for AbstractBusinessLogic.RaiseShowDaialogEvent.
''' </summary>
Public Class MessageYesNoDialog
    ''' <summary>
    ''' Both values are set once in the constructor and passed unchanged to
    ''' DialogUtil.ShowDialogYesNo. Kind only picks the icon.
    ''' </summary>
    Public ReadOnly Property Kind As DialogUtil.MessageKind
    Public ReadOnly Property Message As String

    Public Sub New(kind As DialogUtil.MessageKind, message As String)
        Me.Kind = kind
        Me.Message = message
    End Sub
End Class
End Namespace
