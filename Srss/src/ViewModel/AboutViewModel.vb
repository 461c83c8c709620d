Imports PelveNex.ViewModel
Imports Srss.BusinessLogic
Imports Srss.Model.License
Imports System.ComponentModel
Imports System.Windows


Namespace ViewModel
Public Class AboutViewModel
  Inherits PelveNex.ViewModel.AbstractViewModel


  ''' <summary>
  ''' BusinessLogic is the only member that assigns this field, and nothing resets it, so one
  ''' AboutLogic serves this instance for its whole life.
  ''' </summary>
  Private _logic As AboutLogic = Nothing

  ''' <summary>
  ''' The logic object is created on first access and reused afterwards; it receives this view
  ''' model.
  ''' </summary>
  Public Overrides ReadOnly Property BusinessLogic As PelveNex.BusinessLogic.AbstractBusinessLogic
    Get
      ' On the first read the field is Nothing, so an AboutLogic is built; every later read goes
      ' straight to the Return.
      If Me._logic Is Nothing Then
        Me._logic = New AboutLogic(Me)
      End If
      Return Me._logic
    End Get
  End Property

  ''' <summary>
  ''' The setter also raises PropertyChanged through CallRaiseEvent; the name passed there must
  ''' match the registered name "ProductName".
  ''' </summary>
  Public Shared ReadOnly ProductNameProperty As DependencyProperty = DependencyProperty.Register("ProductName", GetType(String), GetType(AboutViewModel), New FrameworkPropertyMetadata())
  Public Property ProductName As String
    Get
      ' The metadata gives no default value, so until the setter runs, GetValue yields Nothing and
      ' the CType returns Nothing.
      Return CType(Me.GetValue(ProductNameProperty), String)
    End Get
    Set(value As String)
      ' SetValue runs before CallRaiseEvent, so a handler of PropertyChanged that reads
      ' ProductName already sees the new value.
      Me.SetValue(ProductNameProperty, value)
      Me.CallRaiseEvent(New PropertyChangedEventArgs("ProductName"))
    End Set
  End Property

  ''' <summary>
  ''' As with ProductName, the registered name, the name in PropertyChangedEventArgs and the
  ''' property's own name must all be the same "ProductVersion".
  ''' </summary>
  Public Shared ReadOnly ProductVersionProperty As DependencyProperty = DependencyProperty.Register("ProductVersion", GetType(String), GetType(AboutViewModel), New FrameworkPropertyMetadata())
  Public Property ProductVersion As String
    Get
      Return CType(Me.GetValue(ProductVersionProperty), String)
    End Get
    Set(value As String)
      Me.SetValue(ProductVersionProperty, value)
      ' CallRaiseEvent is called on every set; this setter does not compare the old and new values
      ' first.
      Me.CallRaiseEvent(New PropertyChangedEventArgs("ProductVersion"))
    End Set
  End Property

  ''' <summary>
  ''' Follows the same pattern, with "ProductCopyRight" as the single name used in all three places.
  ''' </summary>
  Public Shared ReadOnly ProductCopyRightProperty As DependencyProperty = DependencyProperty.Register("ProductCopyRight", GetType(String), GetType(AboutViewModel), New FrameworkPropertyMetadata())
  Public Property ProductCopyRight As String
    Get
      Return CType(Me.GetValue(ProductCopyRightProperty), String)
    End Get
    Set(value As String)
      Me.SetValue(ProductCopyRightProperty, value)
      Me.CallRaiseEvent(New PropertyChangedEventArgs("ProductCopyRight"))
    End Set
  End Property

  ''' <summary>
  ''' Follows the same pattern; a Nothing value is stored and announced like any other string.
  ''' </summary>
  Public Shared ReadOnly ProductLicenseProperty As DependencyProperty = DependencyProperty.Register("ProductLicense", GetType(String), GetType(AboutViewModel), New FrameworkPropertyMetadata())
  Public Property ProductLicense As String
    Get
      Return CType(Me.GetValue(ProductLicenseProperty), String)
    End Get
    Set(value As String)
      Me.SetValue(ProductLicenseProperty, value)
      Me.CallRaiseEvent(New PropertyChangedEventArgs("ProductLicense"))
    End Set
  End Property

  ''' <summary>
  ''' Registered read-only, so it can be set only through ComponentsKey. The default collection in
  ''' the metadata is one instance shared by every AboutViewModel until Components is assigned.
  ''' </summary>
  Public Shared ReadOnly ComponentsKey As DependencyPropertyKey = DependencyProperty.RegisterReadOnly("Components", GetType(SoftwareLicenseCollection), GetType(AboutViewModel), New FrameworkPropertyMetadata(New SoftwareLicenseCollection(), FrameworkPropertyMetadataOptions.None))
  ''' <summary>
  ''' This public handle is enough for GetValue, but writing requires ComponentsKey, as the setter
  ''' below uses.
  ''' </summary>
  Public Shared ReadOnly ComponentsProperty As DependencyProperty = ComponentsKey.DependencyProperty
  Public Property Components As SoftwareLicenseCollection
    Get
      ' Adding items to the collection returned before any assignment changes the one default
      ' instance that every other unassigned AboutViewModel also returns.
      Return CType(Me.GetValue(ComponentsProperty), SoftwareLicenseCollection)
    End Get
    Set(value As SoftwareLicenseCollection)
      ' Assigning Components raises no PropertyChanged, unlike the string properties above.
      Me.SetValue(ComponentsKey, value)
    End Set
  End Property

  ''' <summary>
  ''' These four commands are auto properties, assigned once in New; their public setters let other
  ''' code replace them.
  ''' </summary>
  Public Property VersionViewLicense As Windows.Input.ICommand
  Public Property Loaded As Windows.Input.ICommand
  Public Property Close As Windows.Input.ICommand
  Public Property GoJalvazaWeb As Windows.Input.ICommand

  ''' <summary>
  ''' Each command's CanExecute always returns True, so controls bound to them are always enabled.
  ''' </summary>
  Sub New()
    ' The execute delegate is an empty Sub, so running VersionViewLicense does nothing itself; the
    ' third argument hands this view model to GenericCommand.
    Me.VersionViewLicense = New AbstractViewModel.GenericCommand(Sub()
                                                                 End Sub,
                                                                 Function(param As Object) As Boolean
                                                                   Return True
                                                                 End Function, Me)
    Me.Loaded = New AbstractViewModel.GenericCommand(Sub()
                                                     End Sub,
                                                     Function(param As Object) As Boolean
                                                       Return True
                                                     End Function, Me)
    Me.Close = New AbstractViewModel.GenericCommand(Sub()
                                                    End Sub,
                                                    Function(param As Object) As Boolean
                                                      Return True
                                                    End Function, Me)
    ' Like the three commands above, GoJalvazaWeb has an empty action and a CanExecute that
    ' returns True.
    Me.GoJalvazaWeb = New AbstractViewModel.GenericCommand(Sub()

                                                            End Sub,
                                                    Function(param As Object) As Boolean
                                                      Return True
                                                    End Function, Me)
  End Sub

End Class
End Namespace
