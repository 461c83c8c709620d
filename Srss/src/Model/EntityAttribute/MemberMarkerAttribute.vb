' Attribute that tags members with a non-empty marker string. GetRealName maps a marker back to
' the name of the member that carries it.
Imports System.Reflection

Namespace Model.EntityAttribute
Public Class MemberMarkerAttribute
    Inherits Attribute

    Public ReadOnly Property Marker As String
        Get
            Return _marker
        End Get
    End Property
    Dim _marker As String

    Public Sub New(marker As String)
        ' Both null and empty markers are rejected, so every instance has a usable marker for
        ' GetRealName to match.
        If String.IsNullOrEmpty(marker) Then
            Throw New ArgumentNullException
        End If
        _marker = marker
    End Sub

    Public Overrides Function ToString() As String
        Return _marker
    End Function


    ''' <summary>
    ''' Scans the members returned by GetMembers, which are the public members only. It returns the
    ''' name of the first member whose marker equals the argument, using a case-sensitive ordinal
    ''' comparison, or Nothing when none matches. If several members share a marker, the one
    ''' returned depends on GetMembers order.
    ''' </summary>
    Public Shared Function GetRealName(marker As String, type As Type) As String
        If String.IsNullOrEmpty(marker) OrElse type Is Nothing Then
            Throw New ArgumentNullException
        End If
        For Each member As MemberInfo In type.GetMembers
            Dim attr As MemberMarkerAttribute = member.GetCustomAttribute(Of MemberMarkerAttribute)
            If attr IsNot Nothing AndAlso marker.Equals(attr.ToString) Then
                Return member.Name
            End If
        Next
        Return Nothing
    End Function

End Class
End Namespace
