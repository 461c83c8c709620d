' A one-way WPF multi-binding converter that tags an item as new when its registered date equals
' the last registered date; the first bound value is the item's date and the second the last one.
Imports System.Windows.Data
Namespace Util.BusinessLogic.ValueConverter.SideBarWindow
    Public Class NewItemTag
        Implements IMultiValueConverter

        Public Function Convert(values() As Object, targetType As Type, parameter As Object,
                                culture As Globalization.CultureInfo) As Object Implements IMultiValueConverter.Convert
            Dim _registeredDate As DateTime = values(0)
            Dim _lastRegisteredDate As DateTime = values(1)


            ' MinValue means no last date is known; checking it first keeps an item whose own date
            ' is also MinValue untagged.
            If DateTime.MinValue.Equals(_lastRegisteredDate) Then
                Return Windows.Visibility.Collapsed
            ElseIf _registeredDate.Equals(_lastRegisteredDate) Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Collapsed
            End If
        End Function

        Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object,
                                    culture As Globalization.CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
