' Mutable system settings: the language file, RSS button colors for enabled and disabled states,
' button visibility, and counts of saved and displayed RSS items.
Namespace Model.Setting
Public Class SettingModel
    Public Property LanguageFile As String
    Public Property RssButtonForeGroundColorEnabled As System.Windows.Media.Color
    Public Property RssButtonBackGroundColorEnabled As System.Windows.Media.Color
    Public Property RssButtonForeGroundColorDisabled As System.Windows.Media.Color
    Public Property RssButtonBackGroundColorDisabled As System.Windows.Media.Color
    Public Property RssButtonDisplayed As Boolean
    Public Property RssSaveCount As Integer
    ''' <summary>
    ''' Caps how many stored items RssCommonUtil.GetRssItems returns for a feed.
    ''' </summary>
    Public Property RssDisplayCount As Integer

    Public Sub New()

    End Sub
End Class
End Namespace
