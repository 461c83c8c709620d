' Attribute that holds one row name string, given once to the constructor and read back through
' RowName.
Namespace Model.AttributeModel
Public Class DbSystemDataRowName
    Inherits Attribute

    Private _name As String
    ReadOnly Property RowName As String
        Get
            Return _name
        End Get
    End Property

    Public Sub New(rowName As String)
        _name = rowName
    End Sub

End Class
End Namespace
