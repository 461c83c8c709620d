' Renders XAML text whose root is a Viewbox into a square bitmap for binding. The text is parsed
' node by node into live objects. The size taken from the binding parameter then drives measure,
' arrange and a 96 DPI render.
Imports System.IO
Imports System.Text
Imports System.Windows.Data
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging
Imports System.Windows
Imports System.Windows.Media
Imports System.Xaml

Namespace ValueConverter
Public Class XamlToImageSource
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.Convert
        Dim xamlSource As String = DirectCast(value, String)
        Dim vb As Viewbox = Nothing
        Using stream As Stream = StringToMemoryStream(xamlSource)
            Using reader As New XamlXmlReader(stream)
                Using writer As New XamlObjectWriter(reader.SchemaContext)
                    Do While reader.Read()
                        writer.WriteNode(reader)
                    Loop
                    ' A root element other than a Viewbox makes this cast throw.
                    vb = CType(writer.Result, Viewbox)
                End Using
            End Using
        End Using

        Dim pixelSize = CInt(parameter)
        vb.Width = pixelSize
        vb.Height = pixelSize
        ' The Viewbox is never shown on screen, so layout is run by hand here; without it the
        ' elements have no rendered size.
        vb.Measure(New System.Windows.Size(pixelSize, pixelSize))
        vb.Arrange(New System.Windows.Rect(0, 0, pixelSize, pixelSize))
        vb.UpdateLayout()
        ' At 96 DPI one unit is one pixel, so a parameter of "32" yields a 32x32 image.
        Dim bmp As New RenderTargetBitmap(pixelSize, pixelSize, 96, 96, PixelFormats.Pbgra32)
        bmp.Render(vb)
        Return bmp
    End Function

    Private Function StringToMemoryStream(text As String) As MemoryStream
        Dim strm As New IO.MemoryStream()
        Dim b() As Byte = Encoding.Unicode.GetBytes(text)
        strm.Write(b, 0, b.Length)
        ' The stream is rewound to the start because writing left the position at the end, where
        ' the reader would find no data.
        strm.Position = 0

        Return strm
    End Function
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
