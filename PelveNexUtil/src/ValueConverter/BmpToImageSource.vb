' One-way binding converter that hands a System.Drawing.Bitmap value to
' NativeMethods.GetImageSource and returns its result. A non-Bitmap value makes the cast throw,
' and ConvertBack is not supported.
Imports System.Globalization
Imports System.Drawing
Imports System.Windows.Data
Namespace ValueConverter
Public Class BmpToImageSource
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return NativeMethods.GetImageSource(CType(value, Bitmap))
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

End Class
End Namespace
