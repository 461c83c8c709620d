' Event data for one feed update: the feed id, the update time, and item pairs.
Imports Srss.Model.Entity

Namespace Model.EventArg
    Public Class RssUpdateEventArgs
        Inherits EventArgs

        Public Property UpdateRssId As Guid

        Public Property UpdateDate As Date

        Public Property NewItemList As List(Of IRssItemStock)

    End Class
End Namespace
