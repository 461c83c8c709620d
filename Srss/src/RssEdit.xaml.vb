Imports Srss.ViewModel

''' <summary>
''' RSS登録・編集ウインドウ
''' </summary>
Public Class RssEdit

    ''' <summary>
    ''' DataContext is cast on every access, so it must already hold an RssEditViewModel before any
    ''' handler below runs.
    ''' </summary>
    Private ReadOnly Property ViewModel As RssEditViewModel
        Get
            Return CType(DataContext, RssEditViewModel)
        End Get
    End Property

    Private Sub RssEdit_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ViewModel.Loaded.Execute(Nothing)
    End Sub

    Private Sub RssEdit_ContentRendered(sender As Object, e As EventArgs) Handles Me.ContentRendered
        ViewModel.ContentRendered.Execute(Nothing)
    End Sub

    Private Sub UrlTextBox_TextChanged(sender As Object, e As Controls.TextChangedEventArgs) Handles UrlTextBox.TextChanged
        ' TextChanged fires on every edit and passes its event args to UrlChange. ChangeURL runs
        ' only when the box loses focus.
        ViewModel.UrlChange.Execute(e)
    End Sub

    Private Sub UrlTextBox_LostFocus(sender As Object, e As RoutedEventArgs) Handles UrlTextBox.LostFocus
        ViewModel.ChangeURL.Execute(e)
    End Sub
End Class
