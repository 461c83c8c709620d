Imports System.Windows.Input
Imports PelveNex.ViewModel
Imports Srss.Model

Namespace ViewModel
    ''' <summary>
    ''' StartUp（タスクトレイ）用ViewModel
    ''' </summary>
    Public Class StartUpViewModel
        Inherits AbstractViewModel

        ''' <summary>
        ''' This is created on first read of BusinessLogic and kept, so each tray view model has
        ''' exactly one StartUpLogic bound to it.
        ''' </summary>
        Private _logic As Srss.BusinessLogic.StartUpLogic

        Public Overrides ReadOnly Property BusinessLogic As PelveNex.BusinessLogic.AbstractBusinessLogic
            Get
                If _logic Is Nothing Then _logic = New Srss.BusinessLogic.StartUpLogic(Me)
                Return _logic
            End Get
        End Property

        ''' <summary>
        ''' サイドボタンのViewModel（表示していなければNothing）
        ''' </summary>
        Public Property SideButtonViewModel As SideButtonViewModel

        ''' <summary>
        ''' 表示中のサイドバーのViewModel（閉じていればNothing）
        ''' </summary>
        Public Property SideBarViewModel As AbstractViewModel

        Public Property sRss As SrssSinglton

        ''' <summary>
        ''' While a window opened from the tray is open, the tray commands are disabled.
        ''' </summary>
        Public Property IsMainWindowOpen As Boolean

        Public Property Initialized As ICommand
        Public Property ShowSidebarICommand As ICommand
        Public Property OptionICommand As ICommand
        Public Property ShowAboutICommand As ICommand
        Public Property LocalizeICommand As ICommand
        Public Property OpenHelpICommand As ICommand
        Public Property EndAppICommand As ICommand
        Public Property ShowContextMenuICommand As ICommand

        ''' <summary>
        ''' The six tray commands share one CanExecute function that reads IsMainWindowOpen at the
        ''' moment of the check. Because IsMainWindowOpen is a plain property that raises no event,
        ''' setting it changes nothing on screen until CommandExecuteCheck raises CanExecuteChanged.
        ''' </summary>
        Public Sub New()
            Dim trayCommandEnabled = Function(param As Object) Not IsMainWindowOpen
            ' Initialized and ShowContextMenuICommand get no CanExecute function, so they stay
            ' executable while a window is open, as the tests check for Initialized.
            Initialized = New GenericCommand(Me)
            ShowSidebarICommand = New GenericCommand(Sub() Return, trayCommandEnabled, Me)
            OptionICommand = New GenericCommand(Sub() Return, trayCommandEnabled, Me)
            ShowAboutICommand = New GenericCommand(Sub() Return, trayCommandEnabled, Me)
            LocalizeICommand = New GenericCommand(Sub() Return, trayCommandEnabled, Me)
            OpenHelpICommand = New GenericCommand(Sub() Return, trayCommandEnabled, Me)
            EndAppICommand = New GenericCommand(Sub() Return, trayCommandEnabled, Me)
            ShowContextMenuICommand = New GenericCommand(Me)
        End Sub

        ''' <summary>
        ''' The side button follows the tray commands.
        ''' </summary>
        Public Overrides Sub CommandExecuteCheck()
            ' The base check re-evaluates this view model's commands first. The side button is
            ' then re-checked so its ButtonClick greys out together with the tray commands; when
            ' no side button is shown, there is nothing more to do.
            MyBase.CommandExecuteCheck()
            If SideButtonViewModel IsNot Nothing Then SideButtonViewModel.CommandExecuteCheck()
        End Sub
    End Class
End Namespace
