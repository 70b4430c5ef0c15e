Imports System.Runtime.Serialization
Imports H7_PelvoMex.Web

''' <summary>
''' アプリケーションのローカルストア
''' App.appDataPath の下のファイルにエンティティのデータコントラクト(XML)で保存する。
''' T_Account_License.xml … この端末の使用権、T_Shoseki.xml … 書籍の一覧
''' </summary>
Public Class H7_LocalData

    Private Shared Function FilePath(ByVal name As String) As String
        ' The path is taken through Application.Current cast to App, so it only works while App is
        ' the running application. For example, "T_Shoseki" becomes appDataPath\T_Shoseki.xml.
        Return System.IO.Path.Combine(CType(Application.Current, App).appDataPath, name & ".xml")
    End Function

    Private Shared Function Read(Of T)(ByVal name As String) As List(Of T)
        ' A missing file gives an empty list rather than an error; a file that exists but cannot
        ' be parsed makes ReadObject throw.
        If Not System.IO.File.Exists(FilePath(name)) Then Return New List(Of T)
        Using fs As New System.IO.FileStream(FilePath(name), System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' The serializer's type, List(Of T), must match the type the file was written with.
            Return CType(New DataContractSerializer(GetType(List(Of T))).ReadObject(fs), List(Of T))
        End Using
    End Function

    ''' <summary>
    ''' 使用権を読み込む。accountID が "" なら全件、そうでなければそのアカウントの分
    ''' </summary>
    Public Function get_T_Account_License(ByVal accountID As String) As List(Of T_Account_License)
        Dim ls As List(Of T_Account_License) = Read(Of T_Account_License)("T_Account_License")
        If accountID = "" Then Return ls
        ' The account ID must match exactly, including letter case.
        Return ls.Where(Function(itm) itm.accountID = accountID).ToList()
    End Function

    ''' <summary>
    ''' 使用権の一覧でローカルの使用権を置き換える
    ''' </summary>
    Public Sub update_T_Account_License(ByVal ls As IEnumerable(Of T_Account_License))
        ' FileMode.Create creates the file or truncates it, so the whole local list is replaced.
        Using fs As New System.IO.FileStream(FilePath("T_Account_License"), System.IO.FileMode.Create)
            Dim serializer As New DataContractSerializer(GetType(List(Of T_Account_License)))
            serializer.WriteObject(fs, ls.ToList())
        End Using
    End Sub

    ''' <summary>
    ''' サーバー(クラウド)の使用権で、ローカルの一覧のそのアカウントの、クラウドの使用権にある区分の分だけを置き換えた一覧を返す
    ''' </summary>
    Public Function update_T_Account_License_Cloud(ByVal accountID As String, ByVal ls As List(Of T_Account_License), ByVal cloud As IEnumerable(Of T_Account_License)) As List(Of T_Account_License)
        ' This keeps the rows of other accounts, and the rows of this account whose kubun has no
        ' cloud row, then adds all cloud rows. For example, local {A/k1, A/k2, B/k1} with cloud
        ' {A/k1'} gives {A/k2, B/k1, A/k1'}. Nothing is saved here; update_T_Account_License
        ' writes the list.
        Dim result As List(Of T_Account_License) = ls.Where(Function(itm) itm.accountID <> accountID OrElse Not cloud.Any(Function(c) c.kubun = itm.kubun)).ToList()
        result.AddRange(cloud)
        Return result
    End Function

    ''' <summary>
    ''' アカウントと区分が一致する使用権を除いた一覧を返す
    ''' </summary>
    Public Function delete_T_Account_License(ByVal accountID As String, ByVal kubun As String, ByVal ls As List(Of T_Account_License)) As List(Of T_Account_License)
        ' Returns a new list and writes nothing.
        Return ls.Where(Function(itm) Not (itm.accountID = accountID AndAlso itm.kubun = kubun)).ToList()
    End Function

    ''' <summary>
    ''' 書籍の一覧 (ローカルに保存されたもの。オフラインの利用者にはこれが唯一の一覧)
    ''' </summary>
    Public Function get_T_Shoseki(ByVal IsLocalOfflineUser As Boolean) As List(Of T_Shoseki)
        ' The whole saved list is read each time; a missing file gives an empty list.
        Return Read(Of T_Shoseki)("T_Shoseki")
    End Function

End Class
