' WPF converter that tells whether a license text exists. It returns True only for a value that
' converts to a non-empty string.
Imports System.Globalization
Imports System.Windows.Data

Namespace Util.ValueConverter.About
Public Class ExistLicenseTextToBoolean
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' DBNull is checked first because CStr cannot convert it. Nothing becomes an empty string
        ' under CStr and so also gives False.
        If (IsDBNull(value)) Then
            Return False
        End If

        If String.IsNullOrEmpty(CStr(value)) Then
            Return False
        End If

        Return True
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
End Namespace
