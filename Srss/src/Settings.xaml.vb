Imports Srss.ViewModel

''' <summary>
''' オプションウインドウ
''' </summary>
Public Class Settings

    Private Sub Settings_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' DataContext must already be a SettingsViewModel when the window loads.
        CType(DataContext, SettingsViewModel).Loaded.Execute(Nothing)
    End Sub
End Class
