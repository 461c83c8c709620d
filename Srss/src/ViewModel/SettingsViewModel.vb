' Holds the values a settings window binds to: the RSS service collection, the application list,
' four colors for enabled and disabled states, a button visibility flag, and two counts. Each
' value is stored as a WPF dependency property registered on this type, and each setter also
' raises PropertyChanged through the base class, so binding targets are notified both ways. A
' SettingsLogic object is created on first access to BusinessLogic and is given this view model.
' The constructor assigns every command: eight get an empty action with an always-true check, and
' SaveSetting uses a different GenericCommand overload.
Imports PelveNex.ViewModel
Imports Srss.Model.Entity
Imports Srss.BusinessLogic
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Media

Namespace ViewModel
    ''' <summary>
    ''' 設定画面のView Model
    ''' </summary>
    Public Class SettingsViewModel
        Inherits AbstractViewModel

        ''' <summary>
        ''' Business logic
        ''' </summary>
        Dim _logic As SettingsLogic

        ''' <summary>
        ''' Business logicの取得
        ''' </summary>
        Public Overrides ReadOnly Property BusinessLogic As PelveNex.BusinessLogic.AbstractBusinessLogic
            Get
                ' The logic is created only on the first read and then reused, because _logic is
                ' assigned only while it is Nothing. Passing Me gives SettingsLogic a reference to
                ' this view model.
                If _logic Is Nothing Then _logic = New SettingsLogic(Me)
                Return _logic
            End Get
        End Property

        ''' <summary>
        ''' RSSサービス
        ''' </summary>
        Public Shared ReadOnly ServiceProperty As DependencyProperty = DependencyProperty.Register("Service", GetType(ObservableCollection(Of IRssService)), GetType(SettingsViewModel), New FrameworkPropertyMetadata())
        ''' <summary>
        ''' RSSサービスプロパティ
        ''' </summary>
        Public Property Service As ObservableCollection(Of IRssService)
            Get
                ' GetValue returns Object, which is converted to the property type on return.
                ' Until a value is set, this returns Nothing, because the metadata registers no
                ' default value.
                Return Me.GetValue(ServiceProperty)
            End Get
            Set(value As ObservableCollection(Of IRssService))
                ' SetValue runs before the event so that PropertyChanged handlers read the new
                ' value. The event is raised on every assignment, even when the value has not
                ' changed.
                Me.SetValue(ServiceProperty, value)
                ' The name passed here must match the name given to DependencyProperty.Register;
                ' otherwise bindings listening for "Service" are not notified.
                Me.CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("Service"))
            End Set
        End Property

        ''' <summary>
        ''' アプリケーションリスト
        ''' </summary>
        Public Shared ReadOnly ApplicationsProperty As DependencyProperty = DependencyProperty.Register("Applications", GetType(ApplicationListModel), GetType(SettingsViewModel), New FrameworkPropertyMetadata())
        ''' <summary>
        ''' アプリケーションリストプロパティ
        ''' </summary>
        Public Property Applications As ApplicationListModel
            Get
                ' No default is registered, so this is Nothing until the list is assigned.
                Return Me.GetValue(ApplicationsProperty)
            End Get
            Set(value As ApplicationListModel)
                Me.SetValue(ApplicationsProperty, value)
                ' Assigning a new ApplicationListModel instance raises the event; changes made
                ' inside the existing instance do not pass through this setter.
                Me.CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("Applications"))
            End Set
        End Property

        ''' <summary>
        ''' 有効時の前景色
        ''' </summary>
        Public Shared ReadOnly ForeGroundColorEnabledProperty As DependencyProperty = DependencyProperty.Register("ForeGroundColorEnabled", GetType(Color), GetType(SettingsViewModel), New FrameworkPropertyMetadata())
        ''' <summary>
        ''' 有効時の前景色プロパティ
        ''' </summary>
        Public Property ForeGroundColorEnabled As Color
            Get
                ' Because no default is registered for a value type, an unset color reads as the
                ' default Color structure, not Nothing.
                Return Me.GetValue(ForeGroundColorEnabledProperty)
            End Get
            Set(value As Color)
                Me.SetValue(ForeGroundColorEnabledProperty, value)
                Me.CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("ForeGroundColorEnabled"))
            End Set
        End Property

        ''' <summary>
        ''' 有効時の背景色
        ''' </summary>
        Public Shared ReadOnly BackGroundColorEnabledProperty As DependencyProperty = DependencyProperty.Register("BackGroundColorEnabled", GetType(Color), GetType(SettingsViewModel), New FrameworkPropertyMetadata())
        ''' <summary>
        ''' 有効時の背景色プロパティ
        ''' </summary>
        Public Property BackGroundColorEnabled As Color
            Get
                ' Same pattern as ForeGroundColorEnabled: the value comes from the dependency
                ' property store, not from a backing field.
                Return Me.GetValue(BackGroundColorEnabledProperty)
            End Get
            Set(value As Color)
                Me.SetValue(BackGroundColorEnabledProperty, value)
                Me.CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("BackGroundColorEnabled"))
            End Set
        End Property

        ''' <summary>
        ''' 無効時の前景色
        ''' </summary>
        Public Shared ReadOnly ForeGroundColorDisabledProperty As DependencyProperty = DependencyProperty.Register("ForeGroundColorDisabled", GetType(Color), GetType(SettingsViewModel), New FrameworkPropertyMetadata())
        ''' <summary>
        ''' 無効時の前景色プロパティ
        ''' </summary>
        Public Property ForeGroundColorDisabled As Color
            Get
                ' Enabled and disabled colors are separate properties, so setting one pair does
                ' not change the other.
                Return Me.GetValue(ForeGroundColorDisabledProperty)
            End Get
            Set(value As Color)
                Me.SetValue(ForeGroundColorDisabledProperty, value)
                Me.CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("ForeGroundColorDisabled"))
            End Set
        End Property

        ''' <summary>
        ''' 無効時の背景色
        ''' </summary>
        Public Shared ReadOnly BackGroundColorDisabledProperty As DependencyProperty = DependencyProperty.Register("BackGroundColorDisabled", GetType(Color), GetType(SettingsViewModel), New FrameworkPropertyMetadata())
        ''' <summary>
        ''' 無効時の背景色プロパティ
        ''' </summary>
        Public Property BackGroundColorDisabled As Color
            Get
                ' An unset disabled background also reads as the default Color structure.
                Return Me.GetValue(BackGroundColorDisabledProperty)
            End Get
            Set(value As Color)
                Me.SetValue(BackGroundColorDisabledProperty, value)
                Me.CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("BackGroundColorDisabled"))
            End Set
        End Property

        ''' <summary>
        ''' Rss追加・編集ボタン表示制制御
        ''' </summary>
        Public Shared ReadOnly RssButtonIsVisibledProperty As DependencyProperty = DependencyProperty.Register("RssButtonIsVisibled", GetType(Boolean), GetType(SettingsViewModel), New FrameworkPropertyMetadata())
        ''' <summary>
        ''' Rss追加・編集ボタン表示制制御プロパティ
        ''' </summary>
        Public Property RssButtonIsVisibled As Boolean
            Get
                ' No default is registered for this Boolean, so it reads False until it is set.
                Return Me.GetValue(RssButtonIsVisibledProperty)
            End Get
            Set(value As Boolean)
                Me.SetValue(RssButtonIsVisibledProperty, value)
                Me.CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("RssButtonIsVisibled"))
            End Set
        End Property

        ''' <summary>
        ''' 保存数
        ''' </summary>
        Public Shared ReadOnly SaveCountProperty As DependencyProperty = DependencyProperty.Register("SaveCount", GetType(Integer), GetType(SettingsViewModel), New FrameworkPropertyMetadata(1))
        ''' <summary>
        ''' 保存数プロパティ
        ''' </summary>
        Public Property SaveCount As Integer
            Get
                ' An unset value reads 1, from the FrameworkPropertyMetadata(1) default. That
                ' default must be an Integer to match the registered type; a value of another type
                ' would make registration fail.
                Return Me.GetValue(SaveCountProperty)
            End Get
            Set(value As Integer)
                ' No range check is done here, so zero or negative counts are stored as given.
                Me.SetValue(SaveCountProperty, value)
                Me.CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("SaveCount"))
            End Set
        End Property


        ''' <summary>
        ''' RSS記事表示数
        ''' </summary>
        Public Shared ReadOnly DisplayCountProperty As DependencyProperty = DependencyProperty.Register("DisplayCount", GetType(Integer), GetType(SettingsViewModel), New FrameworkPropertyMetadata(1))
        ''' <summary>
        ''' RSS記事表示数プロパティ
        ''' </summary>
        Public Property DisplayCount As Integer
            Get
                ' DisplayCount also has a registered default of 1. It is independent of SaveCount,
                ' and nothing here keeps one within the other.
                Return Me.GetValue(DisplayCountProperty)
            End Get
            Set(value As Integer)
                ' Like the other setters, this raises PropertyChanged after SetValue, even for a
                ' repeated value.
                Me.SetValue(DisplayCountProperty, value)
                Me.CallRaiseEvent(New System.ComponentModel.PropertyChangedEventArgs("DisplayCount"))
            End Set
        End Property

        ''' <summary>
        ''' アプリケーション追加処理
        ''' </summary>
        Public Property AddApplication As Input.ICommand
        ''' <summary>
        ''' アプリケーション削除処理
        ''' </summary>
        Public Property RemoveApplication As Input.ICommand
        ''' <summary>
        ''' Rss更新処理
        ''' </summary>
        Public Property EditRss As Input.ICommand
        ''' <summary>
        ''' Rss削除処理
        ''' </summary>
        Public Property RemoveRss As Input.ICommand
        ''' <summary>
        ''' Loaded処理
        ''' </summary>
        Public Property Loaded As Input.ICommand
        ''' <summary>
        ''' Rss作成処理
        ''' </summary>
        Public Property CreateService As Input.ICommand
        ''' <summary>
        ''' ウィンドウクローズ処理
        ''' </summary>
        Public Property CloseWindow As Input.ICommand
        ''' <summary>
        ''' ボタンクリック処理
        ''' </summary>
        Public Property CloseButton As Input.ICommand
        ''' <summary>
        ''' 設定保存処理
        ''' </summary>
        Public Property SaveSetting As Input.ICommand

        ''' <summary>
        ''' Constractor
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so base-class setup is in place before the commands
            ' receive Me.
            MyBase.New()

            ' Each of these commands gets an action that returns at once and a check that returns
            ' True for any parameter. A bound control stays enabled, but running the command does
            ' nothing in this class.
            Me.EditRss = New GenericCommand(Sub() Return, Function(param) True, Me)
            Me.RemoveRss = New GenericCommand(Sub() Return, Function(param) True, Me)
            Me.Loaded = New GenericCommand(Sub() Return, Function(param) True, Me)
            Me.CreateService = New GenericCommand(Sub() Return, Function(param) True, Me)
            Me.CloseWindow = New GenericCommand(Sub() Return, Function(param) True, Me)
            Me.CloseButton = New GenericCommand(Sub() Return, Function(param) True, Me)
            ' The application commands use the same empty action and always-true check as the RSS
            ' commands above.
            Me.AddApplication = New GenericCommand(Sub() Return, Function(param) True, Me)
            Me.RemoveApplication = New GenericCommand(Sub() Return, Function(param) True, Me)
            ' SaveSetting is built with only the view model argument, unlike the other eight
            ' commands, so its action and check depend on that GenericCommand overload.
            Me.SaveSetting = New GenericCommand(Me)

        End Sub

    End Class
End Namespace
