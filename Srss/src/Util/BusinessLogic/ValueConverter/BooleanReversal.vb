' A one-way WPF converter that negates a bound Boolean so a property can follow the opposite of a
' flag; converting back throws.
Imports System.Windows.Data
Namespace Util.BusinessLogic.ValueConverter
    Public Class BooleanReversal
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object,
                                culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
            ' A null value converts to False here, so it yields True.
            Return Not CType(value, Boolean)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object,
                                    culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
