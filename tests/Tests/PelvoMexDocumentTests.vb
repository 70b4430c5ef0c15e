Imports System.IO
Imports Microsoft.Win32
Imports H7_PelvoMex
Imports H7_PelvoMex.Web

' 004 documents and licences: H7_SecurityPDFList through SecurityPDFList and the reader stand-in, with
' the licence server that grants nothing (tests of a granted licence begin behind the check, in App's
' list); USBcheck with the release tool stand-in; H7_LocalFile.
Public Class PelvoMexDocumentTests
    ''' <summary>
    ''' The Path value under this key names the folder USBcheck searches for the release tool. A
    ''' folder without the tool makes USBcheck report an error naming FL_KidouCheck.exe.
    ''' </summary>
    Private Const ToolKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\LANMEREX\CALPAC\FL"

    Private Shared Function Book() As ShosekiList
        ' Book S1 is what later shows up as ShosekiID in the usage-history rows.
        Return New ShosekiList With {.shosekiID = "S1", .year = 2026, .month = 12, .kubun03 = "A"}
    End Function

    ''' <summary>The placeholders' kubuns in memory, then in the local store: "K1,K2|K1,K2".</summary>
    Private Shared Function Placeholders(ByVal app As App) As String
        ' Rows with accountID "-999999" are the placeholders. An empty list joins to "", so no
        ' placeholders anywhere gives "|".
        Dim kubuns As Func(Of IEnumerable(Of T_Account_License), String) = Function(ls) String.Join(",", ls.Where(Function(l) l.accountID = "-999999").Select(Function(l) l.kubun))
        ' An empty account ID reads every stored row, as the LocalData test shows, so both sides
        ' count all placeholders.
        Return kubuns(app.currentT_Account_License) & "|" & kubuns(New H7_LocalData().get_T_Account_License(""))
    End Function

    Private Shared Function UsageRows() As List(Of T_Riyorireki)
        Dim gs As New GS_DomainService2
        ' All eight filters are empty, so every usage row is loaded.
        Return gs.Load(gs.Get_T_RiyorirekiQuery("", "", "", "", "", "", "", "")).Entities.ToList()
    End Function

    ''' <summary>"web" rows as a granted login would have loaded them: in App's list, saved as the App saves it.</summary>
    Private Shared Sub Granted(ByVal app As App, ByVal ParamArray kubuns As String())
        For Each kubun As String In kubuns
            ' Granted rows use account A1 with kubun2 "web", unlike placeholders.
            app.currentT_Account_License.Add(New T_Account_License With {.accountID = "A1", .kubun = kubun, .kubun2 = "web", .userID = 7})
        Next
        ' The list is saved right away so the local store matches App's list, which
        ' clearWebLicense checks on both sides.
        Call New H7_LocalData().update_T_Account_License(app.currentT_Account_License)
    End Sub

    Private Shared Function ReaderRuns() As Boolean
        ' A document counts as open only once an AcroRd32.exe process is seen, checked repeatedly
        ' until the WaitFor limit.
        Return TestEnv.WaitFor(Function() New FenleTra.Silverlight.Diagnostics.Process().During_execution("AcroRd32.exe"), 10)
    End Function

    ''' <summary>
    ''' Opening with "tmp.skptaiken.ka" adds one placeholder per kubun with kubun2 "skptaiken", in
    ''' memory and in the store. closeAllPDF drops a kubun's placeholder at once. The rest go when
    ''' the readers end, and trial openings log no usage.
    ''' </summary>
    <Fact>
    Public Sub Trial_documents_keep_their_placeholder_licences_until_each_reader_ends()
        Dim app As App = PelvoMexStartTests.StartApp()
        PelvoMexDomainTests.NewStore()
        Dim list As New H7_SecurityPDFList
        Dim closed As Integer
        ' Counts every close raised by the list. The test later needs two.
        AddHandler list._closedPDFCompletedList, Sub(s, p) closed += 1
        Dim pdf As String = TestEnv.NewPdf()
        Assert.True(list.openPDF(pdf, "K1", "tmp.skptaiken.ka", Book()))
        Dim placeholder As T_Account_License = app.currentT_Account_License.Single()
        Assert.Equal({"-999999", "K1", "skptaiken"}, {placeholder.accountID, placeholder.kubun, placeholder.kubun2})
        Assert.True(list.OpenPDFListState(pdf))
        ' A path that is already open is refused rather than opened twice.
        Assert.False(list.openPDF(pdf, "K1", "tmp.skptaiken.ka", Book()))
        Assert.True(list.openPDF(TestEnv.NewPdf(), "K2", "tmp.skptaiken.ka", Book()))
        Assert.Equal("K1,K2|K1,K2", Placeholders(app))
        ' Count_KubunNo counts open documents per kubun: K1 has one and K2 has one, for two in
        ' all.
        Assert.Equal(1, list.Count_KubunNo("K1"))
        Assert.Equal(2, list.Count_Instance())
        Assert.True(ReaderRuns())
        ' Closing by kubun affects K1 only, so K2's placeholder stays until its reader ends.
        Assert.True(list.closeAllPDF("K1", ""))
        Assert.Equal("K2|K2", Placeholders(app))
        TestEnv.EndReaders()
        Assert.True(TestEnv.WaitFor(Function() closed = 2, 15))
        Assert.Equal("|", Placeholders(app))
        Assert.Equal(0, list.Count_Instance())
        ' Trial openings write no usage history.
        Assert.Empty(UsageRows())
    End Sub

    ''' <summary>
    ''' A "seihin" opening writes a usage row with account -999999, the book's ID and "web". It adds
    ''' no placeholder of its own, so K1 still appears once on each side.
    ''' </summary>
    <Fact>
    Public Sub Online_document_logs_its_use_while_the_licence_update_is_refused()
        Dim app As App = PelvoMexStartTests.StartApp()
        PelvoMexDomainTests.NewStore()
        Dim list As New H7_SecurityPDFList
        Assert.True(list.openPDF(TestEnv.NewPdf(), "K1", "tmp.skptaiken.ka", Book()))
        Assert.True(list.openPDF(TestEnv.NewPdf(), "K1", "seihin", Book()))
        ' The refused update brings back no licence rows, which changes nothing.
        Assert.Equal("K1|K1", Placeholders(app))
        Dim row As T_Riyorireki = UsageRows().Single()
        Assert.Equal({"-999999", "S1", "web"}, {row.accountID, row.ShosekiID, row.kubun2})
        ' The trial and the "seihin" document are both counted under K1.
        Assert.Equal(2, list.Count_KubunNo("K1"))
        Assert.True(list.closeAllPDF("K1", ""))
        Assert.Equal(0, list.Count_Instance())
        ' With nothing left open, closeAllPDF returns False.
        Assert.False(list.closeAllPDF("", ""))
        ' The trial document closed first, while the other of its kubun was open, so its placeholder stays.
        Assert.Equal("K1|K1", Placeholders(app))
        ' Closing through closeAllPDF leaves riyosyuryo without a value. The next test shows it
        ' filled in when the reader ends by itself.
        Assert.False(UsageRows().Single().riyosyuryo.HasValue)
    End Sub

    ''' <summary>
    ''' With a granted K1 row, the usage row carries A1. When the reader ends, the close is told and
    ''' the row gets riyosyuryo. The admin page finds the row by account and start date, and a later
    ''' filter by "offline" excludes it.
    ''' </summary>
    <Fact>
    Public Sub Web_licence_is_released_when_its_reader_ends_and_the_use_gets_its_end()
        Dim app As App = PelvoMexStartTests.StartApp()
        PelvoMexDomainTests.NewStore()
        Granted(app, "K1")
        Dim list As New H7_SecurityPDFList
        Dim closed As Boolean
        AddHandler list._closedPDFCompletedList, Sub(s, p) closed = True
        Assert.True(list.openPDF(TestEnv.NewPdf(), "K1", "seihin", Book()))
        Assert.Equal({"A1", "web"}, UsageRows().Select(Function(r) {r.accountID, r.kubun2}).Single())
        Assert.True(ReaderRuns())
        TestEnv.EndReaders()
        Assert.True(TestEnv.WaitFor(Function() closed, 15))
        ' The server refuses the release; its empty reply leaves the list as it was.
        Assert.Equal("web", app.currentT_Account_License.Single().kubun2)

        Dim page As New GS_AdminRiyorireki
        page.AccountIDTextBox.Text = "A1"
        ' The row was written during this run, so today's date as the start filter keeps it.
        page.DateSTextBox.Text = Today.ToString("yyyy-MM-dd")
        page.T_RiyorirekiDomainDataSourceLoadButton.PerformClick()
        Dim used As T_Riyorireki = PelvoMexDomainTests.Rows(Of T_Riyorireki)(page.DataGrid1).Single()
        Assert.Equal("S1", used.ShosekiID)
        Assert.True(used.riyosyuryo.HasValue)
        ' The only row is a "web" one, so filtering on "offline" must leave the grid empty.
        page.Web_or_offlineTextBox.Text = "offline"
        page.T_RiyorirekiDomainDataSourceLoadButton.PerformClick()
        Assert.Empty(PelvoMexDomainTests.Rows(Of T_Riyorireki)(page.DataGrid1))
    End Sub

    ''' <summary>
    ''' T_Shoseki.xml maps K1 to absent.exe and K2 to AcroRd32.exe. With the reader running,
    ''' clearWebLicense empties kubun2 for K1, whose program is not running, and keeps "web" for K2,
    ''' both in memory and in the store.
    ''' </summary>
    <Fact>
    Public Sub Clearing_web_licences_keeps_those_whose_program_runs()
        Dim app As App = PelvoMexStartTests.StartApp()
        PelvoMexDomainTests.NewStore()
        Granted(app, "K1", "K2")
        Dim books As New List(Of T_Shoseki) From {New T_Shoseki With {.shosekiID = "K1", .filename = "absent.exe"}, New T_Shoseki With {.shosekiID = "K2", .filename = "AcroRd32.exe"}}
        ' FileMode.Create replaces any existing file, so only these two books are listed.
        Using fs As New FileStream(Path.Combine(app.appDataPath, "T_Shoseki.xml"), FileMode.Create)
            Call New Runtime.Serialization.DataContractSerializer(books.GetType()).WriteObject(fs, books)
        End Using
        Dim list As New H7_SecurityPDFList
        ' K3 has no licence row. Opening it only starts the reader, so K2's program is seen
        ' running.
        Assert.True(list.openPDF(TestEnv.NewPdf(), "K3", "", Book()))
        Assert.True(ReaderRuns())
        Assert.True(list.clearWebLicense())
        ' Rows keep their added order: K1 first, then K2.
        Assert.Equal({"", "web"}, app.currentT_Account_License.Select(Function(l) l.kubun2).ToArray())
        Assert.Equal({"", "web"}, New H7_LocalData().get_T_Account_License("A1").Select(Function(l) l.kubun2).ToArray())
        Assert.True(list.closeAllPDF("", ""))
    End Sub

    ''' <summary>
    ''' An offline user still gets placeholders, but neither opening adds a usage row at the server.
    ''' </summary>
    <Fact>
    Public Sub Offline_user_logs_nothing_at_the_server()
        Dim app As App = PelvoMexStartTests.StartApp()
        PelvoMexDomainTests.NewStore()
        app.IsLocalOfflineUser = True
        Dim list As New H7_SecurityPDFList
        Assert.True(list.openPDF(TestEnv.NewPdf(), "K1", "tmp.skptaiken.ka", Book()))
        Assert.True(list.openPDF(TestEnv.NewPdf(), "K1", "seihin", Book()))
        Assert.Equal("K1|K1", Placeholders(app))
        Assert.True(list.clearWebLicense())
        Assert.True(list.closeAllPDF("", ""))
        Assert.Empty(UsageRows())
    End Sub

    <Fact>
    Public Sub USBcheck_runs_the_release_tool_which_refuses()
        ' newStore is False, so appDataPath stays as App set it at startup; FL_Result.txt is read
        ' from there.
        Dim app As App = PelvoMexStartTests.StartApp(newStore:=False)
        app.dicInstallPath("K1") = "/opt/k1"
        Dim list As New H7_SecurityPDFList
        ' The test binaries folder holds the release tool, which writes "false" to FL_Result.txt.
        ' USBcheck then returns False without flagging an error.
        Registry.SetValue(ToolKey, "Path", AppDomain.CurrentDomain.BaseDirectory)
        Try
            Assert.False(list.USBcheck("K1"))
            Assert.False(list.HasError)
            Assert.False(list.IsAutoKaijoSuccess)
            Assert.Equal("false", File.ReadAllText(Path.Combine(app.appDataPath, "FL_Result.txt")))
            ' K2 has no entry in dicInstallPath. It also gives False without an error.
            Assert.False(list.USBcheck("K2"))
            Assert.False(list.HasError)
            ' A folder without the tool makes the check fail with HasError set and a message
            ' naming the missing program.
            Registry.SetValue(ToolKey, "Path", TestEnv.NewFolder())
            Assert.False(list.USBcheck("K1", 1))
            Assert.True(list.HasError)
            Assert.Contains("FL_KidouCheck.exe", list.ErrorMessage)
        Finally
            ' The whole key tree is removed so later tests do not find a tool path.
            Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\LANMEREX")
        End Try
    End Sub

    ''' <summary>
    ''' The third argument of CopyLocalPDFFile allows overwriting: an existing target fails without
    ''' it and succeeds with it, and a missing source fails either way. The helpers return bare file
    ''' names, join with a backslash, and give extensions without the dot.
    ''' </summary>
    <Fact>
    Public Sub LocalFile_calls_and_the_debug_log()
        Dim app As App = PelvoMexStartTests.StartApp()
        Dim files As New H7_LocalFile
        Dim source As String = TestEnv.NewPdf()
        Dim target As String = Path.Combine(app.appDataPath, "copy.pdf")
        Assert.True(files.CopyLocalPDFFile(source, target, False))
        Assert.False(files.CopyLocalPDFFile(source, target, False))
        Assert.True(files.CopyLocalPDFFile(source, target, True))
        Assert.False(files.CopyLocalPDFFile(source & ".missing", target, True))
        Assert.Equal({"copy.pdf"}, files.GetLocalPDFFiles(app.appDataPath))
        Assert.True(files.FileExists(target))
        Assert.False(files.FolderExists(target))
        Assert.True(files.FolderExists(app.appDataPath))
        Assert.Equal("a\b.pdf", files.Combine("a", "b.pdf"))
        Assert.Equal("pdf", files.GetExtension("x.pdf"))
        Assert.Equal("", files.GetExtension("x"))

        ' The debug log is Log/PelvoMex<yyyyMMdd>.log under appDataPath.
        Dim log As String = Path.Combine(app.appDataPath, "Log", "PelvoMex" & Today.ToString("yyyyMMdd") & ".log")
        ' While blnDebug is False, saveLog reports success but writes no file.
        Assert.True(files.saveLog("quiet"))
        Assert.False(File.Exists(log))
        app.blnDebug = True
        Assert.True(files.saveLog("C", "M", "text"))
        Assert.True(files.saveLog("", "M", "more"))
        Dim lines As String() = File.ReadAllLines(log)
        Assert.EndsWith(";{C.M}:text", lines(0))
        ' An empty class part drops both the class name and its dot, giving {M} instead of {C.M}.
        Assert.EndsWith(";{M}:more", lines(1))
    End Sub
End Class
