Imports System.Windows
Namespace Global.PelveNex.Util
''' <summary>
''' Message boxes titled with the program's name.
''' </summary>
Public Class DialogUtil
    ''' <summary>
    ''' The kind chooses only the box's icon. The buttons come from the method called.
    ''' </summary>
    Public Enum MessageKind
        Information
        Confirm
        Question
    End Enum

    Public Shared Sub ShowDialogOk(kind As MessageKind, message As String)
        MessageBox.Show(message, My.Application.Info.Title, MessageBoxButton.OK, GetImage(kind))
    End Sub

    Public Shared Function ShowDialogYesNo(kind As MessageKind, message As String) As MessageBoxResult
        ' Returns Yes or No for the caller to compare, as RaiseShowDaialogEvent does.
        Return MessageBox.Show(message, My.Application.Info.Title, MessageBoxButton.YesNo, GetImage(kind))
    End Function

    ''' <summary>
    ''' Confirm shows the warning icon and Question the question icon. Information, or any value
    ''' outside the enum, falls to the information icon.
    ''' </summary>
    Private Shared Function GetImage(kind As MessageKind) As MessageBoxImage
        Select Case kind
            Case MessageKind.Confirm
                Return MessageBoxImage.Warning
            Case MessageKind.Question
                Return MessageBoxImage.Question
            Case Else
                Return MessageBoxImage.Information
        End Select
    End Function
End Class
End Namespace
