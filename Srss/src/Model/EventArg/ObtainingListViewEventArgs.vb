' Event data that carries a WPF ListView instance to the handlers.
Imports System.Windows.Controls

Namespace Model.EventArg
    Public Class ObtainingListViewEventArgs
        Inherits EventArgs

        Public Property Instance As ListView

    End Class
End Namespace
