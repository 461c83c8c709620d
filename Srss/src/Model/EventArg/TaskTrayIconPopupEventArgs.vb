' Event data for a tray popup: an icon kind, a title and item lines. The nested enum lists the
' four icon kinds, None included.
Namespace Model.EventArg
    Public Class TaskTrayIconPopupEventArgs
        Inherits EventArgs

        Public Property Icon As PopupIcon

        Public Property Title As String

        Public Property ItemInfos As List(Of NewRssItemModel)

        Public Enum PopupIcon
            None
            Info
            Warning
            Err
        End Enum
    End Class
End Namespace
