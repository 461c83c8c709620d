' Holds the editable state of one RSS subscription for a WPF view: the URL, two keywords, a
' description and an hour and minute, each stored in a dependency property, along with an
' IRssService model and the commands the view binds to. The constructor builds a fresh model with
' a new RSS_ID and wires the commands. SetInitializeData may then swap in a model passed from
' outside and mark the URL as checked. The OK command's can-execute test reads UrlChecked, so that
' flag must be set before CommandExecuteCheck runs. The business-logic object is created lazily
' around this view model and reused after that.
Imports System.Windows
Imports System.Windows.Input
Imports PelveNex
Imports PelveNex.ViewModel
Imports PelveNex.BusinessLogic
Imports Srss.Model.Entity
Imports Srss.Util

Namespace ViewModel
    Public Class RssEditViewModel
        Inherits PelveNex.ViewModel.AbstractViewModel

        ''' <summary>
        ''' The first read creates an RssEditLogic around this instance and caches it in _logic, so
        ''' every later read returns that same object.
        ''' </summary>
        Public Overrides ReadOnly Property BusinessLogic As AbstractBusinessLogic
            Get
                If _logic Is Nothing Then
                    _logic = New Srss.BusinessLogic.RssEditLogic(Me)
                End If

                Return _logic
            End Get
        End Property
        ''' <summary>
        ''' Stays Nothing until BusinessLogic is first read; no other member shown assigns it.
        ''' </summary>
        Private _logic As Srss.BusinessLogic.RssEditLogic

#Region "Dependency Properties"
        ''' <summary>
        ''' The metadata gives no default value, so the string properties read back as Nothing until
        ''' they are set.
        ''' </summary>
        Public Shared ReadOnly RssUrlProperty As DependencyProperty = DependencyProperty.Register("RssUrl", GetType(String), GetType(RssEditViewModel), New FrameworkPropertyMetadata())
        Public Shared ReadOnly Keyword1Property As DependencyProperty = DependencyProperty.Register("Keyword1", GetType(String), GetType(RssEditViewModel), New FrameworkPropertyMetadata())
        Public Shared ReadOnly Keyword2Property As DependencyProperty = DependencyProperty.Register("Keyword2", GetType(String), GetType(RssEditViewModel), New FrameworkPropertyMetadata())
        Public Shared ReadOnly RssDescriptionProperty As DependencyProperty = DependencyProperty.Register("RssDescription", GetType(String), GetType(RssEditViewModel), New FrameworkPropertyMetadata())
        ''' <summary>
        ''' Hour and Minute also have no metadata default, so their getters return 0 before anything
        ''' is assigned.
        ''' </summary>
        Public Shared ReadOnly HourProperty As DependencyProperty = DependencyProperty.Register("Hour", GetType(Integer), GetType(RssEditViewModel), New FrameworkPropertyMetadata())
        Public Shared ReadOnly MinuteProperty As DependencyProperty = DependencyProperty.Register("Minute", GetType(Integer), GetType(RssEditViewModel), New FrameworkPropertyMetadata())

        ''' <summary>
        ''' Get/Set Rss URL
        ''' </summary>
        Public Property RssUrl As String
            Set(value As String)
                ' The value is stored in the dependency property first, so a handler reacting to
                ' the event below already reads the new URL through the getter.
                SetValue(RssUrlProperty, value)
                ' The event name must match the CLR property name exactly, or listeners keyed on
                ' "RssUrl" are not notified. A WPF binding that writes straight to the dependency
                ' property bypasses this setter, so the event is raised only when code assigns
                ' RssUrl.
                CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("RssUrl"))
            End Set
            Get
                Return DirectCast(GetValue(RssUrlProperty), String)
            End Get
        End Property


        ''' <summary>
        ''' Get/Set Keyword1
        ''' </summary>
        Public Property Keyword1 As String
            Set(value As String)
                SetValue(Keyword1Property, value)
                CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("Keyword1"))
            End Set
            Get
                Return DirectCast(GetValue(Keyword1Property), String)
            End Get
        End Property

        ''' <summary>
        ''' Get/Set Keyword2
        ''' </summary>
        Public Property Keyword2 As String
            Set(value As String)
                SetValue(Keyword2Property, value)
                CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("Keyword2"))
            End Set
            Get
                Return DirectCast(GetValue(Keyword2Property), String)
            End Get
        End Property

        ''' <summary>
        ''' Get/Set Rss Description
        ''' </summary>
        Public Property RssDescription As String
            Set(value As String)
                SetValue(RssDescriptionProperty, value)
                CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("RssDescription"))
            End Set
            Get
                Return DirectCast(GetValue(RssDescriptionProperty), String)
            End Get
        End Property

        ''' <summary>
        ''' Get/Set Chk Hour
        ''' </summary>
        Public Property Hour As Integer
            Set(value As Integer)
                SetValue(HourProperty, value)
                CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("Hour"))
            End Set
            Get
                ' GetValue returns Object, and DirectCast unboxes it to Integer. This works
                ' because the registered type is Integer and the metadata default is 0 rather than
                ' Nothing.
                Return DirectCast(GetValue(HourProperty), Integer)
            End Get
        End Property

        ''' <summary>
        ''' Get/Set Chk Minute
        ''' </summary>
        Public Property Minute As Integer
            Set(value As Integer)
                SetValue(MinuteProperty, value)
                CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("Minute"))
            End Set
            Get
                Return DirectCast(GetValue(MinuteProperty), Integer)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Chk Hours
        ''' </summary>
        Public Property Hours As List(Of KeyValuePair(Of Integer, Integer)) = MasterUtil.GetHours

        ''' <summary>
        ''' Chk Minutes
        ''' </summary>
        Public Property Minutes As List(Of KeyValuePair(Of Integer, Integer)) = MasterUtil.GetMinutes

        ''' <summary>
        ''' Chk Url Backup
        ''' </summary>
        Public Property BackupUrl As String

        ''' <summary>
        ''' Starts as the model created in New. It is replaced only when SetInitializeData receives
        ''' data.
        ''' </summary>
        Public Property Service As IRssService
        ''' <summary>
        ''' False for a new subscription, which keeps the OK command unavailable. Only
        ''' SetInitializeData sets it to True in the code shown.
        ''' </summary>
        Public Property UrlChecked As Boolean = False

        Public Property IsLoading As Boolean

        Public Property IsOk As Boolean = False


        Public Property Loaded As ICommand

        Public Property ContentRendered As ICommand
        ''' <summary>
        ''' Url Test Command
        ''' </summary>
        Public Property UrlTest As ICommand
        ''' <summary>
        ''' Keyword1 Clear Command
        ''' </summary>
        Public Property Keyword1Clear As ICommand

        ''' <summary>
        ''' Keyword2 Clear Command
        ''' </summary>
        Public Property Keyword2Clear As ICommand

        ''' <summary>
        ''' Ok Button Command
        ''' </summary>
        Public Property OkButton As ICommand

        ''' <summary>
        ''' Cancel Button Command
        ''' </summary>
        Public Property CancelButton As ICommand

        ''' <summary>
        ''' Url Change Command
        ''' </summary>
        Public Property UrlChange As ICommand
        ''' <summary>
        ''' Change Button Command
        ''' </summary>
        Public Property ChangeURL As ICommand

        ''' <summary>
        ''' Property initializers such as Hours, Minutes and UrlChecked run before this body, so
        ''' those lists are filled once per instance.
        ''' </summary>
        Public Sub New()
            ' A new subscription gets a fresh RSS_ID. SetInitializeData with data replaces this
            ' model, ID included.
            Service = New RssServiceModel()
            Service.RSS_ID = Guid.NewGuid()

            ' Each GenericCommand receives an action, a can-execute predicate over the command
            ' parameter, and this view model as its last argument. Every predicate here except the
            ' OK command's returns True unconditionally.
            Loaded = New GenericCommand(Sub()
                                        End Sub, Function(param As Object) As Boolean
                                                     Return True
                                                 End Function, Me)

            UrlTest = New GenericCommand(Sub()
                                         End Sub, Function(param As Object) As Boolean
                                                      Return True
                                                  End Function, Me)

            Keyword1Clear = New GenericCommand(Sub()
                                               End Sub, Function(param As Object) As Boolean
                                                            Return True
                                                        End Function, Me)

            Keyword2Clear = New GenericCommand(Sub()
                                               End Sub, Function(param As Object) As Boolean
                                                            Return True
                                                        End Function, Me)

            ' This is the only command whose availability depends on state.
            OkButton = New GenericCommand(Sub()

                                          End Sub, Function(param As Object) As Boolean
                                                       ' UrlChecked is read each time the predicate is
                                                       ' evaluated, not captured when the command is built.
                                                       ' A later change to the flag therefore takes effect
                                                       ' the next time availability is queried.
                                                       Return UrlChecked
                                                   End Function, Me)

            CancelButton = New GenericCommand(Sub()
                                              End Sub, Function(param As Object) As Boolean
                                                           Return True
                                                       End Function, Me)

            UrlChange = New GenericCommand(Sub()
                                           End Sub, Function(param As Object) As Boolean
                                                        Return True
                                                    End Function, Me)

            ChangeURL = New GenericCommand(Sub()
                                           End Sub, Function(param As Object) As Boolean
                                                        Return True
                                                    End Function, Me)

            ContentRendered = New GenericCommand(Sub()
                                                 End Sub, Function(param As Object) As Boolean
                                                              Return True
                                                          End Function, Me)

        End Sub

        ''' <summary>
        ''' Called with the object to edit, or with Nothing for a new entry. For example, passing an
        ''' existing RssServiceModel replaces Service, sets UrlChecked to True, and enables OK.
        ''' Passing Nothing keeps the new model with its fresh Guid and leaves OK unavailable.
        ''' </summary>
        Public Overrides Sub SetInitializeData(data As Object)
            ' DirectCast throws InvalidCastException when data is neither Nothing nor a
            ' RssServiceModel. With no data, the new model built in New is kept.
            If data IsNot Nothing Then Service = DirectCast(data, RssServiceModel)

            ' Data that is supplied is treated as an already-checked URL, so editing an existing
            ' entry does not require the URL to be checked again before OK.
            If data IsNot Nothing Then
                UrlChecked = True
                ' Comes after UrlChecked is assigned, so any can-execute re-evaluation it triggers
                ' sees True for the OK command.
                CommandExecuteCheck()
            End If

        End Sub
    End Class
End Namespace
