Namespace Model.License
''' <summary>
''' Holds one third-party license entry; the constructor stores its four arguments as given.
''' </summary>
Public Class SoftwareLicenseModel
    Public Property SoftwareName As String
    Public Property LicenseType As String
    Public Property CopyRight As String
    Public Property LicenseText As String


    Public Sub New(Name As String, license As String, copyRight As String, text As String)
        SoftwareName = Name
        LicenseType = license
        Me.CopyRight = copyRight
        LicenseText = text
    End Sub

End Class
End Namespace
