Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports PelveNex.ViewModel
Imports Srss.BusinessLogic

Namespace ViewModel
    ''' <summary>
    ''' SideButton用ViewModel
    ''' </summary>
    Public Class SideButtonViewModel
        Inherits AbstractViewModel

        ''' <summary>
        ''' This is created on first read of BusinessLogic and kept, so the view model always works
        ''' with one SideButtonLogic that holds a reference back to it.
        ''' </summary>
        Private _logic As SideButtonLogic

        Public Overrides ReadOnly Property BusinessLogic As PelveNex.BusinessLogic.AbstractBusinessLogic
            Get
                If _logic Is Nothing Then _logic = New SideButtonLogic(Me)
                Return _logic
            End Get
        End Property

        ''' <summary>
        ''' Top is a dependency property so the window's position can be bound to it; the setter
        ''' also raises PropertyChanged through CallRaiseEvent, so listeners that watch
        ''' INotifyPropertyChanged see the change too.
        ''' </summary>
        Public Shared ReadOnly TopProperty As DependencyProperty = DependencyProperty.Register("Top", GetType(Double), GetType(SideButtonViewModel))
        Public Property Top As Double
            Get
                Return CDbl(GetValue(TopProperty))
            End Get
            Set(value As Double)
                SetValue(TopProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("Top"))
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Top: a bindable dependency value plus a PropertyChanged notice on each
        ''' set.
        ''' </summary>
        Public Shared ReadOnly LeftProperty As DependencyProperty = DependencyProperty.Register("Left", GetType(Double), GetType(SideButtonViewModel))
        Public Property Left As Double
            Get
                Return CDbl(GetValue(LeftProperty))
            End Get
            Set(value As Double)
                SetValue(LeftProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("Left"))
            End Set
        End Property

        ''' <summary>
        ''' TopMost follows the same pattern as Top and Left.
        ''' </summary>
        Public Shared ReadOnly TopMostProperty As DependencyProperty = DependencyProperty.Register("TopMost", GetType(Boolean), GetType(SideButtonViewModel))
        Public Property TopMost As Boolean
            Get
                Return CBool(GetValue(TopMostProperty))
            End Get
            Set(value As Boolean)
                SetValue(TopMostProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("TopMost"))
            End Set
        End Property

        ''' <summary>
        ''' The tray's logic, which opens the sidebar on a click.
        ''' </summary>
        Public Property StartupLogic As StartUpLogic

        ''' <summary>
        ''' Loaded has no body or CanExecute of its own, so the work it triggers lives in the logic
        ''' class.
        ''' </summary>
        Public Property Loaded As ICommand
        Public Property ButtonClick As ICommand

        ''' <summary>
        ''' ButtonClick's CanExecute is true while StartupLogic is Nothing, for example before
        ''' SetInitializeData. Otherwise it reads the tray view model's IsMainWindowOpen on each
        ''' check, and that view model must be a StartUpViewModel or the cast throws. The empty body
        ''' means the work is done by the logic.
        ''' </summary>
        Public Sub New()
            Loaded = New GenericCommand(Me)
            ' Like the tray commands, a click opens nothing while a window opened from the tray is open.
            ButtonClick = New GenericCommand(Sub() Return, Function(param) StartupLogic Is Nothing OrElse Not CType(StartupLogic.ViewModel, StartUpViewModel).IsMainWindowOpen, Me)
        End Sub

        ''' <summary>
        ''' data is the StartUpLogic that opened the button.
        ''' </summary>
        Public Overrides Sub SetInitializeData(data As Object)
            ' Any object that is not a StartUpLogic makes the cast throw; Nothing leaves the
            ' button clickable.
            StartupLogic = CType(data, StartUpLogic)
        End Sub
    End Class
End Namespace
