Imports Hardcodet.Wpf.TaskbarNotification
Imports Srss.ViewModel

''' <summary>
''' スタートアップウインドウ
''' </summary>
Public Class StartUp

    ''' <summary>
    ''' 構築
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Visual Studio のデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Dim vm = CType(DataContext, StartUpViewModel)
        ' DataContext must already hold a StartUpViewModel here, or the lines below fail on the
        ' cast or on Nothing.
        vm.WindowInstance = Me
        AddHandler vm.CloseWindowEvent, Sub(sender, e) Close()
        ' BusinessLogic is cast to StartUpLogic, so any other logic type throws here.
        AddHandler CType(vm.BusinessLogic, BusinessLogic.StartUpLogic).TaskTrayIconPopup, AddressOf ShowPopup

    End Sub

    ''' <summary>
    ''' 読込時: StartUpLogic.Initialized
    ''' </summary>
    Private Sub StartUp_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' This runs after the constructor has attached the handlers, so popups raised during
        ' initialization reach ShowPopup.
        CType(DataContext, StartUpViewModel).Initialized.Execute(Nothing)
    End Sub

    ''' <summary>
    ''' 新着通知: サービスごとに1行をアイコンのバルーンに表示する（一覧にあるサービスの新着がなければ表示しない）
    ''' </summary>
    Private Sub ShowPopup(sender As Object, e As Model.EventArg.TaskTrayIconPopupEventArgs)
        If e.ItemInfos.Count = 0 Then Return
        ' Each ItemInfos entry becomes one balloon line, and Icon maps through its integer value,
        ' so its numbering must match BalloonIcon.
        NotifyiconMain.ShowBalloonTip(e.Title, String.Join(Environment.NewLine, e.ItemInfos), CType(CInt(e.Icon), BalloonIcon))
    End Sub
End Class
