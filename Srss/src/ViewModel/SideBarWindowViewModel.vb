' Holds the state of a side-bar window for WPF binding: size and position, two panel brushes,
' visibility, RSS source and service collections, selection IDs, an update date, and context-menu
' and disabled flags. Most of these values live in dependency properties that are read and written
' through GetValue and SetValue. Each of those setters stores the value and then passes a
' PropertyChangedEventArgs naming the property to CallRaiseEvent. The constructor creates twelve
' commands with empty execute delegates, and three of them are enabled only while
' ListViewSelectItems has entries. The business logic is built lazily around this instance, and
' the view supplies its ListView on demand through the ObtainingListView event.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Media
Imports PelveNex.BusinessLogic
Imports PelveNex.ViewModel
Imports Srss.BusinessLogic
Imports Srss.Model.Entity
Imports System.Collections.ObjectModel
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Srss.Model

Namespace ViewModel

    ''' <summary>
    ''' SideBarWindow用ViewModel
    ''' </summary>
    Public Class SideBarWindowViewModel
        Inherits AbstractViewModel

        ''' <summary>
        ''' Raised only from GetListView in this class. A handler hands back a ListView by setting
        ''' Instance on the passed args, so this class never stores the control.
        ''' </summary>
        Public Event ObtainingListView As EventHandler(Of EventArg.ObtainingListViewEventArgs)

        ''' <summary>
        ''' Stays Nothing until BusinessLogic is first read. This instance is passed to its
        ''' constructor, which gives the logic object a reference back to the view model.
        ''' </summary>
        Dim _logic As Srss.BusinessLogic.SideBarWindowLogic

        Public Const MOVING_DISTANCE As Integer = 5
        Public Const MOVING_INTERVAL As Integer = 20

        Public Overrides ReadOnly Property BusinessLogic As AbstractBusinessLogic
            Get
                ' The first read creates the logic, and later reads return that same object.
                ' Callers receive it typed as AbstractBusinessLogic, so they need a cast to reach
                ' SideBarWindowLogic members.
                If _logic Is Nothing Then _logic = New Srss.BusinessLogic.SideBarWindowLogic(Me)
                Return _logic
            End Get
        End Property

        ''' <summary>
        ''' The explicit values 10 and 20 are what an integer conversion of Location yields. Neither
        ''' is 0, so the default value of the enum type matches no named member.
        ''' </summary>
        Public Enum SideBarLocation
            Left = 10
            Right = 20
        End Enum

#Region "プロパティ"

        ''' <summary>
        ''' Registered without metadata, so the value is the Double default, 0, until something sets
        ''' it. Height, Left and Top are registered the same way.
        ''' </summary>
        Public Shared ReadOnly Property WidthProperty As DependencyProperty = DependencyProperty.Register("Width", GetType(Double), GetType(SideBarWindowViewModel))
        Public Property Width As Double
            Get
                ' GetValue returns Object, and CDbl converts the boxed Double back.
                Return CDbl(GetValue(WidthProperty))
            End Get
            Set(value As Double)
                SetValue(WidthProperty, value)
                ' CallRaiseEvent runs on every assignment, even when the new value equals the old
                ' one. It runs only after SetValue, so a listener that reads Width sees the stored
                ' value. Every dependency-backed setter below follows this order.
                CallRaiseEvent(New PropertyChangedEventArgs("Width"))
            End Set
        End Property

        Public Shared ReadOnly Property HeightProperty As DependencyProperty = DependencyProperty.Register("Height", GetType(Double), GetType(SideBarWindowViewModel))
        Public Property Height As Double
            Get
                Return CDbl(GetValue(HeightProperty))
            End Get
            Set(value As Double)
                SetValue(HeightProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("Height"))
            End Set
        End Property

        Public Shared ReadOnly Property LeftProperty As DependencyProperty = DependencyProperty.Register("Left", GetType(Double), GetType(SideBarWindowViewModel))
        Public Property Left As Double
            Get
                Return CDbl(GetValue(LeftProperty))
            End Get
            Set(value As Double)
                SetValue(LeftProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("Left"))
            End Set
        End Property

        Public Shared ReadOnly Property TopProperty As DependencyProperty = DependencyProperty.Register("Top", GetType(Double), GetType(SideBarWindowViewModel))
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
        ''' An empty FrameworkPropertyMetadata leaves the default as Nothing, so BackColorPanel is
        ''' Nothing until a brush is assigned. InfoColorPanel, RssServices, SelectServices and
        ''' RssServiceList are registered the same way.
        ''' </summary>
        Public Shared ReadOnly BackColorPanelProperty As DependencyProperty = DependencyProperty.Register("BackColorPanel", GetType(SolidColorBrush), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property BackColorPanel As SolidColorBrush
            Get
                ' DirectCast of Nothing yields Nothing, so before any brush is set this getter
                ' returns Nothing instead of throwing.
                Return DirectCast(GetValue(BackColorPanelProperty), SolidColorBrush)
            End Get
            Set(value As SolidColorBrush)
                SetValue(BackColorPanelProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("BackColorPanel"))
            End Set
        End Property

        Public Shared ReadOnly InfoColorPanelProperty As DependencyProperty = DependencyProperty.Register("InfoColorPanel", GetType(SolidColorBrush), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property InfoColorPanel As SolidColorBrush
            Get
                Return DirectCast(GetValue(InfoColorPanelProperty), SolidColorBrush)
            End Get
            Set(value As SolidColorBrush)
                SetValue(InfoColorPanelProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("InfoColorPanel"))
            End Set
        End Property

        ''' <summary>
        ''' OpendLeft, ClosedLeft, Location and ParentWindow are plain auto-properties, not
        ''' dependency properties. Their setters never call CallRaiseEvent, so bindings are not told
        ''' when they change.
        ''' </summary>
        Public Property OpendLeft As Double

        Public Property ClosedLeft As Double

        ''' <summary>
        ''' Nullable, so Nothing means no side has been chosen. Test HasValue before reading Value.
        ''' </summary>
        Public Property Location As SideBarLocation?

        ''' <summary>
        ''' Friend limits access to the same assembly.
        ''' </summary>
        Friend Property ParentWindow As Window

        ''' <summary>
        ''' Registered without metadata, so it starts at the default of the Visibility enum, which
        ''' is Visibility.Visible.
        ''' </summary>
        Public Shared ReadOnly Property VisibleProperty As DependencyProperty = DependencyProperty.Register("Visible", GetType(Visibility), GetType(SideBarWindowViewModel))
        Public Property Visible As Visibility
            Get
                Return DirectCast(GetValue(VisibleProperty), Visibility)
            End Get
            Set(value As Visibility)
                SetValue(VisibleProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("Visible"))
            End Set
        End Property

        ''' <summary>
        ''' The default collection in this metadata is created once, when the type is registered.
        ''' Every instance that never assigns RssSources therefore reads and changes that same
        ''' collection object.
        ''' </summary>
        Public Shared ReadOnly RssSourcesProperty As DependencyProperty = DependencyProperty.Register("RssSources", GetType(ObservableCollection(Of IRssItemStore)), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata(New ObservableCollection(Of IRssItemStore)()))
        Public Property RssSources As ObservableCollection(Of IRssItemStore)
            Get
                Return DirectCast(GetValue(RssSourcesProperty), ObservableCollection(Of IRssItemStore))
            End Get
            Set(value As ObservableCollection(Of IRssItemStore))
                SetValue(RssSourcesProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("RssSources"))
            End Set
        End Property

        Public Shared ReadOnly RssServicesProperty As DependencyProperty = DependencyProperty.Register("RssServices", GetType(ObservableCollection(Of IRssService)), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property RssServices As ObservableCollection(Of IRssService)
            Get
                Return DirectCast(GetValue(RssServicesProperty), ObservableCollection(Of IRssService))
            End Get
            Set(value As ObservableCollection(Of IRssService))
                SetValue(RssServicesProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("RssServices"))
            End Set
        End Property

        Public Shared ReadOnly SelectServicesProperty As DependencyProperty = DependencyProperty.Register("SelectServices", GetType(IRssService), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property SelectServices As IRssService
            Get
                Return DirectCast(GetValue(SelectServicesProperty), IRssService)
            End Get
            Set(value As IRssService)
                SetValue(SelectServicesProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("SelectServices"))
            End Set
        End Property


        ''' <summary>
        ''' SelectRssID and SelectedListRssID are independent Guid properties; setting one leaves
        ''' the other as it was.
        ''' </summary>
        Public Shared ReadOnly SelectRssIDProperty As DependencyProperty = DependencyProperty.Register("SelectRssID", GetType(Guid), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property SelectRssID As Guid
            Get
                Return DirectCast(GetValue(SelectRssIDProperty), Guid)
            End Get
            Set(value As Guid)
                SetValue(SelectRssIDProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("SelectRssID"))
            End Set
        End Property

        Public Shared ReadOnly SelectedListRssIDProperty As DependencyProperty = DependencyProperty.Register("SelectedListRssID", GetType(Guid), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property SelectedListRssID As Guid
            Get
                Return DirectCast(GetValue(SelectedListRssIDProperty), Guid)
            End Get
            Set(value As Guid)
                SetValue(SelectedListRssIDProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("SelectedListRssID"))
            End Set
        End Property

        ''' <summary>
        ''' Date in the registration and System.DateTime in the property are the same type in Visual
        ''' Basic, so the getter's DirectCast simply unboxes. The value starts as the default Date.
        ''' </summary>
        Public Shared ReadOnly RssUpdateDateProperty As DependencyProperty = DependencyProperty.Register("RssUpdateDate", GetType(Date), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property RssUpdateDate As System.DateTime
            Get
                Return DirectCast(GetValue(RssUpdateDateProperty), System.DateTime)
            End Get
            Set(value As System.DateTime)
                SetValue(RssUpdateDateProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("RssUpdateDate"))
            End Set
        End Property

        ''' <summary>
        ''' Holds IRssItemStoreCount items, unlike RssSources, which holds IRssItemStore. It starts
        ''' as Nothing rather than an empty collection.
        ''' </summary>
        Public Shared ReadOnly RssServiceListProperty As DependencyProperty = DependencyProperty.Register("RssServiceList", GetType(ObservableCollection(Of IRssItemStoreCount)), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property RssServiceList As ObservableCollection(Of IRssItemStoreCount)
            Get
                Return DirectCast(GetValue(RssServiceListProperty), ObservableCollection(Of IRssItemStoreCount))
            End Get
            Set(value As ObservableCollection(Of IRssItemStoreCount))
                SetValue(RssServiceListProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("RssServiceList"))
            End Set
        End Property

        ''' <summary>
        ''' This property and IsDisabled both start as False, the Boolean default from empty
        ''' metadata.
        ''' </summary>
        Public Shared ReadOnly ContextMenuIsOpenProperty As DependencyProperty = DependencyProperty.Register("ContextMenuIsOpen", GetType(Boolean), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property ContextMenuIsOpen As Boolean
            Get
                Return DirectCast(GetValue(ContextMenuIsOpenProperty), Boolean)
            End Get
            Set(value As Boolean)
                SetValue(ContextMenuIsOpenProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("ContextMenuIsOpen"))
            End Set
        End Property

        Public Shared ReadOnly IsDisabledProperty As DependencyProperty = DependencyProperty.Register("IsDisabled", GetType(Boolean), GetType(SideBarWindowViewModel), New FrameworkPropertyMetadata())
        Public Property IsDisabled As Boolean
            Get
                Return DirectCast(GetValue(IsDisabledProperty), Boolean)
            End Get
            Set(value As Boolean)
                SetValue(IsDisabledProperty, value)
                CallRaiseEvent(New PropertyChangedEventArgs("IsDisabled"))
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly auto-property initialised once per instance, so the list reference never
        ''' changes but its contents can. RssItemBrowses, RssItemRemoved and RssItemReaded read its
        ''' Count on each CanExecute query, so filling or clearing this list decides whether they
        ''' are enabled. A List raises no change notification of its own.
        ''' </summary>
        Public ReadOnly Property ListViewSelectItems As List(Of IRssItemStore) = New List(Of IRssItemStore)

        ''' <summary>
        ''' This property and the four below are plain Boolean auto-properties. They start as False
        ''' and raise no change notification.
        ''' </summary>
        Public Property WorkingOpenMethod As Boolean
        Public Property OpenMethodSkip As Boolean
        Public Property WorkingCloseMethod As Boolean
        Public Property CloseMethodCancel As Boolean
        Public Property WindowShowed As Boolean
#End Region

#Region "Command"

        '● [Property]

        ''' <summary>
        ''' 読込時のコマンド
        ''' </summary>
        Public Property Loaded As ICommand

        ''' <summary>
        ''' 表示時のコマンド
        ''' </summary>
        Public Property ShowWindowICommand As ICommand

        ''' <summary>
        ''' 移動キャンセル
        ''' </summary>
        Public Property MovingCancelICommand As ICommand

        ''' <summary>
        ''' 非表示時のコマンド
        ''' </summary>
        Public Property HiddenWindowICommand As ICommand

        ''' <summary>
        ''' RSSソース選択時のコマンド
        ''' </summary>
        Public Property SelectedRssChange As ICommand

        ''' <summary>
        ''' ListView(Rssソース)上でクリック時のコマンド
        ''' </summary>
        Public Property ListViewSelected As ICommand


        ''' <summary>
        ''' Its CanExecute delegate always returns True, so, like ListViewSelected, it is never
        ''' gated by the selection.
        ''' </summary>
        Public Property ListViewSelectChange As ICommand

        ''' <summary>
        ''' ブラウザを開くコマンド[単数]
        ''' </summary>
        Public Property RssItemBrowse As ICommand
        ''' <summary>
        ''' ブラウザを開くコマンド[複数]
        ''' </summary>
        Public Property RssItemBrowses As ICommand


        ''' <summary>
        ''' RSS項目削除時のコマンド
        ''' </summary>
        Public Property RssItemRemoved As ICommand


        ''' <summary>
        ''' RSS項目既読時のコマンド
        ''' </summary>
        Public Property RssItemReaded As ICommand


        ''' <summary>
        ''' RSSヘルプページを開くコマンド
        ''' </summary>
        Public Property OpenHelp As ICommand

#End Region

#Region "イニシャライザー"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()

            ' Every command here gets Sub() Return, an empty body, as its execute delegate and Me
            ' as the third argument. Nine of them use Function(param) True, which ignores both the
            ' parameter and the selection. The command properties have public setters, so other
            ' code can replace any of these instances.
            Loaded = New GenericCommand(Sub() Return, Function(param) True, Me)

            ShowWindowICommand = New GenericCommand(Sub() Return, Function(param) True, Me)

            MovingCancelICommand = New GenericCommand(Sub() Return, Function(param) True, Me)

            HiddenWindowICommand = New GenericCommand(Sub() Return, Function(param) True, Me)

            SelectedRssChange = New GenericCommand(Sub() Return, Function(param) True, Me)

            ListViewSelected = New GenericCommand(Sub() Return, Function(param) True, Me)

            ListViewSelectChange = New GenericCommand(Sub() Return, Function(param) True, Me)

            RssItemBrowse = New GenericCommand(Sub() Return, Function(param) True, Me)

            OpenHelp = New GenericCommand(Sub() Return, Function(param) True, Me)

            ' This lambda refers to ListViewSelectItems on Me and checks Count each time it is
            ' queried. With two items in the list it returns True; once the list is emptied it
            ' returns False. The parameter is ignored.
            RssItemBrowses = New GenericCommand(Sub() Return, Function(param)
                                                                  Return ListViewSelectItems.Count > 0
                                                              End Function, Me)

            ' Same Count > 0 gate as RssItemBrowses, written as a separate lambda. Changing the
            ' condition here does not change the other two commands.
            RssItemRemoved = New GenericCommand(Sub() Return, Function(param)
                                                                  Return ListViewSelectItems.Count > 0
                                                              End Function, Me)

            ' Third copy of the same gate, so RssItemReaded is enabled exactly when RssItemBrowses
            ' and RssItemRemoved are.
            RssItemReaded = New GenericCommand(Sub() Return, Function(param)
                                                                 Return ListViewSelectItems.Count > 0
                                                             End Function, Me)

        End Sub

        ''' <summary>
        ''' ※使わないのでどうでもよい
        ''' </summary>
        Public Overrides Sub SetInitializeData(data As Object)
        End Sub

        ''' <summary>
        ''' リストビューを取得
        ''' </summary>
        Private Function GetListView() As ListView
            ' A new args object is created on each call, so an Instance set during an earlier
            ' lookup never carries into the next one.
            Dim e = New EventArg.ObtainingListViewEventArgs
            ' RaiseEvent runs the subscribers synchronously, in subscription order, and does
            ' nothing when none are attached. If several handlers set Instance, the one that runs
            ' last determines the result.
            RaiseEvent ObtainingListView(Me, e)
            ' Returns Instance as the handlers left it. With no subscriber it keeps whatever value
            ' a new ObtainingListViewEventArgs starts with, so callers must handle that case.
            Return e.Instance
        End Function

#End Region

    End Class

End Namespace
