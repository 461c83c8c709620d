Imports System.Windows.Data
Namespace Util.BusinessLogic.ValueConverter.SideBarWindow
    ''' <summary>
    ''' Turns a bound selection into an integer flag for a one-way WPF binding, ignoring the
    ''' selected item's type and contents.
    ''' </summary>
    Public Class SelectedItemToInteger
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
            ' Returns 1 when nothing is selected and 0 when any item is selected, whatever its
            ' value.
            If value Is Nothing Then
                ' The result is a boxed Integer whatever targetType, parameter or culture say,
                ' since none of them are read.
                Return 1
            Else
                Return 0
            End If

        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
            ' Any binding that writes back to its source reaches this call and raises an
            ' exception.
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
