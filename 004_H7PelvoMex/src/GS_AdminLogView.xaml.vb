' Navigation page whose only logic reports failed loads from T_LogDomainDataSource to the user.
Imports System.Windows.Controls
Imports System.Windows.Navigation

Public Partial Class GS_AdminLogView
    Inherits Page

    Public Sub New()
        InitializeComponent()
    End Sub

    ' ページに移動してきたときに実行されます。
    ' クエリ文字列データの検査に使用します。
    Protected Overrides Sub OnNavigatedTo(ByVal e As NavigationEventArgs)

    End Sub

    ''' <summary>
    ''' Runs after each load; on failure it shows the full exception text in a message box, then
    ''' marks the error handled so the data source does not raise it further.
    ''' </summary>
    Private Sub T_LogDomainDataSource_LoadedData(ByVal sender As Object, ByVal e As System.Windows.Controls.LoadedDataEventArgs) Handles T_LogDomainDataSource.LoadedData
        If e.HasError Then
            System.Windows.MessageBox.Show(e.Error.ToString(), "Load Error", System.Windows.MessageBoxButton.OK)
            e.MarkErrorAsHandled()
        End If
        If e.HasError AndAlso Not e.IsErrorHandled Then
            System.Windows.MessageBox.Show(e.Error.ToString(), "Load Error", System.Windows.MessageBoxButton.OK)
            e.MarkErrorAsHandled()
        End If
    End Sub
End Class
