Namespace Model.EventArg
    Public Class TaskTrayIconPopupEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Defaults to None, the first enum member, when it is not set.
        ''' </summary>
        Public Property Icon As PoputpIcon

        Public Property Title As String

        Public Property ItemInfos As List(Of NewRssItemModel)

        Public Enum PoputpIcon
            None
            Info
            Warnning
            Err
        End Enum
    End Class
End Namespace
