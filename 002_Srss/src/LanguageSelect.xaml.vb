Imports Srss.ViewModel

''' <summary>
''' 言語選択ウインドウ
''' </summary>
Public Class LanguageSelect

    Private Sub LanguageSelect_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        CType(DataContext, LanguageSelectViewModel).Loaded.Execute(Nothing)
    End Sub
End Class
