' Returns one feed's stored items, cut off at the RssDisplayCount system setting.
Imports Srss.Model.Entity

Namespace Util
Public Class RssCommonUtil
    Public Shared Function GetRssItems(rss_id As Guid) As List(Of IRssItemStore)
        Dim itemList As List(Of IRssItemStore) = DbUtil.LoadRssItems(rss_id)
        Dim newItemList As New List(Of IRssItemStore)
        Dim newItemcount As Integer = 0
        Dim iCount As Integer = 0
        Dim setting As Model.Setting.SettingModel = DbUtil.LoadSystemSetting
        ' Takes items in stored order until RssDisplayCount items are taken or the list ends. With
        ' 12 stored items and a count of 10, the first 10 are returned. A count of zero or less
        ' gives an empty list.
        Do
            If newItemcount >= setting.RssDisplayCount OrElse iCount >= itemList.Count Then
                Exit Do
            End If
            newItemList.Add(itemList(iCount))
            newItemcount += 1
            iCount += 1
        Loop
        Return newItemList
    End Function

End Class
End Namespace
