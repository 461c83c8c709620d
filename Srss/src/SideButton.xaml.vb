Imports Srss.ViewModel

''' <summary>
''' サイドボタンウインドウ
''' </summary>
Public Class SideButton

    ''' <summary>
    ''' 読込時のコマンド（サイズは読込後に決まる）
    ''' </summary>
    Private Sub SideButton_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' The DataContext must already hold a SideButtonViewModel, or the cast or the Execute call
        ' fails.
        CType(DataContext, SideButtonViewModel).Loaded.Execute(Nothing)
    End Sub
End Class
