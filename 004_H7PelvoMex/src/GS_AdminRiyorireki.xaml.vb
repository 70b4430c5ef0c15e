' Page that builds its XAML-defined content and shows a message box whenever
' T_RiyorirekiDomainDataSource reports an error after loading data.
Imports System.Windows.Controls
Imports System.Windows.Navigation

Partial Public Class GS_AdminRiyorireki
    Inherits Page

    Public Sub New()
        InitializeComponent()
    End Sub

    ' 指定したフレーム内への移動が発生したときに実行されます。

    Protected Overrides Sub OnNavigatedTo(ByVal e As NavigationEventArgs)

    End Sub

    Private Sub T_RiyorirekiDomainDataSource_LoadedData(ByVal sender As System.Object, ByVal e As System.Windows.Controls.LoadedDataEventArgs) Handles T_RiyorirekiDomainDataSource.LoadedData
        If e.HasError Then
            System.Windows.MessageBox.Show(e.[Error].ToString(), "Load Error", System.Windows.MessageBoxButton.OK)
            ' Marking the error handled after showing it keeps the data source from raising it
            ' further as an unhandled exception.
            e.MarkErrorAsHandled()
        End If
    End Sub

End Class
