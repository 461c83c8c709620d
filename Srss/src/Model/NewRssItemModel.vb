' One notification line that pairs a service name with a message text.
Imports System.Text

Namespace Model
    Public Class NewRssItemModel
        Public Property Service As String
        Public Property Message As String
        ''' <summary>
        ''' With Service "News" and Message "3 new", this returns "News : 3 new". A part that is
        ''' Nothing appends nothing.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim text = New StringBuilder
            text.Append(Service)
            text.Append(" : ")
            text.Append(Message)
            Return text.ToString
        End Function
    End Class
End Namespace
