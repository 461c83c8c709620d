' A one-way WPF multi-binding converter that shows an important tag when a title contains any
' keyword of an RSS service. The first bound value is the title and the second the service;
' keywords are scanned in order and the first case-insensitive match returns Visible.
Imports System.Globalization
Imports System.Windows.Data
Namespace Util.BusinessLogic.ValueConverter.SideBarWindow
    Public Class ImportantTag
        Implements IMultiValueConverter

        Public Function Convert(values() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
            Dim _title As String = values(0)
            Dim _rssService As Model.Entity.IRssService = values(1)


            ' With no service or no title nothing can match, so the tag stays collapsed.
            If _rssService Is Nothing Then
                Return Windows.Visibility.Collapsed
            End If

            If String.IsNullOrEmpty(_title) Then
                Return Windows.Visibility.Collapsed
            End If

            For Each _item As Model.Entity.IRssServiceKeyword In _rssService.Keywords
                Dim _keyword = _item.KeywordItem

                ' Lowering both sides makes the match case-insensitive, e.g. title "Daily News"
                ' matches keyword "news".
                If _title.ToLower().Contains(_keyword.KEYWORD_TEXT.ToLower()) Then
                    Return Windows.Visibility.Visible
                End If
            Next

            Return Windows.Visibility.Collapsed
        End Function

        Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object,
                                    culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
