' Holds proxy credentials as a plain identifier and password pair.
Namespace Model.Entity
    Public Class RssProxyModel
        Implements IRssProxy

        Public Property ProxyPassword As String Implements IRssProxy.ProxyPassword

        Public Property ProxyId As String Implements IRssProxy.ProxyId

    End Class
End Namespace
