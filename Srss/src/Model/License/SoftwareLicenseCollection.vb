' An observable collection of license entries, adding nothing to the base type.
Imports System.Collections.ObjectModel

Namespace Model.License
    Public Class SoftwareLicenseCollection
        Inherits ObservableCollection(Of SoftwareLicenseModel)

    End Class

End Namespace
