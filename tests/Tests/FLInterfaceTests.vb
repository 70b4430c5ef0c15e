Imports System.IO
Imports System.IO.Compression
Imports FLInterface_1_0_0.FenleTra_

' 001 FLInterface: the COM classes as a client creates them (by ProgId), and their error paths.
Public Class FLInterfaceTests

    ''' <summary>
    ''' Creates a class by ProgId, the name prefixed with FLInterface_1_0_0.FenleTra_, and hands it
    ''' back late-bound, so the calls below resolve at run time.
    ''' </summary>
    Private Shared Function Com(ByVal name As String) As Object
        Return CreateObject("FLInterface_1_0_0.FenleTra_." & name)
    End Function

    Shared Sub New()
        ' Loaded once, before the first test, so the classes are present when Com asks for them by
        ' ProgId.
        Reflection.Assembly.Load("FLInterface_1_0_0")
    End Sub

    <Fact>
    Public Sub SkLicense_key_and_text_locked_and_read_back()
        Dim license As Object = Com("FenleTra_Common_SkLicense")
        ' The key from the COM class must pass ComputerLicense's own check.
        Assert.True(New FenleTra.Silverlight.License.ComputerLicense().checkKoyuKey(license.getKoyuKey()))
        ' getKaijoKey locks the text with a word; chkKaijoKey gives it back only for the same word
        ' and "" for any other.
        Dim kaijo As String = license.getKaijoKey("some text", "lock-word")
        Assert.NotEqual("", kaijo)
        Assert.DoesNotContain("some text", kaijo)
        Assert.Equal("some text", license.chkKaijoKey(kaijo, "lock-word"))
        Assert.Equal("", license.chkKaijoKey(kaijo, "other-word"))
        ' Swapping the eleventh character between A and B damages the key while keeping its
        ' length; a damaged key, like text that is not Base64, gives "" and no exception.
        Dim damaged As String = kaijo.Substring(0, 10) & If(kaijo(10) = "A"c, "B", "A") & kaijo.Substring(11)
        Assert.Equal("", license.chkKaijoKey(damaged, "lock-word"))
        Assert.Equal("", license.chkKaijoKey("not base64!", "lock-word"))
    End Sub

    <Fact>
    Public Sub SkPCInfo_gives_the_last_address_of_the_host()
        Dim expected As String = Net.Dns.GetHostAddresses(Net.Dns.GetHostName()).Last().ToString()
        Assert.Equal(expected, Com("FenleTra_Common_SkPCInfo").Get_IPAdress())
    End Sub

    <Fact>
    Public Sub SkStringData_tokens_and_parameters()
        Dim data As Object = Com("FenleTra_Common_SkStringData")
        ' Tokens count from 1: "FL_sHaspCK=PRJ1=1" splits into three, so token 2 is "PRJ1"; an
        ' empty token between two separators gives "", and a position of 0 or past the end gives
        ' Nothing.
        Assert.Equal("PRJ1", data.strtok("FL_sHaspCK=PRJ1=1", "=", 2))
        Assert.Equal("", data.strtok("a==b", "=", 2))
        Assert.Null(data.strtok("a=b", "=", 3))
        Assert.Null(data.strtok("a=b", "=", 0))
        Assert.Equal(3, data.toknum("FL_sHaspCK=PRJ1=1", "="))
        Assert.Equal(0, data.toknum("", "="))
        ' Parameters are KEY=VALUE pairs joined by ";": a new key is appended, an existing one has
        ' its value replaced where it stands, so PRJ stays first.
        Dim prm As String = data.PrmSet("", "PRJ=P1")
        prm = data.PrmSet(prm, "ID=7")
        prm = data.PrmSet(prm, "PRJ=P2")
        Assert.Equal("PRJ=P2;ID=7", prm)
        Assert.Equal("7", data.PrmGet(prm, "ID"))
        Assert.Equal("", data.PrmGet(prm, "NONE"))
        Assert.Throws(Of ArgumentException)(Sub() data.PrmSet(prm, "novalue"))
    End Sub

    <Fact>
    Public Sub SkStringData_file_times_are_stamped_and_a_missing_file_throws()
        Dim file As String = Path.Combine(TestEnv.NewFolder(), "t.txt")
        System.IO.File.WriteAllText(file, "")
        ' Times are first pushed back to 2001; afterwards they must be more than 20 years later,
        ' which the current time passes. Creation time is stamped but not checked.
        Dim old As New DateTime(2001, 1, 1)
        System.IO.File.SetLastWriteTime(file, old)
        System.IO.File.SetLastAccessTime(file, old)
        Dim data As Object = Com("FenleTra_Common_SkStringData")
        data.File_SetLastWriteTime(file)
        data.File_SetLastAccessTime(file)
        data.File_SetCreationTime(file)
        Assert.True(System.IO.File.GetLastWriteTime(file) > old.AddYears(20))
        Assert.True(System.IO.File.GetLastAccessTime(file) > old.AddYears(20))
        Assert.Throws(Of FileNotFoundException)(Sub() data.File_SetLastWriteTime(file & ".missing"))
    End Sub

    <Fact>
    Public Sub SkZip_packs_a_folder_unpacks_into_one_and_refuses_an_entry_outside()
        Dim folder As String = TestEnv.NewFolder()
        Dim zip As String = Path.Combine(folder, "a.zip")
        Using archive As ZipArchive = ZipFile.Open(zip, ZipArchiveMode.Create)
            ' "empty/" is a folder entry with no files; unpacking makes no folder for it, and
            ' repacking the result holds only sub/b.txt.
            archive.CreateEntry("empty/")
            Using w As New StreamWriter(archive.CreateEntry("sub/b.txt").Open())
                w.Write(New String("x"c, 20000))
            End Using
        End Using
        Dim skZip As Object = Com("FenleTra_Common_SkZip")
        Dim target As String = Path.Combine(folder, "out")
        Assert.True(skZip.Exec_UnZIP(zip, target))
        Assert.Equal(New String("x"c, 20000), File.ReadAllText(Path.Combine(target, "sub", "b.txt")))
        Assert.False(Directory.Exists(Path.Combine(target, "empty")))
        Dim packed As String = Path.Combine(folder, "packed.zip")
        Assert.True(skZip.Exec_ToZIP(packed, target))
        Using archive As ZipArchive = ZipFile.OpenRead(packed)
            Assert.Equal(1, archive.Entries.Count)
            Using r As New StreamReader(archive.GetEntry("sub/b.txt").Open())
                Assert.Equal(New String("x"c, 20000), r.ReadToEnd())
            End Using
        End Using

        ' An entry named "../escape.txt" points outside the target folder; unpacking must throw
        ' IOException and leave no file beside the target.
        Dim evil As String = Path.Combine(folder, "evil.zip")
        Using archive As ZipArchive = ZipFile.Open(evil, ZipArchiveMode.Create)
            archive.CreateEntry("../escape.txt")
        End Using
        Assert.Throws(Of IOException)(Sub() skZip.Exec_UnZIP(evil, target))
        Assert.False(File.Exists(Path.Combine(folder, "escape.txt")))
        Assert.Throws(Of FileNotFoundException)(Sub() skZip.Exec_UnZIP(zip & ".missing", target))
    End Sub

    <Fact>
    Public Sub PopUp_list_shows_lines_and_gives_back_the_choice_or_cancel()
        Dim popup As Object = Com("FenleTra_Win_skPopUpFlpC")
        popup.setInit()
        Dim form As Windows.Forms.Form = CType(popup, FenleTra_Win_skPopUpFlpC).skPopUpFlpC
        Dim list As Windows.Forms.ListBox = CType(form.Controls("ListBox1"), Windows.Forms.ListBox)

        ' Once shown, the window is answered as its user would: a line chosen with Enter, or Esc.
        Dim answer As Windows.Forms.Keys
        Dim pick As Integer
        ' ShowDialog blocks this thread but runs a message loop, so a Windows Forms timer still
        ' ticks; the handler stops it first so each Start answers once, reading answer and pick
        ' when it fires.
        Dim timer As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   list.SelectedIndex = pick
                                   ' OnKeyDown is protected, so it is reached through reflection
                                   ' to act as a key press on the form.
                                   form.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {New Windows.Forms.KeyEventArgs(answer)})
                               End Sub
        answer = Windows.Forms.Keys.Enter : pick = 1
        timer.Start()
        ' The text is split into lines at CRLF, and the trailing CRLF adds no empty line, as the
        ' three items show.
        Assert.Equal("b", popup.setShowDialog("a" & vbCrLf & "b" & vbCrLf & "c" & vbCrLf))
        Assert.Equal({"a", "b", "c"}, list.Items.Cast(Of String).ToArray())
        Assert.Equal(0, popup.Cancel)
        Assert.Equal(1, popup.intListindex)
        Assert.Equal("b", popup.strListText)

        answer = Windows.Forms.Keys.Escape : pick = 2
        timer.Start()
        ' On Esc the choice is dropped: Cancel is 1 and intListindex -1, although the item at
        ' index 2 was selected.
        Assert.Equal("", popup.setShow(""))
        Assert.Equal(1, popup.Cancel)
        Assert.Equal(-1, popup.intListindex)
        Dim visible As Boolean = True
        ' getVisible reports through its argument, which the late-bound call fills in; the window
        ' is no longer shown.
        popup.getVisible(visible)
        Assert.False(visible)
        popup.setDispose()
        Assert.True(form.IsDisposed)
    End Sub
End Class
