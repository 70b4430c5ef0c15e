''' <summary>
''' WebApplication利用者に関する情報を保持するクラス
''' </summary>
Public Class UserInfo
    ''' <summary>
    ''' ローカルな利用者名(Windows-Login-IDなど)
    ''' </summary>
    Public Property UserNickName As String
    ''' <summary>
    ''' 利用者の会社名
    ''' </summary>
    Public Property CompanyName As String

    Public Property AdminKengen As Boolean

    ''' <summary>
    ''' 初期化（全てのプロパティの初期値設定）
    ''' </summary>
    Public Sub New()
        ' Both names start as a single space rather than Nothing, and AdminKengen starts False.
        Me.UserNickName = " "
        Me.CompanyName = " "
        Me.AdminKengen = False
    End Sub
End Class
