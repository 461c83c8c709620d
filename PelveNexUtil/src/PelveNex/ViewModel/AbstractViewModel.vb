Imports System.Windows
Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows.Input

Namespace Global.PelveNex.ViewModel
''' <summary>
''' Base of every view model: the logic class behind it, the window that shows it, property change
''' notification and the commands that run the logic.
''' </summary>
Public MustInherit Class AbstractViewModel
    Inherits DependencyObject
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raised by AbstractBusinessLogic.RaiseCloseWindowEvent; the window of this view model closes.
    ''' </summary>
    Public Event CloseWindowEvent As EventHandler

    Public MustOverride ReadOnly Property BusinessLogic As BusinessLogic.AbstractBusinessLogic

    ''' <summary>
    ''' Held as Object so that this class loads where no WPF window type exists.
    ''' </summary>
    Private _windowInstance As Object
    Public Property WindowInstance As Window
        Get
            Return CType(_windowInstance, Window)
        End Get
        Set(value As Window)
            _windowInstance = value
        End Set
    End Property

    ''' <summary>
    ''' Receives the data handed to RaiseShowWindowEvent before the window is shown.
    ''' </summary>
    Public Overridable Sub SetInitializeData(data As Object)
    End Sub

    Public Sub CallRaiseEvent(e As PropertyChangedEventArgs)
        RaiseEvent PropertyChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Makes every command of this view model ask its CanExecute again.
    ''' </summary>
    Public Overridable Sub CommandExecuteCheck()
        For Each p As PropertyInfo In GetCommandProperties()
            Dim command = TryCast(p.GetValue(Me), GenericCommand)
            If command IsNot Nothing Then
                command.RaiseCanExecuteChanged()
            End If
        Next
    End Sub

    Friend Sub RaiseCloseWindow()
        RaiseEvent CloseWindowEvent(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The command properties declared by the concrete view model.
    ''' </summary>
    Private Function GetCommandProperties() As IEnumerable(Of PropertyInfo)
        Return From p In Me.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
               Where GetType(ICommand).IsAssignableFrom(p.PropertyType) AndAlso p.GetIndexParameters().Length = 0
    End Function

    ''' <summary>
    ''' Runs the logic method named like the command property (for the property SelectedRssChange,
    ''' BusinessLogic.SelectedRssChange(param), awaited when it returns a Task), then the execute body
    ''' given here, then BusinessLogic.ExecAfterProcess; the commands then ask CanExecute again.
    ''' </summary>
    Public Class GenericCommand
        Implements ICommand

        Private ReadOnly _execute As Action
        Private ReadOnly _canExecute As Func(Of Object, Boolean)
        Private ReadOnly _owner As AbstractViewModel

        Public Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged

        Public Sub New(owner As AbstractViewModel)
            Me.New(Nothing, Nothing, owner)
        End Sub

        Public Sub New(execute As Action, canExecute As Func(Of Object, Boolean), owner As AbstractViewModel)
            _execute = execute
            _canExecute = canExecute
            _owner = owner
        End Sub

        Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
            Return _canExecute Is Nothing OrElse _canExecute(parameter)
        End Function

        Public Async Sub Execute(parameter As Object) Implements ICommand.Execute
            Dim logic = _owner.BusinessLogic
            Dim commandName = (From p In _owner.GetCommandProperties() Where p.GetValue(_owner) Is Me Select p.Name).FirstOrDefault()
            Dim method = If(commandName Is Nothing, Nothing, logic.GetType().GetMethod(commandName, New Type() {GetType(Object)}))
            If method IsNot Nothing Then
                Dim result = TryCast(method.Invoke(logic, New Object() {parameter}), Task)
                If result IsNot Nothing Then
                    Await result
                End If
            End If
            If _execute IsNot Nothing Then
                _execute()
            End If
            logic.ExecAfterProcess()
            _owner.CommandExecuteCheck()
        End Sub

        Public Sub RaiseCanExecuteChanged()
            RaiseEvent CanExecuteChanged(Me, EventArgs.Empty)
        End Sub
    End Class
End Class
End Namespace
