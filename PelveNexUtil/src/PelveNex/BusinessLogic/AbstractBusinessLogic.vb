Imports System.Windows
Imports PelveNex.Util
Imports PelveNex.View.Trigger.Dialog
Imports PelveNex.ViewModel

Namespace Global.PelveNex.BusinessLogic
''' <summary>
''' Base of every logic class: it works on its view model and opens, closes and asks through windows.
''' </summary>
Public MustInherit Class AbstractBusinessLogic

    Public MustOverride ReadOnly Property ViewModel As AbstractViewModel

    ''' <summary>
    ''' Runs after every command of the view model.
    ''' </summary>
    Public Overridable Sub ExecAfterProcess()
    End Sub

    ''' <summary>
    ''' Closes the window of this logic's view model.
    ''' </summary>
    Public Sub RaiseCloseWindowEvent()
        ViewModel.RaiseCloseWindow()
    End Sub

    ''' <summary>
    ''' Creates the window (its view model is its DataContext), hands data to SetInitializeData when
    ''' there is any, shows it and returns its view model; a modal window has closed by then.
    ''' </summary>
    Public Function RaiseShowWindowEvent(windowType As Type, data As Object, modal As Boolean) As AbstractViewModel
        Dim window = CType(Activator.CreateInstance(windowType), Window)
        Dim vm = CType(window.DataContext, AbstractViewModel)
        vm.WindowInstance = window
        AddHandler vm.CloseWindowEvent, Sub(sender, e) window.Close()
        If data IsNot Nothing Then
            vm.SetInitializeData(data)
        End If
        If modal Then
            window.ShowDialog()
        Else
            window.Show()
        End If
        Return vm
    End Function

    ''' <summary>
    ''' Asks the user; True for yes.
    ''' </summary>
    Public Function RaiseShowDaialogEvent(dialog As MessageYesNoDialog) As Boolean
        Return DialogUtil.ShowDialogYesNo(dialog.Kind, dialog.Message) = MessageBoxResult.Yes
    End Function
End Class
End Namespace
