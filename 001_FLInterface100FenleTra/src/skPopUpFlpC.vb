Option Strict Off
Option Explicit On

Namespace Global.FenleTra.Win
  ''' <summary>
  ''' ポップアップ一覧ウィンドウ
  ''' setMojiretu の文字列を1行1項目で ListBox1 に並べ、選ばれた行を返す。
  ''' 選択(ダブルクリック・Enter)なら Cancel=0、intListindex=行番号(0から)、strListText=行の文字列。
  ''' 取消(Esc・ウィンドウを閉じる)なら Cancel=1、intListindex=-1、strListText=""。
  ''' </summary>
  Public Class skPopUpFlpC

    ''' <summary>
    ''' 0 means a row was chosen and 1 means cancelled; VisibleChanged sets it to 1 each time the
    ''' form is shown.
    ''' </summary>
    Public Property Cancel As Integer
    Public Property intListindex As Integer = -1
    Public Property strListText As String = ""
    ''' <summary>拡大表示の指定</summary>
    Public Property PicKakudai As Boolean

    Public Sub New()
      InitializeComponent()
    End Sub

    '■ﾌｫｰﾑ表示（Dim）前の初期化
    Public Sub setInit()
      Cancel = 0
      intListindex = -1
      strListText = ""
      ' The results are reset here, and again whenever the form becomes visible.
      ListBox1.Items.Clear()
    End Sub

    '■起動時に渡された文字列をListBox1へセット (改行で区切る)
    Public Sub setMojiretu(ByVal strMojiretu As String)
      ListBox1.Items.Clear()
      If String.IsNullOrEmpty(strMojiretu) Then Return
      ' CRLF is turned into LF before splitting, so a lone CR stays inside a row. Only one
      ' trailing empty element is dropped: "a\r\nb\r\n" gives the rows "a" and "b", while empty
      ' lines in between are kept as empty rows.
      Dim lines As String() = Split(Replace(strMojiretu, vbCrLf, vbLf), vbLf)
      Dim count As Integer = lines.Length
      If lines(count - 1) = "" Then count -= 1
      For i As Integer = 0 To count - 1
        ListBox1.Items.Add(lines(i))
      Next
      ' The first row is preselected so that Enter chooses it at once.
      If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub

    '■ﾌｫｰﾑ表示: 閉じられるまで待って選ばれた行を返す
    Public Function setShow(ByRef strMojiretu As String) As String
      ' An empty or Nothing string leaves the previous rows in the list; it does not clear them.
      If Not String.IsNullOrEmpty(strMojiretu) Then setMojiretu(strMojiretu)
      Me.Show()
      ' The form is shown modelessly, but the caller is blocked by pumping messages every 10 ms
      ' until the form is hidden. Kettei and FormClosing hide the form instead of closing it, and
      ' that hiding is what ends this loop.
      Do While Me.Visible
        Application.DoEvents()
        System.Threading.Thread.Sleep(10)
      Loop
      Return strListText
    End Function

    '■ﾌｫｰﾑﾀﾞｲｱﾛｸﾞ表示: 選ばれた行を返す
    Public Function setShowDialog(ByRef strMojiretu As String) As String
      If Not String.IsNullOrEmpty(strMojiretu) Then setMojiretu(strMojiretu)
      Me.ShowDialog()
      ' strListText is whatever Kettei set, or the "" that VisibleChanged left when nothing was
      ' chosen.
      Return strListText
    End Function

    Public Sub setLocate(ByVal intLeft As Integer, ByVal intTop As Integer)
      Me.Location = New Drawing.Point(intLeft, intTop)
    End Sub

    Public Sub getLocate(ByRef intLeft As Integer, ByRef intTop As Integer, ByRef intWidth As Integer, ByRef intHeight As Integer)
      intLeft = Me.Left
      intTop = Me.Top
      intWidth = Me.Width
      intHeight = Me.Height
    End Sub

    Public Sub setSize(ByVal intWidth As Integer, ByVal intHeight As Integer)
      Me.Size = New Drawing.Size(intWidth, intHeight)
    End Sub

    Public Sub setVisible(ByVal bln As Boolean)
      Me.Visible = bln
    End Sub

    Public Sub getVisible(ByRef bln As Boolean)
      bln = Me.Visible
    End Sub

    Public Sub setFormBorderStyle(ByVal int As Integer)
      ' The integer is cast straight to the FormBorderStyle enum value without any check.
      Me.FormBorderStyle = CType(int, FormBorderStyle)
    End Sub

    Public Sub setDispose()
      Me.Dispose()
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.DoubleClick
      Kettei()
    End Sub

    Private Sub skPopUpFlpC_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
      Select Case e.KeyCode
        Case Keys.Enter
          Kettei()
        Case Keys.Escape
          Me.Close()
      End Select
    End Sub

    '表示されたら、選択されるまでは取消の扱い
    Private Sub skPopUpFlpC_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
      ' Results are reset only when the form becomes visible, so they still hold after the form is
      ' hidden and can be read when setShow or setShowDialog returns.
      If Me.Visible Then
        Cancel = 1
        intListindex = -1
        strListText = ""
      End If
    End Sub

    '利用者が閉じたら破棄せずに隠す (setDispose まで使い回す)
    Private Sub skPopUpFlpC_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
      ' A close with reason UserClosing is cancelled and turned into Hide, which keeps the
      ' instance for reuse; other close reasons go ahead.
      If e.CloseReason = CloseReason.UserClosing Then
        e.Cancel = True
        Me.Hide()
      End If
    End Sub

    '選択された行で決定
    Private Sub Kettei()
      ' With no row selected nothing happens and the window stays open.
      If ListBox1.SelectedIndex < 0 Then Return
      Cancel = 0
      intListindex = ListBox1.SelectedIndex
      strListText = CStr(ListBox1.SelectedItem)
      Me.Hide()
    End Sub

  End Class
End Namespace
