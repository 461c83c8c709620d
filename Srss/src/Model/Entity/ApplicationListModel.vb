' An observable list of application entries, with a string indexer that finds an entry by
' comparing paths without regard to case. RssNotify holds a notification setting, and its setter
' assigns only when the value differs.
Imports System.Collections.ObjectModel

Namespace Model.Entity
    Public Class ApplicationListModel
        Inherits ObservableCollection(Of IApplicationItem)
        Implements IApplicationList

        Private _rssNotify As IApplicationList.Notification

        Public Property RssNotify As IApplicationList.Notification Implements IApplicationList.RssNotify
            Get
                Return _rssNotify
            End Get

            Set(value As IApplicationList.Notification)
                If _rssNotify <> value Then
                    _rssNotify = value
                End If
            End Set

        End Property

        Default Public Overloads ReadOnly Property Item(appName As String) As ApplicationItemModel Implements IApplicationList.Item
            Get

                ' Nothing or an empty name throws here before any search is made.
                If String.IsNullOrEmpty(appName) Then
                    Throw New ArgumentNullException
                End If

                ' Each element is cast to ApplicationItemModel, so an element of another
                ' IApplicationItem type throws InvalidCastException. An entry whose path is
                ' Nothing throws when ToLower is called on it.
                For Each appItem As ApplicationItemModel In Me

                    ' Both sides are lowered, so "C:\App.exe" matches "c:\app.exe" and the first
                    ' match wins.
                    If appItem.Application_Path.ToLower().Equals(appName.ToLower()) Then
                        Return appItem

                    End If

                Next

                ' No match throws rather than returning Nothing, so callers must catch or check
                ' the list first.
                Throw New ArgumentException

            End Get
        End Property

    End Class
End Namespace
