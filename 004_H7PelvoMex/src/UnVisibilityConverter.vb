' One-way converter that inverts visibility: Collapsed becomes Visible and any other value becomes
' Collapsed. ConvertBack throws.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Public Class UnVisibilityConverter
    Implements IValueConverter


    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' The Object value is compared late-bound, so a Visible source, or anything else not equal
        ' to Collapsed, takes the Collapsed branch.
        If value = Visibility.Collapsed Then
            Return Visibility.Visible
        Else
            Return Visibility.Collapsed
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
