Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Windows.Data

Namespace Util.ValueConverter
Public Class InternetUrlToBitmap
    Implements IValueConverter

    ''' <summary>
    ''' Downloads the image on a pool thread and blocks the calling thread until the download
    ''' finishes, so the completion is not posted to the blocked thread. Any failure, including a
    ''' bad URL or data that is not an image, gives Nothing.
    ''' </summary>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Try
            If Not String.IsNullOrEmpty(CStr(value)) Then
                Using web As New WebClient
                    Dim taskByte As Task(Of Byte()) = Task.Run(Function() web.DownloadDataTaskAsync(CStr(value)))
                    taskByte.Wait()
                    Using stream As New MemoryStream(taskByte.Result)
                        Using bitmap As New Bitmap(stream)

                            ' The bitmap is disposed when this Using block ends, so the returned
                            ' image source must not depend on it afterwards.
                            Return PelveNex.Util.NativeMethods.GetImageSource(bitmap)
                        End Using
                    End Using
                End Using
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
End Namespace
