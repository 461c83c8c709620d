' Attribute for a property of a WPF DependencyObject that mirrors that property into another
' object held by the same sender. SetPropertyValueToModel has the signature of a property-changed
' callback. It finds this attribute on the CLR property named like the changed dependency
' property. It then reads the object named by DestinationObjectName from the sender and copies the
' property named PropertyName onto that object by reflection. Source and destination are matched
' only by property name, so their types need not be related.
Imports System.Reflection
Imports System.Windows
Imports Srss.ExceptionModel

Namespace Model.AttributeModel
Public Class RelatedTypesAttribute
    Inherits Attribute
    Public ReadOnly Property RelateType As Type
        Get
            Return _relateType
        End Get
    End Property
    Dim _relateType As Type

    Public ReadOnly Property PropertyName As String
        Get
            Return _propertyName
        End Get
    End Property
    Dim _propertyName As String

    Public ReadOnly Property DestinationObjectName As String
        Get
            Return _destinationObjectName
        End Get
    End Property
    Dim _destinationObjectName As String

    Public Sub New(relateType As Type, propertyName As String, destObjectName As String, autoSet As Boolean)
        ' The type and the property name are required, but destObjectName may be null here even
        ' though SetPropertyValueToModel later looks it up as a property name.
        If relateType Is Nothing OrElse String.IsNullOrEmpty(propertyName) Then
            Throw New ArgumentNullException
        End If
        _relateType = relateType
        _propertyName = propertyName
        _destinationObjectName = destObjectName
    End Sub

    Public Shared Sub SetPropertyValueToModel(sender As DependencyObject, e As DependencyPropertyChangedEventArgs)
        ' The DependencyProperty's registered name must equal a CLR property name on the sender's
        ' runtime type, because that name is the key used to find the attribute.
        Dim attribute As RelatedTypesAttribute = CType(sender.GetType().GetProperty(e.Property.Name).GetCustomAttribute(GetType(RelatedTypesAttribute)), RelatedTypesAttribute)
        ' Changed properties without this attribute are ignored, so one callback can be shared by
        ' many properties.
        If Not attribute Is Nothing Then
            ' The destination is read fresh on every change, so replacing the destination object
            ' on the sender redirects later copies.
            Dim dest = sender.GetType().GetProperty(attribute.DestinationObjectName).GetValue(sender)
            attribute.CopyPropertyValue(sender, dest)
        End If
    End Sub

    ''' <summary>
    ''' Copies by name. PropertyName is resolved separately on the runtime types of source and
    ''' destination, and the value read from one is written to the other. For example, with
    ''' PropertyName "Title", sender.Title is assigned to dest.Title.
    ''' </summary>
    Private Sub CopyPropertyValue(source As Object, dest As Object)
        Dim sourceType As Type = source.GetType
        Dim destType As Type = dest.GetType
        Dim srcPropInfo As PropertyInfo = sourceType.GetProperty(PropertyName)
        Dim destPropInfo As PropertyInfo = destType.GetProperty(PropertyName)
        ' A missing property on either side ends the copy with FatalErrorException. The source
        ' message is passed through XmlMessageUtil, while the destination message is used as the
        ' raw resource string.
        If srcPropInfo Is Nothing Then
            Throw New FatalErrorException(PelveNex.Util.XmlMessageUtil.GetMessageAsAid(My.Resources.AppResource.RelatedTypesAttributeCopyFromError))
        End If

        If destPropInfo Is Nothing Then
            Throw New FatalErrorException(My.Resources.AppResource.RelatedTypesAttributeCopyToError)
        End If
        ' The value is assigned without conversion, so the two property types must be
        ' assignment-compatible or SetValue throws.
        destPropInfo.SetValue(dest, srcPropInfo.GetValue(source))
    End Sub

End Class
End Namespace
