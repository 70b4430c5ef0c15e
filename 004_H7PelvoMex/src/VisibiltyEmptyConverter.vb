' One-way converter that collapses an element whose bound value is Nothing or an empty string and
' shows it otherwise. ConvertBack throws.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Public Class VisibiltyEmptyConverter
    Implements IValueConverter


    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' Or evaluates both tests. Only exactly empty text collapses, so a single space " " still
        ' returns Visible.
        If value = "" Or value Is Nothing Then
            Return Visibility.Collapsed
        Else
            Return Visibility.Visible
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
