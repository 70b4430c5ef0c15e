''' <summary>
''' Empty modal window whose lifetime keeps the check program running.
''' </summary>
Public Class F_Main

    Private Sub F_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
