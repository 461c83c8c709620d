' Utility class with no members.
Imports Srss.Model.Entity
Imports Srss.Model.AttributeModel
Imports Srss.Model.EntityAttribute

Namespace Util
Public Class DataSetUtil

End Class
End Namespace
