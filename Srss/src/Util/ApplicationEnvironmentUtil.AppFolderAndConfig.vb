' Creates the per-user application data folder on demand and opens the running executable's
' configuration file.
Imports System.IO

Namespace Util
Partial Public Class ApplicationEnvironmentUtil

  Private Const APP_DATA_FOLDER_NAME As String = "ClnrNex"
  ''' <summary>
  ''' Computed once at class initialization from the current user's local application data
  ''' directory.
  ''' </summary>
  Private Shared PARENT_PATH As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), APP_DATA_FOLDER_NAME)

  Private Shared APP_CONFIG As Configuration.Configuration = Nothing


  ''' <summary>
  ''' Return true : AppFolder  created. false : AppFolder was exists.
  ''' </summary>
  Public Shared Function CreateAppFolder() As Boolean

    ' Only the missing-folder branch creates anything, and CreateDirectory also builds any missing
    ' parent folders.
    If Directory.Exists(PARENT_PATH) = False Then
      Directory.CreateDirectory(PARENT_PATH)
      Return True
    Else
      Return False
    End If

  End Function

  ''' <summary>
  ''' Get Appl Config Data.
  ''' </summary>
  Public Shared Function GetAppConfig() As Configuration.Configuration
    If APP_CONFIG Is Nothing Then
      ' ConfigurationUserLevel.None opens the executable's own configuration rather than a
      ' per-user file.
      Return Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.None)
    End If
    Return APP_CONFIG
  End Function

End Class
End Namespace
