Imports PelveNex.Util
Imports Srss.Util

''' <summary>
''' アプリケーション
''' </summary>
Class Application

    Private Const LANGUAGE_FOLDER As String = "Language"

    ''' <summary>
    ''' The program's assembly information (My.Application.Info).
    ''' </summary>
    Public ReadOnly Property Info As New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(GetType(Application).Assembly)

    ''' <summary>
    ''' Startup: waits for the process that restarted this one ("srss &lt;pid&gt;"), prepares the
    ''' database and the messages, and shows the tray window.
    ''' </summary>
    Private Sub Application_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
        Dim pid As Integer
        If e.Args.Length > 0 AndAlso Integer.TryParse(e.Args(0), pid) Then
            Try
                Process.GetProcessById(pid).WaitForExit()
            Catch ex As ArgumentException
                ' The process has already ended.
            End Try
        End If

        If Not DbUtil.DbInitialize() Then
            Shutdown()
            Return
        End If
        XmlMessageUtil.Initalize(IO.Path.Combine(Info.DirectoryPath, LANGUAGE_FOLDER), DbUtil.LoadSystemSetting().LanguageFile)

        MainWindow = New StartUp()
        MainWindow.Show()
    End Sub
End Class
