Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports PelveNex.ViewModel
Imports Srss.BusinessLogic

Namespace ViewModel
    ''' <summary>
    ''' TextViewer用ViewModel
    ''' </summary>
    Public Class TextViewerViewModel
        Inherits AbstractViewModel

        ''' <summary>
        ''' This is created on first read of BusinessLogic and kept, so the viewer has a single
        ''' TextViewerLogic that refers back to it.
        ''' </summary>
        Private _logic As TextViewerLogic

        Public Overrides ReadOnly Property BusinessLogic As PelveNex.BusinessLogic.AbstractBusinessLogic
            Get
                If _logic Is Nothing Then _logic = New TextViewerLogic(Me)
                Return _logic
            End Get
        End Property

        ''' <summary>
        ''' Text is a dependency property so the window can bind to it, and its setter also raises
        ''' PropertyChanged.
        ''' </summary>
        Public Shared ReadOnly TextProperty As DependencyProperty = DependencyProperty.Register("Text", GetType(String), GetType(TextViewerViewModel))
        Public Property Text As String
            Get
                Return CStr(GetValue(TextProperty))
            End Get
            Set(value As String)
                SetValue(TextProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("Text"))
            End Set
        End Property

        Public Property CloseCommand As ICommand

        Public Sub New()
            ' CloseCommand has no body of its own; as the MvvmTests show, executing it raises
            ' CloseWindowEvent once.
            CloseCommand = New GenericCommand(Me)
        End Sub

        ''' <summary>
        ''' data is the text to show.
        ''' </summary>
        Public Overrides Sub SetInitializeData(data As Object)
            ' Going through the Text setter also sends the PropertyChanged notice. Nothing stays
            ' Nothing, and a value with no string conversion makes CStr throw.
            Text = CStr(data)
        End Sub
    End Class
End Namespace
