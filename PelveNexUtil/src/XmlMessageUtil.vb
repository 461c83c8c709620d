' Looks up message text by id in XML language files held in shared state. Initalize loads
' Message.xml and, when present, a Message.<language>.xml from a folder. Lookups query the culture
' document first and fall back to the default document when it yields empty text. Every lookup
' needs Initalize to have completed, or it throws XmlMessageUtilException.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Xml
Public Class XmlMessageUtil
    Private Const XPATH_DEFINE As String = "/Root/Items/Item[@id = '$1']/Label"
    Private Const LANGUAGE_FILE_FOLDER As String = "Language"
    Private Const LANGUAGE_FILE_CULTURE As String = "Message.$1.xml"
    Private Const LANGUAGE_FILE_DEFAULT As String = "Message.xml"
    Private Shared _xmlDefault As XmlDocument
    Private Shared _xmlCulture As XmlDocument
    Private Shared _xmlFileName As String
    Private Shared _initialize As Boolean = False

    Public Shared Sub Initalize(baseFolder As String, languageName As String)
        ' Once a call has completed, later calls reload nothing, because the culture branch also
        ' requires _initialize to be False. A missing Message.xml makes Load throw.
        If _xmlDefault Is Nothing Then
            _xmlDefault = New XmlDocument
            Dim xmlPath = Path.Combine(baseFolder, LANGUAGE_FILE_DEFAULT)
            _xmlDefault.Load(xmlPath)
            _xmlFileName = Path.GetFileName(xmlPath)
        End If
        If _xmlCulture Is Nothing AndAlso Not String.IsNullOrEmpty(languageName) AndAlso Not _initialize Then
            ' Language " ja-JP " is trimmed, giving Message.ja-JP.xml in baseFolder; a missing
            ' file leaves lookups on the default document only.
            Dim xmlPath = Path.Combine(baseFolder, LANGUAGE_FILE_CULTURE).Replace("$1", languageName.Trim())
            If System.IO.File.Exists(xmlPath) Then
                _xmlCulture = New XmlDocument
                _xmlCulture.Load(xmlPath)
                _xmlFileName = Path.GetFileName(xmlPath)
            Else
                _xmlCulture = Nothing
            End If
        End If
        _initialize = True
    End Sub

    Private Shared Function GetMessage(xmlPath As String, culture As CultureInfo) As String
        If Not _initialize Then
            Throw New Model.ExceptionModel.XmlMessageUtilException
        End If
        Dim rtn = String.Empty
        ' The culture argument plays no part here; only the documents loaded by Initalize are
        ' searched.
        If _xmlCulture IsNot Nothing Then
            rtn = ReadXmlFromXml(_xmlCulture, xmlPath)
        End If
        ' Falls back both when the id is absent from the culture file and when its Label is empty.
        If String.IsNullOrEmpty(rtn) Then
            rtn = ReadXmlFromXml(_xmlDefault, xmlPath)
        End If
        Return rtn
    End Function

    Private Shared Function ReadXmlFromXml(xml As XmlDocument, xmlPath As String) As String
        If xml Is Nothing Then
            Return String.Empty
        End If
        Dim xmldeflist As XmlNodeList = xml.SelectNodes(xmlPath)
        If xmldeflist.Count > 0 Then
            Return xmldeflist.Item(0).InnerText
        Else
            Return String.Empty
        End If
    End Function

    Private Shared Function GetMessage(xmlPath As String) As String
        Return GetMessage(xmlPath, Thread.CurrentThread.CurrentUICulture)
    End Function

    Public Shared Function GetMessageAsAid(messageId As String) As String
        Return GetMessageAsAid(messageId, Thread.CurrentThread.CurrentUICulture)
    End Function

    Public Shared Function GetMessageAsAid(messageId As String, msg1 As String) As String
        Return GetMessageAsAid(messageId, {msg1})
    End Function

    Public Shared Function GetMessageAsAid(messageId As String, msgs() As String) As String
        Dim rtn = GetMessageAsAid(messageId, Thread.CurrentThread.CurrentUICulture)
        For i = 0 To msgs.Length - 1
            ' Each @ in the resource text becomes the 1-based index, so msgs(0) fills the index-1
            ' placeholder and msgs(1) the index-2 one. Placeholders with no matching argument stay
            ' in the text.
            Dim placeholder = My.Resources.CommonResource.REPLACE_STRING.Replace("@", (i + 1).ToString)
            rtn = rtn.Replace(placeholder, msgs(i))
        Next
        Return rtn
    End Function

    Public Shared Function GetMessageAsAid(messageId As String, culture As CultureInfo) As String
        Return GetMessage(XPATH_DEFINE.Replace("$1", messageId), culture)
    End Function

    Public Shared Function GetXmlFileName() As String
        If Not _initialize Then
            Throw New Model.ExceptionModel.XmlMessageUtilException
        End If
        Return _xmlFileName
    End Function

    Public Shared Function GetLanguages() As Dictionary(Of String, Model.LanguageFileModel)
        If Not _initialize Then
            Throw New Model.ExceptionModel.XmlMessageUtilException
        End If
        Dim rtn As New Dictionary(Of String, Model.LanguageFileModel)
        Dim seed As Integer = 0
        ' Scans the Language folder under the application's own directory, not the baseFolder
        ' given to Initalize.
        For Each languageFile As FileInfo In (New DirectoryInfo(Path.Combine(My.Application.Info.DirectoryPath, LANGUAGE_FILE_FOLDER))).GetFiles()
            If Not LANGUAGE_FILE_DEFAULT.ToLower().Equals(languageFile.Name.ToLower()) _
            AndAlso ".xml".Equals(Path.GetExtension(languageFile.Name.ToLower())) Then
                Dim fileName = Path.GetFileNameWithoutExtension(languageFile.Name)
                ' "Message." is 8 characters long, so Message.fr.xml gives the label "fr", while a
                ' bare Message..xml is skipped.
                If fileName.ToLower().StartsWith("Message.".ToLower()) AndAlso fileName.Length > 8 Then
                    ' Ids come from seeded Random values, so the same files returned in the same
                    ' order get the same ids on each call.
                    Dim id = GetRandomID(New List(Of String)(rtn.Keys), seed)
                    rtn.Add(id, New Model.LanguageFileModel With {
                        .Id = id,
                        .Label = fileName.Substring(8),
                        .FilePath = languageFile.FullName
                    })
                    seed += 1
                End If
            End If
        Next
        Return rtn
    End Function

    Private Shared Function GetRandomID(ids As List(Of String), ByRef seed As Integer) As String
        Dim rnd As New Random(seed)
        Dim rtn = "Id" & rnd.Next()
        ' A collision bumps the seed and retries; because seed is ByRef, the bump carries back to
        ' the caller, so the next file starts past it.
        If ids.Contains(rtn) Then
            seed += 1
            rtn = GetRandomID(ids, seed)
        End If
        Return rtn
    End Function

End Class
