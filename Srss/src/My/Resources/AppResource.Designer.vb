Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Public Class AppResource
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Srss.AppResource", GetType(AppResource).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  すべてについて、現在のスレッドの CurrentUICulture プロパティをオーバーライドします
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property AboutComponentCopyright() As String
            Get
                Return ResourceManager.GetString("AboutComponentCopyright", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutComponentLicense() As String
            Get
                Return ResourceManager.GetString("AboutComponentLicense", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutComponentName() As String
            Get
                Return ResourceManager.GetString("AboutComponentName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutComponentsInfo() As String
            Get
                Return ResourceManager.GetString("AboutComponentsInfo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutComponentsThank() As String
            Get
                Return ResourceManager.GetString("AboutComponentsThank", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutThis() As String
            Get
                Return ResourceManager.GetString("AboutThis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutThisAppCopyright() As String
            Get
                Return ResourceManager.GetString("AboutThisAppCopyright", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutThisAppInfo() As String
            Get
                Return ResourceManager.GetString("AboutThisAppInfo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutThisAppName() As String
            Get
                Return ResourceManager.GetString("AboutThisAppName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutThisAppVersion() As String
            Get
                Return ResourceManager.GetString("AboutThisAppVersion", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutThisLicense() As String
            Get
                Return ResourceManager.GetString("AboutThisLicense", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AboutThisTitle() As String
            Get
                Return ResourceManager.GetString("AboutThisTitle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property BrowserLink_32x() As String
            Get
                Return ResourceManager.GetString("BrowserLink_32x", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Checkmark_32x() As String
            Get
                Return ResourceManager.GetString("Checkmark_32x", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DBUtilDbError() As String
            Get
                Return ResourceManager.GetString("DBUtilDbError", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DBUtilDownGrade() As String
            Get
                Return ResourceManager.GetString("DBUtilDownGrade", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Exit_32x() As String
            Get
                Return ResourceManager.GetString("Exit_32x", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property EXIT_ERROR() As String
            Get
                Return ResourceManager.GetString("EXIT_ERROR", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property EXIT_OK() As String
            Get
                Return ResourceManager.GetString("EXIT_OK", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property GeneralCancel() As String
            Get
                Return ResourceManager.GetString("GeneralCancel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property GeneralClose() As String
            Get
                Return ResourceManager.GetString("GeneralClose", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property GeneralOk() As String
            Get
                Return ResourceManager.GetString("GeneralOk", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property GeneralOnlineHelp() As String
            Get
                Return ResourceManager.GetString("GeneralOnlineHelp", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Help_32x() As String
            Get
                Return ResourceManager.GetString("Help_32x", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LanguageSelectLangage() As String
            Get
                Return ResourceManager.GetString("LanguageSelectLangage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LanguageSelectMessage() As String
            Get
                Return ResourceManager.GetString("LanguageSelectMessage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LanguageSelectTitle() As String
            Get
                Return ResourceManager.GetString("LanguageSelectTitle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Localize_32x() As String
            Get
                Return ResourceManager.GetString("Localize_32x", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RelatedTypesAttributeCopyFromError() As String
            Get
                Return ResourceManager.GetString("RelatedTypesAttributeCopyFromError", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RelatedTypesAttributeCopyToError() As String
            Get
                Return ResourceManager.GetString("RelatedTypesAttributeCopyToError", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Remove_32x() As String
            Get
                Return ResourceManager.GetString("Remove_32x", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property REPLACE_STRING_1() As String
            Get
                Return ResourceManager.GetString("REPLACE_STRING_1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditCheck() As String
            Get
                Return ResourceManager.GetString("RssEditCheck", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditHighliteClear() As String
            Get
                Return ResourceManager.GetString("RssEditHighliteClear", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditHighliteMessage() As String
            Get
                Return ResourceManager.GetString("RssEditHighliteMessage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditHighliteTitle() As String
            Get
                Return ResourceManager.GetString("RssEditHighliteTitle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditHint1() As String
            Get
                Return ResourceManager.GetString("RssEditHint1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditInputURL() As String
            Get
                Return ResourceManager.GetString("RssEditInputURL", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditInterbalHour() As String
            Get
                Return ResourceManager.GetString("RssEditInterbalHour", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditInterval() As String
            Get
                Return ResourceManager.GetString("RssEditInterval", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditIntervalMessage() As String
            Get
                Return ResourceManager.GetString("RssEditIntervalMessage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditIntervalMinute() As String
            Get
                Return ResourceManager.GetString("RssEditIntervalMinute", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditLogicCheckURL() As String
            Get
                Return ResourceManager.GetString("RssEditLogicCheckURL", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditLogicEmptyURL() As String
            Get
                Return ResourceManager.GetString("RssEditLogicEmptyURL", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditLogicErrorURL() As String
            Get
                Return ResourceManager.GetString("RssEditLogicErrorURL", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditLogicInputRss() As String
            Get
                Return ResourceManager.GetString("RssEditLogicInputRss", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditLogicUpdateintervalZero() As String
            Get
                Return ResourceManager.GetString("RssEditLogicUpdateintervalZero", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RssEditTitle() As String
            Get
                Return ResourceManager.GetString("RssEditTitle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SelectLogicNotSelectLanguage() As String
            Get
                Return ResourceManager.GetString("SelectLogicNotSelectLanguage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingLogicDialogTitle() As String
            Get
                Return ResourceManager.GetString("SettingLogicDialogTitle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingLogicNotNotifiyApps() As String
            Get
                Return ResourceManager.GetString("SettingLogicNotNotifiyApps", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingLogicOtherSaved() As String
            Get
                Return ResourceManager.GetString("SettingLogicOtherSaved", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingLogicRemove() As String
            Get
                Return ResourceManager.GetString("SettingLogicRemove", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingLogicRSSLimitCheckError() As String
            Get
                Return ResourceManager.GetString("SettingLogicRSSLimitCheckError", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Settings_32x() As String
            Get
                Return ResourceManager.GetString("Settings_32x", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsHint() As String
            Get
                Return ResourceManager.GetString("SettingsHint", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsNotNotify() As String
            Get
                Return ResourceManager.GetString("SettingsNotNotify", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsNotNotifyGridItemRemove() As String
            Get
                Return ResourceManager.GetString("SettingsNotNotifyGridItemRemove", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsNotNotifyGridName() As String
            Get
                Return ResourceManager.GetString("SettingsNotNotifyGridName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsNotNotifyGridRemove() As String
            Get
                Return ResourceManager.GetString("SettingsNotNotifyGridRemove", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOther() As String
            Get
                Return ResourceManager.GetString("SettingsOther", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherAvailableColors() As String
            Get
                Return ResourceManager.GetString("SettingsOtherAvailableColors", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherHintMessage() As String
            Get
                Return ResourceManager.GetString("SettingsOtherHintMessage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherRSSBackColorDis() As String
            Get
                Return ResourceManager.GetString("SettingsOtherRSSBackColorDis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherRSSBackColorEna() As String
            Get
                Return ResourceManager.GetString("SettingsOtherRSSBackColorEna", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherRSSForeColorDis() As String
            Get
                Return ResourceManager.GetString("SettingsOtherRSSForeColorDis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherRSSForeColorEna() As String
            Get
                Return ResourceManager.GetString("SettingsOtherRSSForeColorEna", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherRSSIsVisible() As String
            Get
                Return ResourceManager.GetString("SettingsOtherRSSIsVisible", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherRSSIsVisibleCheck() As String
            Get
                Return ResourceManager.GetString("SettingsOtherRSSIsVisibleCheck", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherRSSListLimit() As String
            Get
                Return ResourceManager.GetString("SettingsOtherRSSListLimit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherRSSSaveLimit() As String
            Get
                Return ResourceManager.GetString("SettingsOtherRSSSaveLimit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherSave() As String
            Get
                Return ResourceManager.GetString("SettingsOtherSave", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsOtherStandardColors() As String
            Get
                Return ResourceManager.GetString("SettingsOtherStandardColors", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsRss() As String
            Get
                Return ResourceManager.GetString("SettingsRss", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsRssEntryButton() As String
            Get
                Return ResourceManager.GetString("SettingsRssEntryButton", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsRssGridEdit() As String
            Get
                Return ResourceManager.GetString("SettingsRssGridEdit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsRssGridItemEdit() As String
            Get
                Return ResourceManager.GetString("SettingsRssGridItemEdit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsRssGridItemRemove() As String
            Get
                Return ResourceManager.GetString("SettingsRssGridItemRemove", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsRssGridName() As String
            Get
                Return ResourceManager.GetString("SettingsRssGridName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsRssGridRemove() As String
            Get
                Return ResourceManager.GetString("SettingsRssGridRemove", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsRssHintMessage() As String
            Get
                Return ResourceManager.GetString("SettingsRssHintMessage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsTabHintNotNotifyMessage() As String
            Get
                Return ResourceManager.GetString("SettingsTabHintNotNotifyMessage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsTabNotNotify() As String
            Get
                Return ResourceManager.GetString("SettingsTabNotNotify", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsTabRssEntry() As String
            Get
                Return ResourceManager.GetString("SettingsTabRssEntry", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsTitle() As String
            Get
                Return ResourceManager.GetString("SettingsTitle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SidbarWindowLogicConnectJalvaza() As String
            Get
                Return ResourceManager.GetString("SidbarWindowLogicConnectJalvaza", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowHelp() As String
            Get
                Return ResourceManager.GetString("SideBarWindowHelp", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowHighlight() As String
            Get
                Return ResourceManager.GetString("SideBarWindowHighlight", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowIconHelp() As String
            Get
                Return ResourceManager.GetString("SideBarWindowIconHelp", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowIconInternet() As String
            Get
                Return ResourceManager.GetString("SideBarWindowIconInternet", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowIconReaded() As String
            Get
                Return ResourceManager.GetString("SideBarWindowIconReaded", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowIconRemove() As String
            Get
                Return ResourceManager.GetString("SideBarWindowIconRemove", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowInfoReaded() As String
            Get
                Return ResourceManager.GetString("SideBarWindowInfoReaded", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowLabelNewItem() As String
            Get
                Return ResourceManager.GetString("SideBarWindowLabelNewItem", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowLabelReaded() As String
            Get
                Return ResourceManager.GetString("SideBarWindowLabelReaded", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowLastCheck() As String
            Get
                Return ResourceManager.GetString("SideBarWindowLastCheck", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowMenuReaded() As String
            Get
                Return ResourceManager.GetString("SideBarWindowMenuReaded", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideBarWindowMenuRemove() As String
            Get
                Return ResourceManager.GetString("SideBarWindowMenuRemove", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideButtonRss() As String
            Get
                Return ResourceManager.GetString("SideButtonRss", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SideButtonRssToolTip() As String
            Get
                Return ResourceManager.GetString("SideButtonRssToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StartUpLogicNewItemCount() As String
            Get
                Return ResourceManager.GetString("StartUpLogicNewItemCount", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StartUpLogicNewItems() As String
            Get
                Return ResourceManager.GetString("StartUpLogicNewItems", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StartUpMenuItemAbout() As String
            Get
                Return ResourceManager.GetString("StartUpMenuItemAbout", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StartUpMenuItemEnd() As String
            Get
                Return ResourceManager.GetString("StartUpMenuItemEnd", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StartUpMenuItemHelp() As String
            Get
                Return ResourceManager.GetString("StartUpMenuItemHelp", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StartUpMenuItemLanguageSelect() As String
            Get
                Return ResourceManager.GetString("StartUpMenuItemLanguageSelect", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StartUpMenuItemOption() As String
            Get
                Return ResourceManager.GetString("StartUpMenuItemOption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StartUpMenuItemShow() As String
            Get
                Return ResourceManager.GetString("StartUpMenuItemShow", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StartUpToolTIp() As String
            Get
                Return ResourceManager.GetString("StartUpToolTIp", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Systemicon_SIID_ERROR() As String
            Get
                Return ResourceManager.GetString("Systemicon_SIID_ERROR", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SystemIcon_SIID_HELP() As String
            Get
                Return ResourceManager.GetString("SystemIcon_SIID_HELP", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SystemIcon_SIID_INFO() As String
            Get
                Return ResourceManager.GetString("SystemIcon_SIID_INFO", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SystemIcon_SIID_RECYCLER() As String
            Get
                Return ResourceManager.GetString("SystemIcon_SIID_RECYCLER", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Systemicon_SIID_WARNING() As String
            Get
                Return ResourceManager.GetString("Systemicon_SIID_WARNING", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TextViewerClose() As String
            Get
                Return ResourceManager.GetString("TextViewerClose", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TextViewerTitle() As String
            Get
                Return ResourceManager.GetString("TextViewerTitle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ThisAppLicense() As String
            Get
                Return ResourceManager.GetString("ThisAppLicense", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UnhandledErrorWindowButtonClipBoardCopy() As String
            Get
                Return ResourceManager.GetString("UnhandledErrorWindowButtonClipBoardCopy", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UnhandledErrorWindowButtonClose() As String
            Get
                Return ResourceManager.GetString("UnhandledErrorWindowButtonClose", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UnhandledErrorWindowTextBlockMessage() As String
            Get
                Return ResourceManager.GetString("UnhandledErrorWindowTextBlockMessage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UnhandledErrorWindowTitle() As String
            Get
                Return ResourceManager.GetString("UnhandledErrorWindowTitle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Version_32x() As String
            Get
                Return ResourceManager.GetString("Version_32x", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
