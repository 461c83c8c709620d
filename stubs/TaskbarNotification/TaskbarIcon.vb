' Stand-in for the tray icon control that StartUp.xaml uses (Hardcodet.Wpf.TaskbarNotification.TaskbarIcon,
' xmlns http://www.hardcodet.net/taskbar), which no package registry serves. Only the members the
' project uses; it works over System.Windows.Forms.NotifyIcon: an icon in the tray, its ContextMenu
' on right click and balloon tips.
Imports System.Windows
Imports System.Windows.Controls.Primitives
Imports System.Windows.Markup

<Assembly: XmlnsDefinition("http://www.hardcodet.net/taskbar", "Hardcodet.Wpf.TaskbarNotification")>

Public Enum BalloonIcon
    None
    Info
    Warning
    [Error]
End Enum

''' <summary>
''' Shows the program's icon in the notification area while the application runs.
''' </summary>
Public Class TaskbarIcon
    Inherits FrameworkElement

    Private ReadOnly _notifyIcon As New System.Windows.Forms.NotifyIcon

    Public Sub New()
        _notifyIcon.Icon = System.Drawing.Icon.ExtractAssociatedIcon(System.Diagnostics.Process.GetCurrentProcess().MainModule.FileName)
        _notifyIcon.Visible = True
        AddHandler _notifyIcon.MouseUp, AddressOf NotifyIcon_MouseUp
        AddHandler Dispatcher.ShutdownStarted, Sub(sender, e) _notifyIcon.Dispose()
    End Sub

    ''' <summary>
    ''' Text shown when the mouse rests on the icon (at most 63 characters).
    ''' </summary>
    Public Shared ReadOnly ToolTipTextProperty As DependencyProperty = DependencyProperty.Register("ToolTipText", GetType(String), GetType(TaskbarIcon),
        New PropertyMetadata(Nothing, Sub(d, e) CType(d, TaskbarIcon)._notifyIcon.Text = CStr(e.NewValue)))
    Public Property ToolTipText As String
        Get
            Return CStr(GetValue(ToolTipTextProperty))
        End Get
        Set(value As String)
            SetValue(ToolTipTextProperty, value)
        End Set
    End Property

    Public Sub ShowBalloonTip(title As String, message As String, icon As BalloonIcon)
        _notifyIcon.ShowBalloonTip(10000, title, message, CType(icon, System.Windows.Forms.ToolTipIcon))
    End Sub

    ''' <summary>
    ''' Opens the ContextMenu at the mouse; it takes this control's DataContext.
    ''' </summary>
    Private Sub NotifyIcon_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> System.Windows.Forms.MouseButtons.Right OrElse ContextMenu Is Nothing Then
            Return
        End If
        ContextMenu.DataContext = DataContext
        ContextMenu.Placement = PlacementMode.MousePoint
        ContextMenu.IsOpen = True
        Dim source = TryCast(PresentationSource.FromVisual(ContextMenu), Interop.HwndSource)
        If source IsNot Nothing Then
            SetForegroundWindow(source.Handle)
        End If
    End Sub

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Private Shared Function SetForegroundWindow(hWnd As IntPtr) As Boolean
    End Function
End Class
