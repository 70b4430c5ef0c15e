#Region "Namespace imports"

Imports System
Imports System.ServiceModel.DomainServices.Client
Imports System.Windows
Imports System.Windows.Automation
Imports System.Windows.Browser
Imports System.Windows.Controls
Imports System.Windows.Controls.Data
Imports System.Windows.Controls.Navigation
Imports System.Windows.Ink
Imports System.Windows.Interop
Imports System.Windows.Markup
Imports System.Windows.Media.Animation
Imports System.Windows.Media.Effects

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GS_AdminRiyorireki
    Inherits System.Windows.Controls.Page

    Friend WithEvents LayoutRoot As System.Windows.Controls.Grid

    Friend WithEvents DataGrid1 As System.Windows.Controls.DataGrid

    Friend WithEvents T_RiyorirekiDomainDataSource As System.Windows.Controls.DomainDataSource

    Friend WithEvents AccountIDTextBox As System.Windows.Controls.TextBox

    Friend WithEvents UserIDTextBox As System.Windows.Controls.TextBox

    Friend WithEvents ShosekiIDTextBox As System.Windows.Controls.TextBox

    Friend WithEvents YearTextBox As System.Windows.Controls.TextBox

    Friend WithEvents MonthTextBox As System.Windows.Controls.TextBox

    Friend WithEvents DateSTextBox As System.Windows.Controls.DatePicker

    Friend WithEvents DateETextBox As System.Windows.Controls.DatePicker

    Friend WithEvents Web_or_offlineTextBox As System.Windows.Controls.TextBox

    Friend WithEvents HostNameTextBox As System.Windows.Controls.TextBox

    Friend WithEvents T_RiyorirekiDomainDataSourceLoadButton As System.Windows.Controls.Button

    Friend WithEvents Label1 As System.Windows.Controls.Label

    Friend WithEvents TextBlock1 As System.Windows.Controls.TextBlock

    ''' <summary>
    ''' InitializeComponent
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        System.Windows.Application.LoadComponent(Me, New System.Uri("/H7_PelvoMex;component/Views/Admins/GS_AdminRiyorireki.xaml", System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),System.Windows.Controls.Grid)
        Me.DataGrid1 = CType(Me.FindName("DataGrid1"),System.Windows.Controls.DataGrid)
        Me.T_RiyorirekiDomainDataSource = CType(Me.FindName("T_RiyorirekiDomainDataSource"),System.Windows.Controls.DomainDataSource)
        Me.AccountIDTextBox = CType(Me.FindName("AccountIDTextBox"),System.Windows.Controls.TextBox)
        Me.UserIDTextBox = CType(Me.FindName("UserIDTextBox"),System.Windows.Controls.TextBox)
        Me.ShosekiIDTextBox = CType(Me.FindName("ShosekiIDTextBox"),System.Windows.Controls.TextBox)
        Me.YearTextBox = CType(Me.FindName("YearTextBox"),System.Windows.Controls.TextBox)
        Me.MonthTextBox = CType(Me.FindName("MonthTextBox"),System.Windows.Controls.TextBox)
        Me.DateSTextBox = CType(Me.FindName("DateSTextBox"),System.Windows.Controls.DatePicker)
        Me.DateETextBox = CType(Me.FindName("DateETextBox"),System.Windows.Controls.DatePicker)
        Me.Web_or_offlineTextBox = CType(Me.FindName("Web_or_offlineTextBox"),System.Windows.Controls.TextBox)
        Me.HostNameTextBox = CType(Me.FindName("HostNameTextBox"),System.Windows.Controls.TextBox)
        Me.T_RiyorirekiDomainDataSourceLoadButton = CType(Me.FindName("T_RiyorirekiDomainDataSourceLoadButton"),System.Windows.Controls.Button)
        Me.Label1 = CType(Me.FindName("Label1"),System.Windows.Controls.Label)
        Me.TextBlock1 = CType(Me.FindName("TextBlock1"),System.Windows.Controls.TextBlock)
    End Sub

    Private _contentLoaded As Boolean
End Class
