' Event data carrying a list of feed-id and item-id pairs.
Imports Srss.Model.Entity

Namespace Model.EventArg


    Public Class RssStockEventArgs
        Inherits EventArgs

        Public Property Stocks As List(Of IRssItemStock)

    End Class
End Namespace
