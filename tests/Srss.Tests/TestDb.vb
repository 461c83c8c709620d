Imports System.IO
Imports Srss.DataSet

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test set-up shared by the test classes.
''' </summary>
Public Class TestDb

    ''' <summary>
    ''' Points DbConnectionUtil.DbPath at a fresh copy of the RssDB.db that the program ships.
    ''' </summary>
    Public Shared Function Fresh() As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "srss-test-" & Guid.NewGuid().ToString("N") & ".db")
        File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RssDB.db"), path)
        DbConnectionUtil.DbPath = path
        Return path
    End Function

    ''' <summary>
    ''' Runs body in a new application domain, so that shared state (XmlMessageUtil, SettingUtil,
    ''' SrssSinglton) starts anew. data is read there with AppDomain.CurrentDomain.GetData("data").
    ''' </summary>
    Public Shared Sub InNewDomain(body As CrossAppDomainDelegate, Optional data As Object = Nothing)
        Dim domain = AppDomain.CreateDomain("test", Nothing, New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory})
        Try
            domain.SetData("data", data)
            domain.DoCallBack(AddressOf New DomainCall With {.Body = body}.Run)
        Finally
            AppDomain.Unload(domain)
        End Try
    End Sub

    Public Shared ReadOnly Property Data As Object
        Get
            Return AppDomain.CurrentDomain.GetData("data")
        End Get
    End Property

    ''' <summary>
    ''' xunit's assertion exceptions cannot cross domains; their text does.
    ''' </summary>
    <Serializable>
    Private Class DomainCall
        Public Body As CrossAppDomainDelegate
        Public Sub Run()
            Try
                Body()
            Catch ex As Exception
                Throw New Exception(ex.ToString())
            End Try
        End Sub
    End Class
End Class
