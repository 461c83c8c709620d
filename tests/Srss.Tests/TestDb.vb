Imports System.IO
Imports Srss.DataSet

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Points DbConnectionUtil.DbPath at a fresh copy of the RssDB.db that the program ships.
''' </summary>
Public Class TestDb
    Public Shared Function Fresh() As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "srss-test-" & Guid.NewGuid().ToString("N") & ".db")
        File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RssDB.db"), path)
        DbConnectionUtil.DbPath = path
        Return path
    End Function
End Class
