Imports Srss.ViewModel

''' <summary>
''' 言語選択ウインドウ
''' </summary>
Public Class LanguageSelect

    Private Sub LanguageSelect_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        CType(DataContext, LanguageSelectViewModel).Loaded.Execute(Nothing)
    End Sub

    ''' <summary>
    ''' While Cancel is disabled (no language saved yet), the window closes only after a language
    ''' has been chosen with OK.
    ''' </summary>
    Private Sub LanguageSelect_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim vm = CType(DataContext, LanguageSelectViewModel)
        e.Cancel = Not vm.IsCancelEnabled AndAlso Not vm.Result
    End Sub
End Class
