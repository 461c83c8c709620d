Imports Srss.DataSet
Imports Srss.Model.Entity
Imports Srss.Util
Imports Xunit

Public Class DataLayerTests
    <Fact>
    Public Sub Smoke()
        TestDb.Fresh()
        Using db As New DbConnectionUtil
            Assert.Equal("1.0.0.0", db.GetSystemDataRow("DB_VERSION"))
        End Using
    End Sub
End Class
