' One-way XAML binding converter that removes zero day and hour parts from a duration string.
' Non-string values give Nothing, and ConvertBack throws.
Imports System.Globalization
Imports System.Windows.Data

Public Class KeikaTimeConvert
    Implements IValueConverter


    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim str As String = TryCast(value, String)

        If str Is Nothing Then
            Return Nothing
        Else
            ' The lookbehind leaves "10日" and "20時間" alone, while "5日0時間30分" becomes "5日30分".
            Return Text.RegularExpressions.Regex.Replace(str, "(?<!\d)0(日|時間)", "")
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
