Namespace Global.PelveNex.Model
''' <summary>
''' One language file found by XmlMessageUtil.GetLanguages: its id, its label (the text after
''' "Message.") and its full path.
''' </summary>
Public Class LanguageFileModel
    Public Property Id As String
    Public Property Label As String
    Public Property FilePath As String
End Class
End Namespace
