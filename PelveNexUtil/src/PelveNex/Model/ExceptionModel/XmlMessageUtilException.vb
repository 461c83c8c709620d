' Exception type that XmlMessageUtil throws when a lookup runs before Initalize has completed.
Imports PelveNex.Util
Namespace Global.PelveNex.Model.ExceptionModel
Public Class XmlMessageUtilException
    Inherits System.SystemException
End Class
End Namespace
