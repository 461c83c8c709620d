' One-way binding converter that looks up the bound value as a message id through XmlMessageUtil,
' passing the binding culture along. Lookups made before XmlMessageUtil.Initalize has run throw.
Imports System.Globalization
Imports System.Windows.Data

Namespace ValueConverter
Public Class ResouceToMessageSource
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return XmlMessageUtil.GetMessageAsAid(CStr(value), culture)
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
End Namespace
