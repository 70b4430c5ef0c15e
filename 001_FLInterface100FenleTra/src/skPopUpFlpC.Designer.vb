Namespace Global.FenleTra.Win
  <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
  Partial Class skPopUpFlpC
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      Try
        If disposing AndAlso components IsNot Nothing Then
          components.Dispose()
        End If
      Finally
        MyBase.Dispose(disposing)
      End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.ListBox1 = New System.Windows.Forms.ListBox()
      Me.SuspendLayout()
      '
      'ListBox1
      '
      Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
      Me.ListBox1.IntegralHeight = False
      Me.ListBox1.Name = "ListBox1"
      Me.ListBox1.TabIndex = 0
      '
      'skPopUpFlpC
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(200, 240)
      Me.Controls.Add(Me.ListBox1)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
      Me.KeyPreview = True
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "skPopUpFlpC"
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
      Me.Text = "skPopUpFlpC"
      Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
  End Class
End Namespace
