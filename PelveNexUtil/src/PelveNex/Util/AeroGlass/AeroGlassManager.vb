Imports System.Windows
Imports System.Runtime.InteropServices
Imports System.Windows.Interop
Imports System.Windows.Media

Namespace Global.PelveNex.Util.AeroGlass
''' <summary>
''' Extends the glass frame over the whole client area of a window while desktop composition is on.
''' </summary>
Public Class AeroGlassManager

    <StructLayout(LayoutKind.Sequential)>
    Private Structure MARGINS
        Public cxLeftWidth As Integer
        Public cxRightWidth As Integer
        Public cyTopHeight As Integer
        Public cyBottomHeight As Integer
    End Structure

    <DllImport("dwmapi.dll")>
    Private Shared Function DwmExtendFrameIntoClientArea(hWnd As IntPtr, ByRef pMarInset As MARGINS) As Integer
    End Function

    <DllImport("dwmapi.dll")>
    Private Shared Function DwmIsCompositionEnabled(ByRef enabled As Boolean) As Integer
    End Function

    Public Shared Sub SetAeroGlass(window As Window)
        Dim enabled As Boolean = False
        DwmIsCompositionEnabled(enabled)
        If Not enabled Then
            Return
        End If
        Dim hWnd = New WindowInteropHelper(window).EnsureHandle()
        HwndSource.FromHwnd(hWnd).CompositionTarget.BackgroundColor = Colors.Transparent
        ' -1 on every side makes the whole window glass.
        Dim margin As New MARGINS With {.cxLeftWidth = -1, .cxRightWidth = -1, .cyTopHeight = -1, .cyBottomHeight = -1}
        DwmExtendFrameIntoClientArea(hWnd, margin)
    End Sub
End Class
End Namespace
