Imports System.ComponentModel.DataAnnotations
Imports System.Windows
Imports H7_PelvoMex
Imports H7_PelvoMex.Web

' 004 start: App → MainPage, the right click, WebContext.Current; the local store's rules; the entity
' validation, converters and small rule classes that the pages rest on.
Public Class PelvoMexStartTests

    ''' <summary>Starts the application as the plug-in does; its local store is a new folder unless told otherwise.</summary>
    Friend Shared Function StartApp(Optional ByVal newStore As Boolean = True) As App
        ' The host address is set before RaiseStartup, so startup sees a loaded-from address.
        ' appDataPath is replaced afterwards, giving each test an empty local store.
        TestEnv.Setup()
        Dim app As New App
        app.Host.Source = New Uri("http://localhost/ClientBin/H7_PelvoMex.xap")
        app.RaiseStartup(New StartupEventArgs)
        If newStore Then app.appDataPath = TestEnv.NewFolder()
        Return app
    End Function

    ''' <summary>
    ''' The root grid has four children. A right mouse button press on it reports handled, which is
    ''' how the click is swallowed.
    ''' </summary>
    <Fact>
    Public Sub Start_shows_MainPage_with_its_elements_and_swallows_the_right_click()
        Dim app As App = StartApp()
        Assert.Same(app, Application.Current)
        Assert.IsType(Of WebContext)(WebContext.Current)
        Dim page As MainPage = Assert.IsType(Of MainPage)(app.RootVisual)
        For Each name As String In {"LayoutRoot", "Image1", "Image2", "Hyperlink_Help1", "txtHelp1", "Hyperlink_Help2", "txtHelp2"}
            Assert.NotNull(page.FindName(name))
        Next
        Dim root As Controls.Grid = CType(page.FindName("LayoutRoot"), Controls.Grid)
        Assert.Same(root, page.Content)
        Assert.Equal(4, root.Children.Count)
        Assert.True(root.RaiseMouseRightButtonDown())
    End Sub

    Private Shared Function License(ByVal account As String, ByVal kubun As String, ByVal kubun2 As String) As T_Account_License
        ' userID is always 1; only account, kubun and kubun2 vary.
        Return New T_Account_License With {.accountID = account, .kubun = kubun, .kubun2 = kubun2, .userID = 1}
    End Function

    ''' <summary>
    ''' The incoming A/K1 "offline" row replaces the stored A/K1 "web" row and moves to the end,
    ''' while other rows keep their order. With no incoming rows the list comes back unchanged.
    ''' delete leaves its input list intact, which is why merged still holds B/K1 when saved.
    ''' </summary>
    <Fact>
    Public Sub LocalData_merges_server_rows_per_account_and_kubun_deletes_and_keeps_them()
        StartApp()
        Dim local As New H7_LocalData
        Assert.Empty(local.get_T_Account_License(""))
        Dim ls As New List(Of T_Account_License) From {License("A", "K1", "web"), License("A", "K2", ""), License("B", "K1", "")}
        Dim merged As List(Of T_Account_License) = local.update_T_Account_License_Cloud("A", ls, {License("A", "K1", "offline")})
        Assert.Equal({"A/K2/", "B/K1/", "A/K1/offline"}, merged.Select(Function(l) l.accountID & "/" & l.kubun & "/" & l.kubun2).ToArray())
        Assert.Equal(ls, local.update_T_Account_License_Cloud("A", ls, {}))
        Dim deleted As List(Of T_Account_License) = local.delete_T_Account_License("B", "K1", merged)
        Assert.Equal({"A/K2", "A/K1"}, deleted.Select(Function(l) l.accountID & "/" & l.kubun).ToArray())
        local.update_T_Account_License(merged)
        ' An empty account reads every row, in saved order. Account "A" reads only A's rows.
        Assert.Equal({"A/K2", "B/K1", "A/K1"}, local.get_T_Account_License("").Select(Function(l) l.accountID & "/" & l.kubun).ToArray())
        Assert.Equal("offline", local.get_T_Account_License("A").Last().kubun2)
    End Sub

    ''' <summary>
    ''' A rejected value throws ValidationException and keeps the old one. 101 characters are
    ''' rejected for 部署名. A phone number without hyphens is rejected. An address ending at "@" is
    ''' rejected. Nothing is accepted for 郵便番号. Setting the same 住所 twice raises PropertyChanged
    ''' once.
    ''' </summary>
    <Fact>
    Public Sub User_input_is_validated_by_its_rules()
        Dim user As New T_User_InputForQuaviro
        user.社名 = "会社"
        Assert.Equal("会社", user.社名)
        Assert.Throws(Of ValidationException)(Sub() user.社名 = "")
        Assert.Equal("会社", user.社名)
        Assert.Throws(Of ValidationException)(Sub() user.部署名 = New String("x"c, 101))
        user.電話番号 = "03-1234-5678"
        Assert.Throws(Of ValidationException)(Sub() user.電話番号 = "0312345678")
        user.メールアドレス = "a.b@example.co.jp"
        Assert.Throws(Of ValidationException)(Sub() user.メールアドレス = "a.b@")
        user.郵便番号 = Nothing
        Dim changed As New List(Of String)
        AddHandler user.PropertyChanged, Sub(s, e) changed.Add(e.PropertyName)
        user.住所 = "東京"
        user.住所 = "東京"
        Assert.Equal({"住所"}, changed.ToArray())
    End Sub

    <Fact>
    Public Sub Converters_shorten_time_and_turn_visibility()
        Dim c As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        ' A leading "0日" part is dropped, so "0日3時間20分" becomes "3時間20分". A non-zero day count is
        ' kept whole, and a non-string value gives Nothing.
        Assert.Equal("3時間20分", New KeikaTimeConvert().Convert("0日3時間20分", GetType(String), Nothing, c))
        Assert.Equal("10日20時間5分", New KeikaTimeConvert().Convert("10日20時間5分", GetType(String), Nothing, c))
        Assert.Null(New KeikaTimeConvert().Convert(5, GetType(String), Nothing, c))
        Assert.Equal(Visibility.Visible, New UnVisibilityConverter().Convert(Visibility.Collapsed, GetType(Visibility), Nothing, c))
        Assert.Equal(Visibility.Collapsed, New UnVisibilityConverter().Convert(Visibility.Visible, GetType(Visibility), Nothing, c))
        ' Both an empty string and Nothing collapse; any other text is visible.
        Assert.Equal(Visibility.Collapsed, New VisibiltyEmptyConverter().Convert("", GetType(Visibility), Nothing, c))
        Assert.Equal(Visibility.Collapsed, New VisibiltyEmptyConverter().Convert(Nothing, GetType(Visibility), Nothing, c))
        Assert.Equal(Visibility.Visible, New VisibiltyEmptyConverter().Convert("x", GetType(Visibility), Nothing, c))
    End Sub

    <Fact>
    Public Sub Small_rules_stringUtility_ContentsState()
        ' Nothing becomes "" and other values use their string form. StringToDate maps Nothing to
        ' DateTime.MinValue, parses slash-separated year/month/day, and throws FormatException on
        ' other text.
        Assert.Equal("", stringUtility.NothingToString(Nothing))
        Assert.Equal("5", stringUtility.NothingToString(5))
        Assert.Equal(DateTime.MinValue, stringUtility.StringToDate(Nothing))
        Assert.Equal(New DateTime(2020, 1, 2), stringUtility.StringToDate("2020/01/02"))
        Assert.Throws(Of FormatException)(Function() stringUtility.StringToDate("x"))
        Dim state As New ContentsState
        ' IsCheckedInstallState turns True once IsInstalled has been set, even when it is set to
        ' False.
        Assert.False(state.IsCheckedInstallState)
        state.IsInstalled = False
        Assert.True(state.IsCheckedInstallState)
    End Sub
End Class
