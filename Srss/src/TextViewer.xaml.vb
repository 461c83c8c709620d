''' <summary>
''' テキスト表示ウインドウ
''' </summary>
Public Class TextViewer
End Class
