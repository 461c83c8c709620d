' Plain data holders for feed services, their keywords, stored feed items and per-feed item
' counts. RssItemStoreModel implements both IRssItemStock and IRssItemStore, so a stored item can
' be passed where only its feed and item ids are needed. Only READED raises change notification.
' The other classes carry values without any behavior.
Imports System.ComponentModel

Namespace Model.Entity

    ''' <summary>
    ''' The smallest item reference: a feed id paired with an item id, as used in the event lists of
    ''' stock and update events.
    ''' </summary>
    Public Class RssItemStockModel
        Implements IRssItemStock
        Public Property RSS_ID As Guid Implements IRssItemStock.RSS_ID
        Public Property ITEM_ID As Guid Implements IRssItemStock.ITEM_ID
    End Class

    ''' <summary>
    ''' One row of a per-feed tally, holding the feed's id and name beside an integer count.
    ''' </summary>
    Public Class RssItemStoreCountModel
        Implements IRssItemStoreCount

        Public Property RSS_ID As Guid Implements IRssItemStoreCount.RSS_ID

        Public Property RSS_NAME As String Implements IRssItemStoreCount.RSS_NAME

        Public Property COUNT As Integer Implements IRssItemStoreCount.COUNT
    End Class

    ''' <summary>
    ''' A full stored feed item. It is the only class here that notifies bound views of changes.
    ''' </summary>
    Public Class RssItemStoreModel
        Implements IRssItemStore, IRssItemStock, INotifyPropertyChanged

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The backing field for READED, kept so that its setter can raise PropertyChanged.
        ''' </summary>
        Private _readed As Boolean

        Public Property RSS_ID As Guid Implements IRssItemStock.RSS_ID

        Public Property ITEM_ID As Guid Implements IRssItemStock.ITEM_ID

        Public Property UNIQUE_ITEM_ID As String Implements IRssItemStore.UNIQUE_ITEM_ID

        Public Property TITLE As String Implements IRssItemStore.TITLE

        Public Property URL As String Implements IRssItemStore.URL

        Public Property IMAGE_URL As String Implements IRssItemStore.IMAGE_URL

        Public Property DESCRIPTION As String Implements IRssItemStore.DESCRIPTION

        Public Property DISPLAYED As Boolean Implements IRssItemStore.DISPLAYED

        ''' <summary>
        ''' The event is raised on every assignment, even when the value is unchanged, and its
        ''' argument names "READED". Changes to TITLE, REMOVED or the other properties raise no
        ''' event, so a bound view does not refresh on them.
        ''' </summary>
        Public Property READED As Boolean Implements IRssItemStore.READED
            Get
                Return _readed
            End Get
            Set(value As Boolean)
                _readed = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("READED"))
            End Set
        End Property

        Public Property REMOVED As Boolean Implements IRssItemStore.REMOVED

        Public Property INSERT_DATE As Date Implements IRssItemStore.INSERT_DATE

        Public Property INSERT_UID As String Implements IRssItemStore.INSERT_UID

        Public Property UPDATE_DATE As Date Implements IRssItemStore.UPDATE_DATE

        Public Property UPDATE_UID As String Implements IRssItemStore.UPDATE_UID
    End Class

    ''' <summary>
    ''' A keyword's text and sequence number, stored under a feed id and a keyword id, with insert
    ''' and update audit fields.
    ''' </summary>
    Public Class RssServiceKeywordItemModel
        Implements IRssServiceKeywordItem

        Public Property RSS_ID As Guid Implements IRssServiceKeywordItem.RSS_ID

        Public Property KEYWORD_ID As Guid Implements IRssServiceKeywordItem.KEYWORD_ID

        Public Property KEYWORD_SEQ As Long Implements IRssServiceKeywordItem.KEYWORD_SEQ

        Public Property KEYWORD_TEXT As String Implements IRssServiceKeywordItem.KEYWORD_TEXT

        Public Property INSERT_DATE As Date Implements IRssServiceKeywordItem.INSERT_DATE

        Public Property INSERT_UID As String Implements IRssServiceKeywordItem.INSERT_UID

        Public Property UPDATE_DATE As Date Implements IRssServiceKeywordItem.UPDATE_DATE

        Public Property UPDATE_UID As String Implements IRssServiceKeywordItem.UPDATE_UID
    End Class

    ''' <summary>
    ''' A feed's keyword settings: enabled flag, comment and priority. KeywordItem links them to the
    ''' keyword text.
    ''' </summary>
    Public Class RssServiceKeywordModel
        Implements IRssServiceKeyword
        Public Property RSS_ID As Guid Implements IRssServiceKeyword.RSS_ID

        Public Property KEYWORD_ID As Guid Implements IRssServiceKeyword.KEYWORD_ID

        Public Property ENABELED As Boolean Implements IRssServiceKeyword.ENABELED

        Public Property COMMENT As String Implements IRssServiceKeyword.COMMENT

        Public Property KEYWORD_PRIORITY As Long Implements IRssServiceKeyword.KEYWORD_PRIORITY

        Public Property INSERT_DATE As Date Implements IRssServiceKeyword.INSERT_DATE

        Public Property INSERT_UID As String Implements IRssServiceKeyword.INSERT_UID

        Public Property UPDATE_DATE As Date Implements IRssServiceKeyword.UPDATE_DATE

        Public Property UPDATE_UID As String Implements IRssServiceKeyword.UPDATE_UID

        ''' <summary>
        ''' This class has its own RSS_ID and KEYWORD_ID and does not check that they match the
        ''' linked item's ids.
        ''' </summary>
        Public Property KeywordItem As IRssServiceKeywordItem Implements IRssServiceKeyword.KeywordItem
    End Class

    ''' <summary>
    ''' A feed service definition: name, URL, enabled flag, priority, update interval, item type and
    ''' image, plus audit fields and its keyword list.
    ''' </summary>
    Public Class RssServiceModel
        Implements IRssService

        Public Property RSS_ID As Guid Implements IRssService.RSS_ID

        Public Property RSS_NAME As String Implements IRssService.RSS_NAME

        Public Property RSS_URL As String Implements IRssService.RSS_URL

        Public Property ENABELED As Boolean Implements IRssService.ENABELED

        Public Property COMMENT As String Implements IRssService.COMMENT

        Public Property RSS_SERVICE_PRIORITY As Long Implements IRssService.RSS_SERVICE_PRIORITY

        Public Property UPDATE_INTERVAL As Long Implements IRssService.UPDATE_INTERVAL

        Public Property ITEM_TYPE As String Implements IRssService.ITEM_TYPE

        Public Property IMAGE_URL As String Implements IRssService.IMAGE_URL

        ''' <summary>
        ''' Raw image bytes held beside IMAGE_URL. Nothing in this class fills one from the other.
        ''' </summary>
        Public Property IMAGE_DATA As Byte() Implements IRssService.IMAGE_DATA

        Public Property INSERT_DATE As Date Implements IRssService.INSERT_DATE

        Public Property INSERT_UID As String Implements IRssService.INSERT_UID

        Public Property UPDATE_DATE As Date Implements IRssService.UPDATE_DATE

        Public Property UPDATE_UID As String Implements IRssService.UPDATE_UID

        ''' <summary>
        ''' An auto-property that stays Nothing until it is assigned, so readers must allow for a
        ''' missing list.
        ''' </summary>
        Public Property Keywords As List(Of IRssServiceKeyword) Implements IRssService.Keywords
    End Class

End Namespace
