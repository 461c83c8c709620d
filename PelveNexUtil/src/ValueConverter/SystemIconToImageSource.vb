' Converts a stock icon name, with an optional flag name as the parameter, into a WPF image. Each
' result is cached in a dictionary that all instances share for the life of the process.
Imports System.Globalization
Imports System.Text
Imports System.Windows.Data
Imports System.Windows.Media
Namespace ValueConverter
Public Class SystemIconToImageSource
    Implements IValueConverter

    Private Shared _iconCache As Dictionary(Of String, ImageSource)
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If _iconCache Is Nothing Then
            _iconCache = New Dictionary(Of String, ImageSource)
        End If
        Dim key As New StringBuilder
        ' The cache key joins the value and parameter text: value "A" with parameter "B" gives
        ' "AB", and a Nothing parameter adds nothing.
        key.Append(value)
        key.Append(parameter)
        If _iconCache.ContainsKey(key.ToString()) Then
            Return _iconCache(key.ToString())
        Else
            ' Looks up an enum field by the value's name; a name not found in SHSTOCKICONID makes
            ' GetField return Nothing, and the call fails.
            Dim iconId As NativeMethods.SHSTOCKICONID = DirectCast(GetType(NativeMethods.SHSTOCKICONID).GetField(value.ToString()).GetValue(Nothing), NativeMethods.SHSTOCKICONID)
            Dim flagType = GetType(NativeMethods.SHGSI)
            Dim flag = NativeMethods.SHGSI.SHGSI_ICONLOCATION
            ' An empty or missing parameter keeps SHGSI_ICONLOCATION; a parameter that is not a
            ' string makes the cast throw.
            If Not String.IsNullOrEmpty(DirectCast(parameter, String)) Then
                flag = DirectCast(flagType.GetField(parameter.ToString()).GetValue(Nothing), NativeMethods.SHGSI)
            End If
            Dim imageSource = NativeMethods.GetImageSource(NativeMethods.GetSystemIcon(iconId, flag).ToBitmap())
            _iconCache.Add(key.ToString(), imageSource)
            Return imageSource
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return "SystemIcon"
    End Function
End Class
End Namespace
