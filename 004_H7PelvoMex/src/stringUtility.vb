''' <summary>
''' Loose conversions: Nothing becomes an empty string, and an empty or Nothing string becomes
''' DateTime.MinValue rather than reaching DateTime.Parse.
''' </summary>
Module stringUtility
    Public Function NothingToString(ByVal s As Object) As String
        If s Is Nothing Then
            Return ""
        End If
        Return CStr(s)
    End Function

    Public Function StringToDate(ByVal s As String) As DateTime
        If s = "" Then
            Return DateTime.MinValue
        End If
        Return DateTime.Parse(s)

    End Function

End Module
