' Holds the state of a language selection screen as WPF dependency properties for views to bind
' to, and passes itself to a lazily created LanguageSelectLogic. Callers hand in the current
' language through SetInitializeData, which records only its Id and enables cancelling. This class
' itself never assigns the language list or the chosen language. Its three commands can always
' execute.
Imports PelveNex.ViewModel
Imports Srss.BusinessLogic
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows
Imports PelveNex.Model

Namespace ViewModel

Public Class LanguageSelectViewModel
  Inherits AbstractViewModel

  Private _logic As LanguageSelectLogic = Nothing

  Public Overrides ReadOnly Property BusinessLogic As PelveNex.BusinessLogic.AbstractBusinessLogic
    Get
      ' Created on first read and then reused, so every caller shares one LanguageSelectLogic
      ' built with this view model.
      If Me._logic Is Nothing Then
        Me._logic = New LanguageSelectLogic(Me)
      End If
      Return Me._logic
    End Get
  End Property

  ''' <summary>
  ''' Each property pairs a registered dependency property with a wrapper whose setter also calls
  ''' CallRaiseEvent. WPF bindings write through SetValue directly and skip that wrapper, so the
  ''' extra notification fires only for assignments made in code.
  ''' </summary>
  Public Shared ReadOnly LanguagesProperty As DependencyProperty = DependencyProperty.Register("Languages", GetType(List(Of LanguageFileModel)), GetType(LanguageSelectViewModel), New FrameworkPropertyMetadata())

  Public Property Languages As List(Of LanguageFileModel)
    Get
      Return CType(Me.GetValue(LanguagesProperty), List(Of LanguageFileModel))
    End Get
    Set(value As List(Of LanguageFileModel))
      Me.SetValue(LanguagesProperty, value)
      Me.CallRaiseEvent(New PropertyChangedEventArgs("Languages"))
    End Set
  End Property

  Public Shared ReadOnly SelectLanguageProperty As DependencyProperty = DependencyProperty.Register("SelectLanguage", GetType(LanguageFileModel), GetType(LanguageSelectViewModel), New FrameworkPropertyMetadata())
  Public Property SelectLanguage As LanguageFileModel
    Get
      Return CType(Me.GetValue(SelectLanguageProperty), LanguageFileModel)
    End Get
    Set(value As LanguageFileModel)
      Me.SetValue(SelectLanguageProperty, value)
      Me.CallRaiseEvent(New PropertyChangedEventArgs("SelectLanguage"))
    End Set
  End Property

  ''' <summary>
  ''' The selected Id is kept apart from SelectLanguage, and setting one does not update the other.
  ''' </summary>
  Public Shared ReadOnly SelectLanguageIdProperty As DependencyProperty = DependencyProperty.Register("SelectLanguageId", GetType(String), GetType(LanguageSelectViewModel), New FrameworkPropertyMetadata())
  Public Property SelectLanguageId As String
    Get
      Return CType(Me.GetValue(SelectLanguageIdProperty), String)
    End Get
    Set(value As String)
      Me.SetValue(SelectLanguageIdProperty, value)
      Me.CallRaiseEvent(New PropertyChangedEventArgs("SelectLanguageId"))
    End Set
  End Property


  ''' <summary>
  ''' No default is given, so this reads False until SetInitializeData turns it on.
  ''' </summary>
  Public Shared ReadOnly IsCancelEnabledProperty As DependencyProperty = DependencyProperty.Register("IsCancelEnabled", GetType(Boolean), GetType(LanguageSelectViewModel), New FrameworkPropertyMetadata())
  Public Property IsCancelEnabled As Boolean
    Get
      Return CType(Me.GetValue(IsCancelEnabledProperty), Boolean)
    End Get
    Set(value As Boolean)
      Me.SetValue(IsCancelEnabledProperty, value)
      Me.CallRaiseEvent(New PropertyChangedEventArgs("IsCancelEnabled"))
    End Set
  End Property


  ''' <summary>
  ''' A plain auto-property with no change notification, unlike the dependency-backed ones above.
  ''' </summary>
  Public Property Result As Boolean
  Public Overloads Property Loaded As Windows.Input.ICommand
  Public Overloads Property OK_CLICK As Windows.Input.ICommand
  Public Overloads Property CANCEL_CLICK As Windows.Input.ICommand

  Public Sub New()
    ' Each can-execute function ignores its parameter and returns True, so none of the three
    ' commands is ever disabled.
    Me.Loaded = New AbstractViewModel.GenericCommand(Sub()

                                                     End Sub,
                                                     Function(param As Object) As Boolean
                                                       Return True
                                                     End Function, Me)

    Me.OK_CLICK = New AbstractViewModel.GenericCommand(Sub()

                                                       End Sub,
                                                     Function(param As Object) As Boolean
                                                       Return True
                                                     End Function, Me)

    Me.CANCEL_CLICK = New AbstractViewModel.GenericCommand(Sub()

                                                           End Sub,
                                                     Function(param As Object) As Boolean
                                                       Return True
                                                     End Function, Me)
  End Sub

  Public Overrides Sub SetInitializeData(data As Object)
    ' Throws InvalidCastException if data is not a LanguageFileModel, and a NullReferenceException
    ' on the next line if it is Nothing.
    Dim language As LanguageFileModel = CType(data, LanguageFileModel)
    Me.SelectLanguageId = language.Id

    Me.IsCancelEnabled = True
  End Sub

End Class
End Namespace
