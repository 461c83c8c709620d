Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Windows.Media.Animation

Namespace Util
Public Class ImageUtil

  Public Shared Function LoadImageWithEncode(path As String, encode As System.Text.Encoding) As Drawing.Bitmap
    Dim bitmap As Drawing.Bitmap = Nothing
    ' FileMode.Open throws FileNotFoundException when path does not exist.
    Using fileStream As FileStream = New FileStream(path, FileMode.Open)
      Using streamReader As StreamReader = New StreamReader(fileStream, encode)

        ' The bitmap reads its stream for as long as it lives, so it gets a copy in memory that
        ' stays open after the file is closed.
        Dim memory As New MemoryStream()
        fileStream.CopyTo(memory)
        bitmap = CType(Drawing.Image.FromStream(memory), Drawing.Bitmap)

      End Using
    End Using

    ' The returned bitmap belongs to the caller, who must dispose it.
    Return bitmap

  End Function

End Class
End Namespace
