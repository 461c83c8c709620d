' Builds the per-user local application data folder path from the company and product names on
' first call, then returns that cached path.
Namespace Util
Partial Public Class ApplicationEnvironmentUtil
    Private Shared _appFolder As String
    Public Shared Function GetAppDataFolder() As String
        If String.IsNullOrEmpty(_appFolder) Then
            _appFolder = IO.Path.Combine(Environment.GetFolderPath(
     Environment.SpecialFolder.LocalApplicationData), My.Application.Info.CompanyName, My.Application.Info.ProductName)
        End If
        Return _appFolder
    End Function
End Class
End Namespace
