' Keeps one shared settings object of type T1, loaded from or created for data.xml under the
' user's local application data, and writes it back on request. GetInstance must run before
' Setting or SaveSetting, since it sets the path and data that both use. Each distinct T1 gets its
' own shared fields.
Imports System.IO
Imports System.Text
Imports System.Xml.Serialization

Public Class SettingUtil(Of T1)
    Private Const SETTING_FOLDER As String = "Setting"
    Private Const SETTING_FILE As String = "data.xml"
    Private Shared _data As T1
    Public ReadOnly Property Setting As T1
        Get
            ' Returns the shared object itself, so changes made to a reference-type T1 through
            ' this property are what SaveSetting writes.
            Return _data
        End Get
    End Property
    Private Shared _dataPath As String
    Private Shared _setting As SettingUtil(Of T1)
    Public Shared Function GetInstance() As SettingUtil(Of T1)
        If _setting Is Nothing Then
            Dim folder = GetSettingFolder()
            If Not System.IO.Directory.Exists(folder) Then
                System.IO.Directory.CreateDirectory(folder)
            End If
            _dataPath = System.IO.Path.Combine(folder, SETTING_FILE)
            If File.Exists(_dataPath) Then
                _data = ReadSetting(_dataPath)
            Else
                ' With no file yet, T1 needs a public parameterless constructor; the file is
                ' written only once SaveSetting runs.
                _data = Activator.CreateInstance(Of T1)()
            End If
            ' Set only once the data is read, so a file that fails to read is read again next time.
            _setting = New SettingUtil(Of T1)
        End If
        Return _setting
    End Function
    Public Sub SaveSetting()
        WriteSetting(_dataPath, _data)
    End Sub

    Private Shared Function GetSettingFolder() As String
        Dim specialFolder = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        Return System.IO.Path.Combine(specialFolder, My.Application.Info.CompanyName, My.Application.Info.ProductName, SETTING_FOLDER)
    End Function

    Private Shared Function ReadSetting(xmlPath As String) As T1
        Using sr As New StreamReader(xmlPath, New UTF8Encoding(False))
            Dim serializer = New XmlSerializer(GetType(T1))
            Return CType(serializer.Deserialize(sr), T1)
        End Using
    End Function

    Private Shared Sub WriteSetting(xmlPath As String, value As T1)
        ' Overwrites the whole file as UTF-8 without a byte order mark, the same encoding
        ' ReadSetting reads with.
        Using sw As New StreamWriter(xmlPath, False, New UTF8Encoding(False))
            Dim serializer = New XmlSerializer(GetType(T1))
            serializer.Serialize(sw, value)
        End Using
    End Sub
End Class
