' Writes each log entry to its own timestamped file in a log folder under the application data
' folder, on a background task, so the caller does not wait for the write. Both methods take the
' same lock, so writes run one at a time. Any failure inside the task is discarded without
' reaching the caller.
Imports System.IO
Imports System.Text
Imports System.Threading

Namespace Util
Public Class LogUtil

  Private Const LOG_FOLDER As String = "log"
  Private Const LOG_EXTENTION As String = ".log"
  Private Const DEBUG_LOGNAME_UNDERBAR As String = "_"
  Private Const DEBUG_LOG_EXTENTION As String = "_debug.log"
  Private Const DATETIME_FORMAT As String = "yyyyMMdd_hhmmssfff"
  Private Const LOG_SAVED_WAIT As Integer = 10

  Private Shared _lock As New Object()

  Public Shared Sub EntryLog(ByVal obj As Object)
    Task.Run(Sub()
               Try
                 SyncLock (_lock)
                   Dim logFolder As String = Path.Combine(ApplicationEnvironmentUtil.GetAppDataFolder(), LOG_FOLDER)
                   If Directory.Exists(logFolder) = False Then
                     Directory.CreateDirectory(logFolder)
                   End If
                   Dim logfileName As String = DateTime.Now.ToString(DATETIME_FORMAT) + LOG_EXTENTION
                   Dim logFileFullPath As String = Path.Combine(logFolder, logfileName)
                   ' CreateNew throws if a file of that name already exists, and the catch below
                   ' then drops that entry.
                   Using fs As FileStream = New FileStream(logFileFullPath, FileMode.CreateNew, FileAccess.ReadWrite, FileShare.ReadWrite)
                     Using sw As StreamWriter = New StreamWriter(fs, New UTF8Encoding())
                       ' A Nothing obj throws here and is swallowed the same way.
                       sw.WriteLine(obj.ToString())
                     End Using
                   End Using

                   ' Sleeping while the lock is still held spaces out successive file names, so
                   ' the millisecond part of the next timestamp is less likely to repeat.
                   Thread.Sleep(LOG_SAVED_WAIT)
                 End SyncLock
               Catch ex As Exception

               End Try
             End Sub)
  End Sub

  Public Shared Sub DebugLog(ByVal obj As Object, ByVal keyword As String)
    ' The setting is read at call time, so with it off no task is started at all.
    If My.Settings.DEBUG_LOG Then
      Task.Run(Sub()
                 Try
                   SyncLock (_lock)
                     Dim logFolder As String = Path.Combine(ApplicationEnvironmentUtil.GetAppDataFolder(), LOG_FOLDER)
                     If Directory.Exists(logFolder) = False Then
                       Directory.CreateDirectory(logFolder)
                     End If
                     ' For keyword "net" the name is the timestamp followed by "_net_debug.log",
                     ' so debug files sort in time order alongside ordinary ones.
                     Dim logfileName As String = DateTime.Now.ToString(DATETIME_FORMAT) + DEBUG_LOGNAME_UNDERBAR + keyword + DEBUG_LOG_EXTENTION
                     Dim logFileFullPath As String = Path.Combine(logFolder, logfileName)
                     Using fs As FileStream = New FileStream(logFileFullPath, FileMode.CreateNew, FileAccess.ReadWrite, FileShare.ReadWrite)
                       Using sw As StreamWriter = New StreamWriter(fs, New UTF8Encoding())
                         sw.WriteLine(obj.ToString())
                       End Using
                     End Using

                     Thread.Sleep(LOG_SAVED_WAIT)
                   End SyncLock
                 Catch ex As Exception

                 End Try
               End Sub)
    End If
  End Sub

End Class
End Namespace
