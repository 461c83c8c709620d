' Threading helpers: capturing the UI synchronization context for later use, enabling
' profile-guided multicore JIT, raising the current thread's priority and awaiting a set of
' threads by polling.
Imports System.IO
Imports System.Runtime
Imports System.Threading

Public Class ThreadUtil
    Private Shared _sync As System.Threading.SynchronizationContext
    Public Shared Sub SetMainThread()
        ' Must be called on the thread whose context is wanted; on a thread without a context this
        ' stores Nothing.
        _sync = System.Threading.SynchronizationContext.Current
    End Sub
    Public Shared Function GetMainThread() As System.Threading.SynchronizationContext
        Return _sync
    End Function

    ''' <summary>
    ''' MultiCore JITを有効にする
    ''' </summary>
    Public Shared Sub EnableMulticoreJit()
        Dim specialFolder = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        Dim folder = Path.Combine(specialFolder, My.Application.Info.CompanyName, My.Application.Info.ProductName, "JitProfile")
        If Not Directory.Exists(folder) Then
            Directory.CreateDirectory(folder)
        End If
        ProfileOptimization.SetProfileRoot(folder)
        ' Profiles are kept per user in a JitProfile folder. The profile named "profile" is
        ' recorded on one run and used to compile ahead of time on later runs.
        ProfileOptimization.StartProfile("profile")
    End Sub

    Public Shared Sub GetHighPriority()
        Thread.CurrentThread.Priority = ThreadPriority.AboveNormal
    End Sub

    Public Shared Async Function WaitThreadCompletion(threads As List(Of Thread)) As Task
        ' Polls on a pool thread. Each check sleeps 50 ms first, and finding a live thread
        ' restarts the scan from index 0. An empty list, or threads never started, count as
        ' finished; three finished threads end the wait after about 150 ms.
        Await Task.Run(Sub()
                           While True
                               Dim allCompleted As Boolean = True
                               For i As Integer = 0 To threads.Count - 1
                                   System.Threading.Thread.Sleep(50)
                                   If threads(i).IsAlive Then
                                       allCompleted = False
                                       Exit For
                                   Else
                                       allCompleted = True
                                   End If
                               Next
                               If allCompleted Then
                                   Exit While
                               End If
                           End While
                       End Sub)
    End Function
End Class
