' One-way binding converter that treats the bound value as a message id and returns its text from
' XmlMessageUtil, ignoring the binding's culture. XmlMessageUtil must be initialized first, or the
' lookup throws.
Imports System.Globalization
Imports System.Windows.Data

Namespace ValueConverter
Public Class CurrentPath
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return XmlMessageUtil.GetMessageAsAid(CStr(value))
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
End Namespace
