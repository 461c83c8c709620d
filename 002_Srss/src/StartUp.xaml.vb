Imports Hardcodet.Wpf.TaskbarNotification
Imports Srss.View
Imports Srss.ViewModel

''' <summary>
''' スタートアップウインドウ
''' </summary>
Public Class StartUp

    ''' <summary>
    ''' 構築
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Visual Studio のデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
End Class
