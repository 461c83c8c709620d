' Positions WPF windows using Windows Forms screen data, converting physical pixels to
' device-independent units. GetScreen finds the monitor that holds the window, and GetDpi turns
' that monitor's DPI into a scale factor against 96. The area and position functions divide pixel
' values by that factor and truncate the result. SetWindowPosition combines the work-area origin
' and size to place a window in the bottom-right corner, and GetTaskbarLocation compares the work
' area with the full screen bounds.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Public Class ScreenUtil
    Private Const DEFAULT_DPI As Integer = 96

    Public Enum TaskbarLocation
        Hidden = 0
        Top = 10
        Bottom = 20
        Left = 30
        Right = 40
    End Enum

#Region "Public"
    ''' <summary>
    ''' Places the window at the bottom-right of the work area, from its origin (GetWorkPostion) and
    ''' size. Height and Width must be set, because an automatic size is NaN.
    ''' </summary>
    Public Shared Sub SetWindowPosition(window As System.Windows.Window)
        Dim area = GetWorkArea(window)
        Dim origin = GetWorkPostion(window)
        ' Example at scale 1.5 with a 1920x1040 work area at pixel origin 0,0: the area becomes
        ' 1280x693, so a 400x300 window gets Top 393 and Left 880.
        Dim top = origin.Y + area.Height - window.Height
        Dim left = origin.X + area.Width - window.Width
        window.Top = top
        window.Left = left
    End Sub

    Public Shared Function GetScreenArea(window As System.Windows.Window) As System.Windows.Size
        Dim currentScreen = GetScreen(window)
        Dim dpi = GetDpi(window)
        Return New System.Windows.Size(System.Math.Truncate(currentScreen.Bounds.Width / dpi), System.Math.Truncate(currentScreen.Bounds.Height / dpi))
    End Function

    Public Shared Function GetWorkArea(window As System.Windows.Window) As System.Windows.Size
        Dim currentScreen = GetScreen(window)
        Dim dpi = GetDpi(window)
        Return New System.Windows.Size(System.Math.Truncate(currentScreen.WorkingArea.Width / dpi), System.Math.Truncate(currentScreen.WorkingArea.Height / dpi))
    End Function

    Public Shared Function GetWorkPostion(window As System.Windows.Window) As System.Windows.Point
        Dim currentScreen = GetScreen(window)
        Dim dpi = GetDpi(window)
        Return New System.Windows.Point(System.Math.Truncate(currentScreen.WorkingArea.Left / dpi), System.Math.Truncate(currentScreen.WorkingArea.Top / dpi))
    End Function

    Public Shared Function GetTaskbarLocation(window As System.Windows.Window) As TaskbarLocation
        Dim currentScreen = GetScreen(window)
        ' Sides are checked in the order left, right, top, bottom, and the first side where the
        ' work area is inset from the bounds wins. With no inset the taskbar is treated as hidden.
        ' Example: a bounds bottom of 1080 and a work-area bottom of 1040 give Bottom.
        If currentScreen.WorkingArea.Left > currentScreen.Bounds.Left Then
            Return TaskbarLocation.Left
        ElseIf currentScreen.WorkingArea.Right < currentScreen.Bounds.Right Then
            Return TaskbarLocation.Right
        ElseIf currentScreen.WorkingArea.Top > currentScreen.Bounds.Top Then
            Return TaskbarLocation.Top
        ElseIf currentScreen.WorkingArea.Bottom < currentScreen.Bounds.Bottom Then
            Return TaskbarLocation.Bottom
        End If
        Return TaskbarLocation.Hidden
    End Function
#End Region

#Region "Private"

    Private Shared Function GetScreen(window As System.Windows.Window) As Screen
        Dim helper As New System.Windows.Interop.WindowInteropHelper(window)
        Return Screen.FromHandle(helper.Handle)
    End Function

    Private Shared Function GetDpi(window As System.Windows.Window) As Double
        ' MONITOR_DEFAULTTOPRIMARY returns the primary monitor when the window lies on no monitor.
        Dim hMonitor = MonitorFromWindow(New System.Windows.Interop.WindowInteropHelper(window).Handle, MonitorDefaultTo.MONITOR_DEFAULTTOPRIMARY)
        Dim version = Environment.OSVersion.Version
        ' Only OS versions 6.3 and 10.0 query the per-monitor effective DPI; any other version
        ' reads the DPI of the whole-screen device context.
        If (version.Major = 6 AndAlso version.Minor = 3) OrElse (version.Major = 10 AndAlso version.Minor = 0) Then
            Dim dpiX As UInt32 = 0
            Dim dpiY As UInt32 = 0
            GetDpiForMonitor(hMonitor, MonitorDpiType.MDT_EFFECTIVE_DPI, dpiX, dpiY)
            ' Returns a scale factor rather than a DPI: 144 effective DPI gives 1.5.
            Return dpiY / DEFAULT_DPI
        Else
            Using dev = System.Drawing.Graphics.FromHwnd(IntPtr.Zero)
                Return dev.DpiY / DEFAULT_DPI
            End Using
        End If
    End Function
#End Region


#Region "Window API"
    Private Enum MonitorDefaultTo
        MONITOR_DEFAULTTONULL
        MONITOR_DEFAULTTOPRIMARY
        MONITOR_DEFAULTTONEAREST
    End Enum
    Private Enum MonitorDpiType
        MDT_EFFECTIVE_DPI = 0
        MDT_ANGULAR_DPI = 1
        MDT_RAW_DPI = 2
        MDT_DEFAULT = MDT_EFFECTIVE_DPI
    End Enum

    Private Declare Unicode Function MonitorFromWindow Lib "user32.dll" Alias "MonitorFromWindow" (
        hwnd As IntPtr,
        dwFlags As MonitorDefaultTo
    ) As IntPtr

    ''' <summary>
    ''' PreserveSig False turns a failing HRESULT into a thrown exception instead of leaving the
    ''' ByRef values at zero.
    ''' </summary>
    <DllImport("SHCore.dll", CharSet:=CharSet.Unicode, PreserveSig:=False)>
    Private Shared Sub GetDpiForMonitor(
        hmonitor As IntPtr, dpiType As MonitorDpiType,
        ByRef dpiX As UInt32, ByRef dpiY As UInt32
    )
    End Sub

#End Region

End Class
