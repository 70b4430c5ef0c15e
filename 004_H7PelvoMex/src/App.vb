Imports FenleTra.Silverlight.IO
Imports H7_PelvoMex.Web

''' <summary>
''' アプリケーション本体
''' 起動時にアプリデータパスを決め、ローカルの使用権一覧を読み込み、MainPage を表示する。
''' </summary>
Partial Public Class App
    Inherits Application

    ''' <summary>True ならログを書く (起動パラメータ debug=true)</summary>
    Public blnDebug As Boolean = False
    ''' <summary>全ユーザーデータパス (ローカルストアの場所)</summary>
    Public appDataPath As String = ""
    ''' <summary>この端末の使用権一覧</summary>
    Public currentT_Account_License As New List(Of T_Account_License)
    ''' <summary>オフラインで使う利用者なら True</summary>
    Public IsLocalOfflineUser As Boolean = False
    ''' <summary>インストールされた製品の区分とインストール先</summary>
    Public dicInstallPath As New Dictionary(Of String, String)
    ''' <summary>表示モード (openMode の seiki / taiken / backNumber)</summary>
    Public openMode As String = New openMode().seiki
    ''' <summary>
    ''' Stays "" until it is set elsewhere.
    ''' </summary>
    Public AccountID As String = ""
    Public currentT_User As New T_User

    Public Sub New()
        ' The handler is attached in the constructor so that it runs on the Startup event.
        AddHandler Me.Startup, AddressOf Application_Startup
        ' WebContext.Current になる
        Dim context As New WebContext()
    End Sub

    Private Sub Application_Startup(ByVal sender As Object, ByVal e As StartupEventArgs)
        ' Only the exact lowercase text "true" turns logging on, because VB's default binary
        ' comparison is case-sensitive; "True" does not.
        blnDebug = e.InitParams.ContainsKey("debug") AndAlso e.InitParams("debug") = "true"
        ' This must come before the licences are read, because H7_LocalData builds its file paths
        ' from appDataPath; while the path is still "", the file name would be taken as a relative
        ' path.
        appDataPath = New Directory().getAllUsersDataPath(Me.GetType().Assembly)
        ' An empty account ID loads the rows of every account.
        currentT_Account_License = New H7_LocalData().get_T_Account_License("")
        Me.RootVisual = New MainPage()
    End Sub
End Class
