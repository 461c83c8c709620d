' A one-way WPF converter that turns a Boolean enabled flag into a solid brush for an RSS button
' foreground, choosing the enabled or disabled colour from the system setting.
Imports System.Windows.Data
Imports System.Windows.Media
Namespace Util.BusinessLogic.ValueConverter.SideButton
    Public Class BooleanToButtonForeColor
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object,
                                culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
            Dim _flag As Boolean = CType(value, Boolean)
            ' As with the background converter, the setting is fetched again on each call.
            Dim _setting = DbUtil.LoadSystemSetting()

            Dim _code As Color = Nothing
            If _flag Then
                _code = _setting.RssButtonForeGroundColorEnabled
            Else
                _code = _setting.RssButtonForeGroundColorDisabled
            End If

            ' A new brush is built on every conversion.
            Return New SolidColorBrush(_code)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object,
                                    culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
