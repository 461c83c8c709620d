Imports System.Windows.Controls
Imports Srss.ViewModel

''' <summary>
''' サイドバーウインドウ（ウインドウのイベントはViewModelのコマンドに渡す）
''' </summary>
Public Class SideBarWindow

    ''' <summary>
    ''' DataContext is read and cast on every access, so handlers always reach the current view
    ''' model.
    ''' </summary>
    Private ReadOnly Property ViewModel As SideBarWindowViewModel
        Get
            Return CType(DataContext, SideBarWindowViewModel)
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        ' The view model is read right after InitializeComponent, so DataContext must be set by
        ' then. The handler answers each ObtainingListView request with the ItemListView control.
        AddHandler ViewModel.ObtainingListView, Sub(sender, e) e.Instance = ItemListView
    End Sub

    ''' <summary>
    ''' 読込後にスライドインする
    ''' </summary>
    Private Sub SideBarWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Loaded is executed before the show command, so the slide-in starts only after the view
        ' model's load step.
        ViewModel.Loaded.Execute(e)
        ViewModel.ShowWindowICommand.Execute(e)
    End Sub

    ''' <summary>
    ''' マウスが戻ったら移動をキャンセルする
    ''' </summary>
    Private Sub SideBarWindow_MouseEnter(sender As Object, e As Input.MouseEventArgs) Handles Me.MouseEnter
        ViewModel.MovingCancelICommand.Execute(e)
    End Sub

    ''' <summary>
    ''' マウスが離れたらスライドアウトして閉じる
    ''' </summary>
    Private Sub SideBarWindow_MouseLeave(sender As Object, e As Input.MouseEventArgs) Handles Me.MouseLeave
        ViewModel.HiddenWindowICommand.Execute(e)
    End Sub

    Private Sub ServiceComboBox_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles ServiceComboBox.SelectionChanged
        ' SelectionChanged also fires when the selection is cleared. Only a change that adds an
        ' item is forwarded, so an empty selection never reaches SelectedRssChange.
        If e.AddedItems.Count > 0 Then
            ViewModel.SelectedRssChange.Execute(e)
        End If
    End Sub

    Private Sub CountListView_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles CountListView.SelectionChanged
        ViewModel.ListViewSelected.Execute(e)
    End Sub

    Private Sub ItemListView_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles ItemListView.SelectionChanged
        ViewModel.ListViewSelectChange.Execute(e)
    End Sub

    Private Sub ItemListView_ContextMenuOpening(sender As Object, e As ContextMenuEventArgs) Handles ItemListView.ContextMenuOpening
        ' Set on opening and cleared on closing, this flag reports whether ItemListView's context
        ' menu is currently open.
        ViewModel.ContextMenuIsOpen = True
    End Sub

    Private Sub ItemListView_ContextMenuClosing(sender As Object, e As ContextMenuEventArgs) Handles ItemListView.ContextMenuClosing
        ViewModel.ContextMenuIsOpen = False
    End Sub
End Class
