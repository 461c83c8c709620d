' Parses text in an exact format into a local-time DateTime.
Namespace Util

Public Class DateTimeUtil


  Public Shared Function DatetimeFormat(target As String, format As String, oldFormat As String) As DateTime
    ' A Nothing provider selects the current culture, and input that does not match format exactly
    ' throws.
    Dim targetDateTime As DateTime = DateTime.ParseExact(target, format, Nothing, System.Globalization.DateTimeStyles.None)
    Return TimeZoneInfo.ConvertTime(targetDateTime, TimeZoneInfo.Local)

  End Function

End Class
End Namespace
