Option Strict On
Option Explicit On


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GS_AdminLogView
    
    '''<summary>
    '''LayoutRoot 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''DataGrid1 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents DataGrid1 As Global.System.Windows.Controls.DataGrid
    
    '''<summary>
    '''T_LogDomainDataSource 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents T_LogDomainDataSource As Global.System.Windows.Controls.DomainDataSource
    
    '''<summary>
    '''T_LogKubunDomainDataSource 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents T_LogKubunDomainDataSource As Global.System.Windows.Controls.DomainDataSource
    
    '''<summary>
    '''HidukeSTextBox 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents HidukeSTextBox As Global.System.Windows.Controls.DatePicker
    
    '''<summary>
    '''HidukeETextBox 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents HidukeETextBox As Global.System.Windows.Controls.DatePicker
    
    '''<summary>
    '''cmbKubun01 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents cmbKubun01 As Global.System.Windows.Controls.ComboBox
    
    '''<summary>
    '''Kubun02TextBox 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents Kubun02TextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''BikoTextBox 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents BikoTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''Yobi01TextBox 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents Yobi01TextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''Yobi02TextBox 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents Yobi02TextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''hostNameTextBox 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents hostNameTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''T_LogDomainDataSourceLoadButton 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents T_LogDomainDataSourceLoadButton As Global.System.Windows.Controls.Button
    
    '''<summary>
    '''Label1 名前付け制御ボックス
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド
    '''フィールドを宣言するように変更するには、ファイルのコード分離の定義に自動生成されたプロパティを移動します。
    '''</remarks>
    Friend WithEvents Label1 As Global.System.Windows.Controls.Label
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        System.Windows.Application.LoadComponent(Me, New System.Uri("/H7_PelvoMex;component/Views/Admins/GS_AdminLogView.xaml", System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"), Global.System.Windows.Controls.Grid)
        Me.DataGrid1 = CType(Me.FindName("DataGrid1"), Global.System.Windows.Controls.DataGrid)
        Me.T_LogDomainDataSource = CType(Me.FindName("T_LogDomainDataSource"), Global.System.Windows.Controls.DomainDataSource)
        Me.T_LogKubunDomainDataSource = CType(Me.FindName("T_LogKubunDomainDataSource"), Global.System.Windows.Controls.DomainDataSource)
        Me.HidukeSTextBox = CType(Me.FindName("HidukeSTextBox"), Global.System.Windows.Controls.DatePicker)
        Me.HidukeETextBox = CType(Me.FindName("HidukeETextBox"), Global.System.Windows.Controls.DatePicker)
        Me.cmbKubun01 = CType(Me.FindName("cmbKubun01"), Global.System.Windows.Controls.ComboBox)
        Me.Kubun02TextBox = CType(Me.FindName("Kubun02TextBox"), Global.System.Windows.Controls.TextBox)
        Me.BikoTextBox = CType(Me.FindName("BikoTextBox"), Global.System.Windows.Controls.TextBox)
        Me.Yobi01TextBox = CType(Me.FindName("Yobi01TextBox"), Global.System.Windows.Controls.TextBox)
        Me.Yobi02TextBox = CType(Me.FindName("Yobi02TextBox"), Global.System.Windows.Controls.TextBox)
        Me.hostNameTextBox = CType(Me.FindName("hostNameTextBox"), Global.System.Windows.Controls.TextBox)
        Me.T_LogDomainDataSourceLoadButton = CType(Me.FindName("T_LogDomainDataSourceLoadButton"), Global.System.Windows.Controls.Button)
        Me.Label1 = CType(Me.FindName("Label1"), Global.System.Windows.Controls.Label)
    End Sub
End Class
