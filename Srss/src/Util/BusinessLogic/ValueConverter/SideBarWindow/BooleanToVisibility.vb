' WPF converter that inverts a Boolean into visibility: False shows the element and True collapses
' it. Conversion back is not supported.
Imports System.Globalization
Imports System.Windows

Namespace Util.BusinessLogic.ValueConverter.SideBarWindow
Public Class BooleanToVisibility
    Implements Data.IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements Data.IValueConverter.Convert
        ' Values go through CBool, so Nothing counts as False and gives Visible, and any nonzero
        ' number collapses the element.
        If CBool(value) = False Then
            Return Visibility.Visible
        Else
            Return Visibility.Collapsed
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
End Namespace
