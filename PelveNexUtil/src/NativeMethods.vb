Imports System.Runtime.InteropServices

''' <summary>
''' Shell32 stock icons and HBITMAP conversion for WPF. Windows only.
''' </summary>
Public Class NativeMethods

    ''' <summary>
    ''' Values must match the shell32 SHSTOCKICONID constants.
    ''' </summary>
    Public Enum SHSTOCKICONID As UInteger
        SIID_HELP = 23
        SIID_RECYCLER = 31
        SIID_WARNING = 78
        SIID_INFO = 79
        SIID_ERROR = 80
    End Enum

    <Flags()>
    Public Enum SHGSI As UInteger
        ''' <summary>
        ''' SHGSI_LARGEICON is zero, so combining it changes nothing and the large icon comes
        ''' whenever SHGSI_SMALLICON is absent. GetSystemIcon(SIID_INFO, SHGSI_SMALLICON) sends
        ''' &amp;H101 once SHGSI_ICON is added.
        ''' </summary>
        SHGSI_ICONLOCATION = 0
        SHGSI_ICON = &H100
        SHGSI_LARGEICON = &H0
        SHGSI_SMALLICON = &H1
    End Enum

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Private Structure SHSTOCKICONINFO
        Public cbSize As UInteger
        Public hIcon As IntPtr
        Public iSysIconIndex As Integer
        Public iIcon As Integer
        ''' <summary>
        ''' ByValTStr with 260 makes szPath an inline buffer of 260 Unicode characters, which counts
        ''' toward the size stored in cbSize.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public szPath As String
    End Structure

    <DllImport("shell32.dll", CharSet:=CharSet.Unicode)>
    Private Shared Function SHGetStockIconInfo(siid As SHSTOCKICONID, uFlags As SHGSI, ByRef psii As SHSTOCKICONINFO) As Integer
    End Function

    <DllImport("user32.dll")>
    Private Shared Function DestroyIcon(hIcon As IntPtr) As Boolean
    End Function

    <DllImport("gdi32.dll")>
    Private Shared Function DeleteObject(hObject As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' The icon handle is always requested (SHGSI_ICON is added to flag) and released after copying.
    ''' </summary>
    Public Shared Function GetSystemIcon(id As SHSTOCKICONID, flag As SHGSI) As System.Drawing.Icon
        Dim info As New SHSTOCKICONINFO
        ' The call expects cbSize to hold the structure's marshalled size, measured from its
        ' unmanaged layout.
        info.cbSize = CUInt(Marshal.SizeOf(GetType(SHSTOCKICONINFO)))
        ' A failing HRESULT throws here, before hIcon is read.
        Marshal.ThrowExceptionForHR(SHGetStockIconInfo(id, flag Or SHGSI.SHGSI_ICON, info))
        Try
            ' Clone gives an Icon that does not depend on hIcon, which the Finally block destroys.
            Return CType(System.Drawing.Icon.FromHandle(info.hIcon).Clone(), System.Drawing.Icon)
        Finally
            DestroyIcon(info.hIcon)
        End Try
    End Function

    Public Shared Function GetImageSource(bmp As System.Drawing.Bitmap) As System.Windows.Media.ImageSource
        ' GetHbitmap creates a GDI bitmap that the caller owns. DeleteObject frees it once the WPF
        ' source has been built.
        Dim hBitmap = bmp.GetHbitmap()
        Try
            ' The empty rectangle takes the whole bitmap, and FromEmptyOptions keeps its pixel
            ' size.
            Return System.Windows.Interop.Imaging.CreateBitmapSourceFromHBitmap(hBitmap, IntPtr.Zero, System.Windows.Int32Rect.Empty, System.Windows.Media.Imaging.BitmapSizeOptions.FromEmptyOptions())
        Finally
            DeleteObject(hBitmap)
        End Try
    End Function

End Class
