Imports Srss.ViewModel

''' <summary>
''' バージョン情報ウインドウ
''' </summary>
Public Class About

    ''' <summary>
    ''' Runs the view model's Loaded command with Nothing once the window has loaded.
    ''' </summary>
    Private Sub About_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        CType(DataContext, AboutViewModel).Loaded.Execute(Nothing)
    End Sub
End Class
