Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Class CommonResource

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PelveNex.Util.CommonResource", GetType(CommonResource).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' Placeholder pattern of message texts; "@" stands for the argument number ("{1}", "{2}", ...).
        ''' </summary>
        Friend Shared ReadOnly Property REPLACE_STRING() As String
            Get
                Return ResourceManager.GetString("REPLACE_STRING")
            End Get
        End Property
    End Class
End Namespace
