Namespace Util

Public Class DateTimeUtil


  Public Shared Function DatetimeFormat(target As String, format As String, oldFormat As String) As DateTime
    ' Throws FormatException unless target matches format exactly; a Nothing provider uses the
    ' current culture's date symbols.
    Dim targetDateTime As DateTime = DateTime.ParseExact(target, format, Nothing, System.Globalization.DateTimeStyles.None)
    Dim finalDateTime As DateTime = TimeZoneInfo.ConvertTime(targetDateTime, TimeZoneInfo.Local)

    Return finalDateTime

  End Function

End Class
End Namespace
