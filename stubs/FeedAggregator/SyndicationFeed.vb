' Stand-in for the feed reader library that Model/SrssSinglton.vb imports (Suyati.FeedAggreagator),
' which no package registry serves. Only the members SrssSinglton calls. It fetches the URL (http,
' https or file) and hands RSS 2.0 / Atom 1.0 parsing to System.ServiceModel.Syndication; YouTube and
' Media RSS feeds are told apart by their XML namespaces.
Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Xml.Linq
Imports Syndication = System.ServiceModel.Syndication

Public Enum FeedType
    RSS
    Atom
    MediaRSS
    YouTube
End Enum

''' <summary>
''' A loaded feed: its kind and the matching feed object (RSSFeed, AtomFeed, MediaRSSFeed or YoutubeFeed).
''' </summary>
Public Class SyndicationFeed
    Private Const MEDIA_NAMESPACE As String = "http://search.yahoo.com/mrss/"
    Private Const YOUTUBE_NAMESPACE As String = "http://www.youtube.com/xml/schemas/2015"

    Public Property FeedType As FeedType
    Public Property Feed As Object

    ''' <summary>
    ''' True when the URL can be fetched and parsed as RSS 2.0 or Atom 1.0.
    ''' </summary>
    Public Shared Function IsValidFeed(url As String) As Boolean
        Try
            Load(url)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function Load(url As String) As SyndicationFeed
        Dim document As XDocument
        Using response = WebRequest.Create(url).GetResponse()
            Using stream = response.GetResponseStream()
                document = XDocument.Load(stream)
            End Using
        End Using
        Dim parsed As Syndication.SyndicationFeed
        Using reader = document.CreateReader()
            parsed = Syndication.SyndicationFeed.Load(reader)
        End Using
        Dim namespaces = document.Root.DescendantsAndSelf().Select(Function(e) e.Name.NamespaceName).Distinct().ToList()
        Dim rtn As New SyndicationFeed
        If document.Root.Name.LocalName = "feed" Then
            If namespaces.Contains(YOUTUBE_NAMESPACE) Then
                rtn.FeedType = FeedType.YouTube
                rtn.Feed = New YoutubeFeed With {.Items = parsed.Items.Select(Function(i) New YoutubeFeedItem With {.Id = i.Id, .Title = TextOf(i.Title), .Description = MediaDescription(i), .Url = LinkOf(i), .ImageUrl = MediaImage(i)}).ToList()}
            Else
                rtn.FeedType = FeedType.Atom
                rtn.Feed = New AtomFeed With {.Items = parsed.Items.Select(Function(i) New AtomFeedItem With {.Id = i.Id, .Title = TextOf(i.Title), .Description = TextOf(If(i.Summary, TryCast(i.Content, Syndication.TextSyndicationContent))), .Url = LinkOf(i), .ImageUrl = ImageLinkOf(i)}).ToList()}
            End If
        ElseIf namespaces.Contains(MEDIA_NAMESPACE) Then
            rtn.FeedType = FeedType.MediaRSS
            rtn.Feed = New MediaRSSFeed With {.Items = parsed.Items.Select(Function(i) New MediaRSSFeedItem With {.Title = TextOf(i.Title), .Description = TextOf(i.Summary), .Url = LinkOf(i), .ImageUrl = MediaImage(i)}).ToList()}
        Else
            rtn.FeedType = FeedType.RSS
            rtn.Feed = New RSSFeed With {.Items = parsed.Items.Select(Function(i) New RSSFeedItem With {.Title = TextOf(i.Title), .Description = TextOf(i.Summary), .Url = LinkOf(i)}).ToList()}
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Text parts that a feed leaves out (title, summary, link, image) come back as String.Empty.
    ''' </summary>
    Private Shared Function TextOf(content As Syndication.TextSyndicationContent) As String
        Return If(content Is Nothing, String.Empty, content.Text)
    End Function

    Private Shared Function LinkOf(item As Syndication.SyndicationItem) As String
        Dim link = item.Links.FirstOrDefault(Function(l) String.IsNullOrEmpty(l.RelationshipType) OrElse l.RelationshipType = "alternate")
        Return If(link Is Nothing, String.Empty, link.Uri.ToString())
    End Function

    ''' <summary>
    ''' An Atom enclosure link of an image type.
    ''' </summary>
    Private Shared Function ImageLinkOf(item As Syndication.SyndicationItem) As String
        Dim link = item.Links.FirstOrDefault(Function(l) l.MediaType IsNot Nothing AndAlso l.MediaType.StartsWith("image/"))
        Return If(link Is Nothing, String.Empty, link.Uri.ToString())
    End Function

    Private Shared Function MediaElements(item As Syndication.SyndicationItem) As IEnumerable(Of XElement)
        Return item.ElementExtensions.Where(Function(e) e.OuterNamespace = MEDIA_NAMESPACE).SelectMany(Function(e) e.GetObject(Of XElement)().DescendantsAndSelf())
    End Function

    ''' <summary>
    ''' The url of media:thumbnail, else of an image media:content.
    ''' </summary>
    Private Shared Function MediaImage(item As Syndication.SyndicationItem) As String
        Dim media = MediaElements(item).ToList()
        Dim image = If(media.FirstOrDefault(Function(e) e.Name.LocalName = "thumbnail"),
                       media.FirstOrDefault(Function(e) e.Name.LocalName = "content" AndAlso CStr(e.Attribute("medium")) = "image"))
        Return If(image Is Nothing, String.Empty, CStr(image.Attribute("url")))
    End Function

    ''' <summary>
    ''' The summary, else media:description (where YouTube puts it).
    ''' </summary>
    Private Shared Function MediaDescription(item As Syndication.SyndicationItem) As String
        Dim description = MediaElements(item).FirstOrDefault(Function(e) e.Name.LocalName = "description")
        Return If(item.Summary IsNot Nothing OrElse description Is Nothing, TextOf(item.Summary), description.Value)
    End Function
End Class

''' <summary>
''' The items of a loaded feed.
''' </summary>
Public MustInherit Class FeedOf(Of TItem)
    Public Property Items As List(Of TItem)
End Class

Public Class RSSFeed
    Inherits FeedOf(Of RSSFeedItem)
End Class

Public Class RSSFeedItem
    Public Property Title As String
    Public Property Description As String
    Public Property Url As String
End Class

Public Class AtomFeed
    Inherits FeedOf(Of AtomFeedItem)
End Class

Public Class AtomFeedItem
    Public Property Id As String
    Public Property Title As String
    Public Property Description As String
    Public Property Url As String
    Public Property ImageUrl As String
End Class

Public Class MediaRSSFeed
    Inherits FeedOf(Of MediaRSSFeedItem)
End Class

Public Class MediaRSSFeedItem
    Inherits RSSFeedItem
    Public Property ImageUrl As String
End Class

Public Class YoutubeFeed
    Inherits FeedOf(Of YoutubeFeedItem)
End Class

Public Class YoutubeFeedItem
    Inherits AtomFeedItem
End Class
