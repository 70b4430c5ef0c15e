Imports System.IO
Imports System.Windows.Controls
Imports H7_PelvoMex
Imports H7_PelvoMex.Web

' 004 domain services: the log page loading filtered rows through its view, a failed load, and
' GS_DomainContext's queries (the usage-history page is tested with the documents).
Public Class PelvoMexDomainTests

    ''' <summary>A new store holding the given tables (name, rows as XML).</summary>
    Friend Shared Sub NewStore(ByVal ParamArray tables As String())
        ' Each table becomes <name>.xml, with its rows wrapped in <rows>. Arguments are taken two
        ' at a time, so they must come in name and rows pairs; for example, ("T_Log", "<row/>")
        ' gives T_Log.xml containing "<rows><row/></rows>".
        Dim folder As String = TestEnv.NewFolder()
        Environment.SetEnvironmentVariable("H7_PELVOMEX_WEB_STORE", folder)
        For i As Integer = 0 To tables.Length - 1 Step 2
            File.WriteAllText(Path.Combine(folder, tables(i) & ".xml"), "<rows>" & tables(i + 1) & "</rows>")
        Next
    End Sub

    ''' <summary>
    ''' Two rows share kubun01 "login". Row 2 has no biko. Only "retry" contains "re".
    ''' </summary>
    Private Const Logs As String =
        "<row LogID='1' hiduke='2026-12-01T09:00:00' kubun01='login' kubun02='ok' biko='first' hostName='pc1' />" &
        "<row LogID='2' hiduke='2026-12-02T10:30:00' kubun01='open' kubun02='book1' hostName='pc2' />" &
        "<row LogID='3' hiduke='2026-12-03T11:00:00' kubun01='login' kubun02='ng' biko='retry' hostName='pc1' />"

    Friend Shared Function Rows(Of T)(ByVal grid As DataGrid) As List(Of T)
        ' The grid's ItemsSource is read back as the rows the page loaded.
        Return grid.ItemsSource.Cast(Of T)().ToList()
    End Function

    ''' <summary>
    ''' The combo lists each kubun01 once. "login" with an end date that falls between row 1's day
    ''' and row 3's keeps only row 1. Clearing both and filtering biko by "re" keeps only row 3,
    ''' because "first" lacks "re" and row 2 has no biko.
    ''' </summary>
    <Fact>
    Public Sub Log_page_lists_kubun_and_loads_the_filtered_rows()
        PelvoMexStartTests.StartApp()
        NewStore("T_Log", Logs)
        Dim page As New GS_AdminLogView
        Assert.Equal({"login", "open"}, page.cmbKubun01.ItemsSource.Cast(Of ReturnMessage)().Select(Function(m) m.Name).ToArray())
        page.cmbKubun01.SelectedValue = "login"
        page.HidukeETextBox.Text = "2026-12-02"
        page.T_LogDomainDataSourceLoadButton.PerformClick()
        Assert.Equal({1}, Rows(Of T_Log)(page.DataGrid1).Select(Function(r) r.LogID).ToArray())
        page.cmbKubun01.SelectedValue = Nothing
        page.HidukeETextBox.Text = ""
        page.BikoTextBox.Text = "re"
        page.T_LogDomainDataSourceLoadButton.PerformClick()
        Assert.Equal({3}, Rows(Of T_Log)(page.DataGrid1).Select(Function(r) r.LogID).ToArray())
    End Sub

    <Fact>
    Public Sub Failed_log_load_shows_its_error()
        PelvoMexStartTests.StartApp()
        ' "<row" is not well-formed XML, so the load fails.
        NewStore("T_Log", "<row")
        Dim page As GS_AdminLogView = Nothing
        ' The page is built inside Printed, so messages raised while constructing it are captured
        ' too.
        Dim shown As String = TestEnv.Printed(Sub()
                                                  page = New GS_AdminLogView
                                                  page.T_LogDomainDataSourceLoadButton.PerformClick()
                                              End Sub)
        Assert.Contains("[MessageBox] Load Error: ", shown)
        Assert.Contains("GetT_Log_whereKubun", shown)
        Assert.Empty(Rows(Of T_Log)(page.DataGrid1))
    End Sub

    ''' <summary>
    ''' Get_EnumerableQuery("by") keeps "bye" and drops "hello world". The person query finds the
    ''' second Person row by its name. Loading "bye" again leaves two Messages, not three.
    ''' </summary>
    <Fact>
    Public Sub DomainContext_queries_reach_the_server()
        PelvoMexStartTests.StartApp()
        NewStore("Message", "<row Text='hello world' /><row Text='bye' />", "Person", "<row ID='1' Name='Sato' /><row ID='2' Name='Ito' />")
        Dim context As New GS_DomainContext
        Assert.Equal({"hello world", "bye"}, context.Load(context.GetMessageQuery()).Entities.Select(Function(m) m.Text).ToArray())
        Assert.Equal({"bye"}, context.Load(context.Get_EnumerableQuery("by")).Entities.Select(Function(m) m.Text).ToArray())
        Assert.Equal(2, context.Load(context.GetPersonByNameQuery("Ito")).Entities.Single().ID)
        Assert.Equal(2, context.Messages.Count)
    End Sub
End Class
