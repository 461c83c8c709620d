Namespace Model.Entity

    ''' <summary>
    ''' Key of one stored item.
    ''' </summary>
    Public Interface IRssItemStock
        Property RSS_ID As Guid
        Property ITEM_ID As Guid
    End Interface

    ''' <summary>
    ''' One row of RSS_ITEM_STORE.
    ''' </summary>
    Public Interface IRssItemStore
        Inherits IRssItemStock
        Property UNIQUE_ITEM_ID As String
        Property TITLE As String
        Property URL As String
        Property IMAGE_URL As String
        Property DESCRIPTION As String
        Property DISPLAYED As Boolean
        Property READED As Boolean
        Property REMOVED As Boolean
        Property INSERT_DATE As Date
        Property INSERT_UID As String
        Property UPDATE_DATE As Date
        Property UPDATE_UID As String
    End Interface

    ''' <summary>
    ''' One row of VIEW_ITEM_STORE_COUNT.
    ''' </summary>
    Public Interface IRssItemStoreCount
        Property RSS_ID As Guid
        Property RSS_NAME As String
        Property COUNT As Integer
    End Interface

    ''' <summary>
    ''' One row of RSS_SERVICE_KEYWORD_ITEM.
    ''' </summary>
    Public Interface IRssServiceKeywordItem
        Property RSS_ID As Guid
        Property KEYWORD_ID As Guid
        Property KEYWORD_SEQ As Long
        Property KEYWORD_TEXT As String
        Property INSERT_DATE As Date
        Property INSERT_UID As String
        Property UPDATE_DATE As Date
        Property UPDATE_UID As String
    End Interface

    ''' <summary>
    ''' One row of RSS_SERVICE_KEYWORD with its item.
    ''' </summary>
    Public Interface IRssServiceKeyword
        Property RSS_ID As Guid
        Property KEYWORD_ID As Guid
        Property ENABELED As Boolean
        Property COMMENT As String
        Property KEYWORD_PRIORITY As Long
        Property INSERT_DATE As Date
        Property INSERT_UID As String
        Property UPDATE_DATE As Date
        Property UPDATE_UID As String
        Property KeywordItem As IRssServiceKeywordItem
    End Interface

    ''' <summary>
    ''' One row of RSS_SERVICE (a registered feed) with its keywords.
    ''' </summary>
    Public Interface IRssService
        Property RSS_ID As Guid
        Property RSS_NAME As String
        Property RSS_URL As String
        Property ENABELED As Boolean
        Property COMMENT As String
        Property RSS_SERVICE_PRIORITY As Long
        Property UPDATE_INTERVAL As Long
        Property ITEM_TYPE As String
        Property IMAGE_URL As String
        Property IMAGE_DATA As Byte()
        Property INSERT_DATE As Date
        Property INSERT_UID As String
        Property UPDATE_DATE As Date
        Property UPDATE_UID As String
        Property Keywords As List(Of IRssServiceKeyword)
    End Interface

    Public Interface IRssProxy
        Property ProxyPassword As String
        Property ProxyId As String
    End Interface

    ''' <summary>
    ''' An application during which new items are not announced.
    ''' </summary>
    Public Interface IApplicationItem
        Property Application_Path As String
        ReadOnly Property Exists As Boolean
        ReadOnly Property ProductName As String
        Property Insert_Date As Date
        Property Insert_Uid As String
    End Interface

    Public Interface IApplicationList
        ''' <summary>
        ''' Stored in SYSTEM_DATA as its Integer value.
        ''' </summary>
        Enum Notification
            None = 0
            Notify = 1
        End Enum

        Property RssNotify As Notification
        Default ReadOnly Property Item(appName As String) As ApplicationItemModel
    End Interface

End Namespace
