' Builds lists of integer pairs whose key and value are equal: hours, and minutes in five-minute
' steps.
Namespace Util
Public Class MasterUtil

    ''' <summary>
    ''' The post-test loop includes the upper bound, giving 0 through 24, which is 25 entries.
    ''' </summary>
    Public Shared Function GetHours() As List(Of Global.System.Collections.Generic.KeyValuePair(Of Integer, Integer))
        Dim rtnList As New List(Of Global.System.Collections.Generic.KeyValuePair(Of Integer, Integer))
        Dim hour As Integer = 0
        Do
            Dim pair As New Global.System.Collections.Generic.KeyValuePair(Of Integer, Integer)(hour, hour)
            rtnList.Add(pair)
            hour += 1
        Loop While hour <= 24
        Return rtnList
    End Function

    ''' <summary>
    ''' Steps by 5 from 0 through 60 inclusive, giving 13 entries: 0, 5, … 60.
    ''' </summary>
    Public Shared Function GetMinutes() As List(Of Global.System.Collections.Generic.KeyValuePair(Of Integer, Integer))
        Dim rtnList As New List(Of Global.System.Collections.Generic.KeyValuePair(Of Integer, Integer))
        Dim minute As Integer = 0
        Do
            Dim pair As New Global.System.Collections.Generic.KeyValuePair(Of Integer, Integer)(minute, minute)
            rtnList.Add(pair)
            minute += 5
        Loop While minute <= 60
        Return rtnList
    End Function


End Class
End Namespace
