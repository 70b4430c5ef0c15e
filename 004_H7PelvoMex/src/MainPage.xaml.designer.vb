Option Strict On
Option Explicit On


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainPage

    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid

    Friend WithEvents Image1 As Global.System.Windows.Controls.Image

    Friend WithEvents Image2 As Global.System.Windows.Controls.Image

    Friend WithEvents Hyperlink_Help1 As Global.System.Windows.Controls.HyperlinkButton

    Friend WithEvents txtHelp1 As Global.System.Windows.Controls.TextBlock

    Friend WithEvents Hyperlink_Help2 As Global.System.Windows.Controls.HyperlinkButton

    Friend WithEvents txtHelp2 As Global.System.Windows.Controls.TextBlock

    Private _contentLoaded As Boolean

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        System.Windows.Application.LoadComponent(Me, New System.Uri("/H7_PelvoMex;component/MainPage.xaml", System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"), Global.System.Windows.Controls.Grid)
        Me.Image1 = CType(Me.FindName("Image1"), Global.System.Windows.Controls.Image)
        Me.Image2 = CType(Me.FindName("Image2"), Global.System.Windows.Controls.Image)
        Me.Hyperlink_Help1 = CType(Me.FindName("Hyperlink_Help1"), Global.System.Windows.Controls.HyperlinkButton)
        Me.txtHelp1 = CType(Me.FindName("txtHelp1"), Global.System.Windows.Controls.TextBlock)
        Me.Hyperlink_Help2 = CType(Me.FindName("Hyperlink_Help2"), Global.System.Windows.Controls.HyperlinkButton)
        Me.txtHelp2 = CType(Me.FindName("txtHelp2"), Global.System.Windows.Controls.TextBlock)
    End Sub
End Class
