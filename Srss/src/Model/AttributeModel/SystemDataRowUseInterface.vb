' Attribute with no members or arguments, usable only as a presence marker.
Namespace Model.AttributeModel
Public Class SystemDataRowUseInterface
    Inherits Attribute
End Class
End Namespace
