Namespace ExceptionModel
''' <summary>
''' An error the program cannot go on from.
''' </summary>
Public Class FatalErrorException
    Inherits Exception

    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class
End Namespace
