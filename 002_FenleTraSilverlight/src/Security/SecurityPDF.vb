' Copies a PDF into a new, randomly named subfolder beside the source file, opens that copy in an
' external PDF reader through WScript.Shell, and records the reader's process ID; openExe instead
' runs the source path itself. A DispatcherTimer then polls WMI every five seconds for that
' process ID, and once the process is gone it calls Dispose. Dispose stops the timer, terminates
' the process if it is still running, deletes the copy's folder, and raises _closedPDFCompleted
' with param. The disposedValue flag makes this cleanup happen at most once, whether the timer,
' openPDF's failure paths or a caller reaches Dispose first.
Imports FenleTra.Silverlight.Configuration.Install
Imports System.Runtime.InteropServices.Automation
Imports System.Windows
Imports system.Windows.Threading

Namespace Security
Public Class SecurityPDF
    Implements IDisposable


    ''' <summary>
    ''' The directory of this path is where getPath creates the working subfolder; openExe runs this
    ''' path as a command.
    ''' </summary>
    Friend Property _originalFilePath As String

    Public ReadOnly Property kubunNo As String
        Get
            Return _kubunNo
        End Get
    End Property

    Public ReadOnly Property kubunNo2 As String
        Get
            Return _kubunNo2
        End Get
    End Property

    Public ReadOnly Property param As Object
        Get
            Return _param
        End Get
    End Property

    Public ReadOnly Property UniqueKey As String
        Get
            Return _UniqueKey
        End Get
    End Property

    Private _kubunNo As String
    Private _kubunNo2 As String
    Private _param As Object
    Private _UniqueKey As String

    ''' <summary>
    ''' Set by getPath to the full path of the copy; Dispose deletes the whole folder that contains
    ''' it.
    ''' </summary>
    Private _openFilePath As String
    ''' <summary>
    ''' Read by the timer and by Dispose to find the launched process; stays 0 if Exec returned
    ''' Nothing.
    ''' </summary>
    Private _intProcessID As Integer

    Public Sub New(ByVal originalFilePath As String, ByVal kubunNo As String, ByVal kubunNo2 As String, ByVal param As Object)

        _originalFilePath = originalFilePath
        _kubunNo = kubunNo
        _kubunNo2 = kubunNo2
        _param = param
        Dim rnd As New System.Random()
        ' Random.Next gives a non-negative Integer, which is stored as its decimal text.
        _UniqueKey = rnd.Next

    End Sub

    ''' <summary>
    ''' Returns True once the reader has been launched and the timer started. Returns False if
    ''' getPath made no copy, if no reader path was found, or if an exception occurred; the last two
    ''' cases also call Dispose.
    ''' </summary>
    Public Function openPDF() As Boolean
        Dim log As New Log
        Dim path As String = ""
        Try
            ' 解凍先のファイル名を取得する
            _openFilePath = getPath()
            ' getPath returns "" if the target folder already exists, if the source file is
            ' missing, or if creating the folder throws.
            If String.IsNullOrEmpty(_openFilePath) Then
                Return False
            End If
            log.saveLog("開くファイルのパス:" & _openFilePath)

            If _openFilePath <> "" Then

                ' Adobe Reader インストール先パス
                Dim adobe As New FenleTra.Silverlight.Configuration.Install.Adobe_Reader_Acrobat
                path = adobe.checkInstall(32)
                log.saveLog("Adobe Readerのインストールパス:" & path)

                ' An empty or blank result from checkInstall is treated as no reader being
                ' installed.
                If Trim(path) = "" Then
                    MessageBox.Show("Adobe ReaderまたはAcrobatがインストールされていないため、PDFを表示できません。")
                    Me.Dispose()
                    Return False
                End If

                Dim objExec As Object

                log.saveLog("Adobe Reader起動開始準備")

                Dim wsh = AutomationFactory.CreateObject("WScript.Shell")
                log.saveLog("Adobe Reader起動開始：" & path & " /n /A ""messages=0=OpenActions"" """ & _openFilePath & """")
                ' The copy's path is wrapped in quotes so that spaces in the folder name don't
                ' split it into several arguments; the reader path is prepended as given.
                objExec = wsh.Exec(path & " /n /A ""messages=0=OpenActions"" """ & _openFilePath & """")

                If Not objExec Is Nothing Then
                    _intProcessID = objExec.ProcessID
                    objExec = Nothing
                End If

                log.saveLog("Adobe Reader起動完了")
                ' タイマー開始
                Call timerStart()

            End If

            ' 成功
            Return True

        Catch ex As Exception

            ' Here path is still "" if the exception happened before checkInstall returned.
            MessageBox.Show("Adobe Readerの実行に失敗しました。" & vbCrLf & path & " が正しくインストールされていない可能性があります。")
            log.saveLog(ex.Message.ToString)
            ' As when no reader is installed, Dispose removes the copy already made.
            Me.Dispose()
            Return False

        End Try

    End Function


    ''' <summary>
    ''' Unlike openPDF, this makes no copy and doesn't call Dispose on failure. It returns a boxed
    ''' Boolean.
    ''' </summary>
    Public Function openExe()

        Dim wsh = AutomationFactory.CreateObject("WScript.Shell")
        Try
            Dim objExec As Object

            ' Trim strips any quote characters at both ends before the path is quoted again, so a
            ' path that arrives already quoted is not double-quoted.
            objExec = wsh.Exec("""" & Me._originalFilePath.Trim(""""c) & """ " & _kubunNo2)
            If Not objExec Is Nothing Then
                _intProcessID = objExec.ProcessID
                objExec = Nothing
            End If


            Call timerStart()

        Catch ex As Exception
            Return False
        End Try


        Return True

    End Function

    ' タイマー
    Private myDispatcherTimer As DispatcherTimer


    ''' <summary>
    ''' Each call creates a fresh timer with a five-second interval; only the last one is kept in
    ''' myDispatcherTimer for Dispose to stop.
    ''' </summary>
    Private Sub timerStart()
        ' DispatcherTimerインスタンスの生成
        myDispatcherTimer = New DispatcherTimer()


        ' インターバルを設定します
        myDispatcherTimer.Interval = New System.TimeSpan(0, 0, 0, 5, 0)
        ' Tickイベントにハンドラを追加します
        AddHandler myDispatcherTimer.Tick, AddressOf timIDCheck_Tick

        ' DispatcherTimer処理を開始します
        myDispatcherTimer.Start()

    End Sub

    ''' <summary>
    ''' ConnectServer with no arguments connects to the local machine. A count of zero means no
    ''' process has the recorded ID any more, which starts the cleanup.
    ''' </summary>
    Private Sub timIDCheck_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' 終了してたら閉じる
        Dim objProcesses As Object
        Dim objLocator As Object = AutomationFactory.CreateObject("WbemScripting.SWbemLocator")
        Dim objService As Object = objLocator.ConnectServer


        objProcesses = objService.ExecQuery(("Select * From Win32_Process WHERE ProcessId=" & _intProcessID))

        If objProcesses.count > 0 Then
        Else

            ' 終了してるのでなんか
            Dispose()
        End If
    End Sub

    Public Function closedPDF()

        Return True
    End Function


    ''' <summary>
    ''' Raised only from Dispose, with param passed as the second argument.
    ''' </summary>
    Public Event _closedPDFCompleted(ByVal SecurityPDF As SecurityPDF, ByVal sender As Object)

    ' 重複する呼び出しを検出するには
    Private disposedValue As Boolean = False

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' A second call finds disposedValue already True and does nothing, so the process is
        ' terminated and the event raised at most once.
        If Not Me.disposedValue Then
            If disposing Then

                ' The timer is Nothing when neither open method reached timerStart.
                If Not myDispatcherTimer Is Nothing Then
                    ' After this the handler no longer receives ticks, so Dispose is not reached
                    ' again from the timer, and the stopped timer ticks no more.
                    RemoveHandler myDispatcherTimer.Tick, AddressOf timIDCheck_Tick
                    myDispatcherTimer.Stop()
                End If
                'Adobe Readerを閉じる 

                Try
                    '起動したプロセスを取得 
                    Dim objLocator, objService, Query
                    Dim objProcess
                    objLocator = AutomationFactory.CreateObject("WbemScripting.SWbemLocator")
                    objService = objLocator.ConnectServer
                    Query = objService.ExecQuery(("Select * From Win32_Process WHERE ProcessId=" & _intProcessID))
                    'プロセス終了 
                    For Each objProcess In Query
                        objProcess.Terminate()
                        Exit For
                    Next

                    Using fso As Object = AutomationFactory.CreateObject("Scripting.FileSystemObject")
                        ' Passing True to DeleteFolder forces deletion of read-only files too. Any
                        ' failure here is swallowed by the empty Catch, so the event below is
                        ' still raised.
                        fso.DeleteFolder(System.IO.Path.GetDirectoryName(_openFilePath), True)
                    End Using
                Catch ex As Exception
                End Try

                RaiseEvent _closedPDFCompleted(Me, _param)

            End If

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。 
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。 
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


    ''' <summary>
    ''' The loop runs from 0 To a inclusive, so the result has a+1 characters drawn from the
    ''' 66-character alphabet; for example, a=5 gives 6 characters.
    ''' </summary>
    Private Function getRan2_shtml(ByVal a As Integer)

        Dim rnd As New System.Random()
        Dim str As String
        str = ""
        Dim chs As String
        chs = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789-_()"

        Dim r As Integer
        For i As Integer = 0 To a
            r = rnd.Next(chs.Length())
            str = str & chs.Substring(r, 1)
        Next
        Return str
    End Function

    ''' <summary>
    ''' Splits the UTF-16LE bytes into pairs (low byte, high byte) and writes each character as %
    ''' escapes, in lower case. For 'a' (0x0061), hex1 is "0" and hex2 is "61", which gives "%61".
    ''' For a tab (0x0009) it gives "%09".
    ''' </summary>
    Private Function encode_shtml(ByVal html As String)
        Dim udate As Byte() = System.Text.Encoding.Unicode.GetBytes(html)
        Dim hex1 As String
        Dim hex2 As String
        Dim num As Integer
        Dim out As String


        Dim str As String = ""
        Dim work As String = ""

        out = ""
        For i As Integer = 0 To udate.Length - 1 Step 2
            num = i + 1
            hex1 = Hex(udate(num))
            hex2 = Hex(udate(i))

            If hex1.Length = 2 And hex2.Length = 2 Then
                out = out & "%" & hex1 & "%" & hex2
            ElseIf CDbl(hex1) = 0 And hex2.Length = 2 Then
                out = out & "%" & hex2
            ElseIf hex1.Length = 1 And hex2.Length = 2 Then
                out = out & "%0" & hex1 & "%" & hex2
            ElseIf CDbl(hex1) = 0 And hex2.Length = 1 Then
                out = out & "%0" & hex2
            End If
        Next
        Return (LCase(out))
    End Function


    Private Function mktime_shtml() As Integer
        Dim s As TimeSpan = Now.Subtract(CDate("1970/01/01 00:00:00"))
        ' Seconds from 1970-01-01 to Now, minus 9 hours (32400 s), truncated to an Integer.
        Return Int(s.TotalSeconds() - (9 * 3600))
    End Function



    ''' <summary>
    ''' Each character of the encoded name is found in the fixed table str2, offset by one digit of
    ''' time, and replaced by the table character at the new position. With a 10-digit stamp, time
    ''' has 13 digits, so k Mod 13 cycles through all of them; for example, k=14 uses the second
    ''' digit.
    ''' </summary>
    Private Function getTstamp_shtml(ByVal fname)

        Dim stamp As Integer
        stamp = mktime_shtml()
        Dim str1 As String
        str1 = encode_shtml(fname)
        Dim str2 As String
        str2 = "GZ[D4eg9@X1JcI8mlMF7bQqkaro5S2d$U!K%WtP#OHfEVwsn+~;-z3N6B0Rui`()ALxjTyC_vphY]"
        Dim time As String
        time = stamp & "000"
        Dim tt As String
        tt = ""
        Dim tts As String
        For k As Integer = 0 To str1.Length() - 1
            tts = str1.Substring(k, 1)
            Dim index As Integer
            index = str2.IndexOf(tts)
            Dim a As Integer
            Dim term As Integer
            a = k Mod 13
            term = index + Integer.Parse(time.Substring(a, 1))
            tt = tt & str2.Substring(term, 1)
        Next
        Return tt
    End Function


    Private Function getRandName_shtml()
        Dim rnd As New System.Random()
        Dim rndt As Integer
        Dim rval As String
        ' rndt ranges from 5 to 12, so the random name is 6 to 13 characters long.
        rndt = Int(rnd.Next(8)) + 5
        rval = getRan2_shtml(rndt)
        Return rval
    End Function


    Public WriteOnly Property algo As String
        Set(ByVal value As String)
            _algo = value
        End Set
    End Property

    Private _algo As String
    ''' <summary>
    ''' Builds the folder name as the sum of the name's character codes, then "@", the stamp, "_"
    ''' and a checksum. For fname "aaaaaa.pdf", cap = 6×97 + 46 + 112 + 100 + 102 = 942, and pint
    ''' starts at Int(942/3) = 314 before the character codes of pname are added to it.
    ''' </summary>
    Private Function getPath() As String
        Dim cap As Integer
        Dim pint As Integer
        Dim openPath As String
        openPath = ""
        Try
            Dim fnamex As String
            Dim folif As String
            Dim fname As String
            Dim pname As String
            Dim term As Integer
            Dim str1 As Integer
            folif = System.IO.Path.GetDirectoryName(_originalFilePath) & "\"
            fnamex = System.IO.Path.GetFileName(_originalFilePath)
            fname = getRandName_shtml() & ".pdf"
            cap = 0

            For i As Integer = 0 To fname.Length - 1
                term = AscW(fname.Substring(i, 1))
                cap = cap + term
            Next
            pname = cap & "@" & getTstamp_shtml(fname)
            pint = Int(cap / 3)
            For j As Integer = 0 To pname.Length - 1
                str1 = AscW(pname.Substring(j, 1))
                pint = pint + str1
            Next
            pname = pname & "_" & pint
            ' After these replacements the folder name contains no '%', '#' or '`'.
            pname = pname.Replace("%", "Z")
            pname = pname.Replace("#", "D")
            pname = pname.Replace("`", "h")

            ' If the folder already exists nothing is copied, and "" is returned.
            If Not System.IO.Directory.Exists(folif & pname) Then

                Using objFileSystem As Object = AutomationFactory.CreateObject("Scripting.FileSystemObject")

                    objFileSystem.CreateFolder(System.IO.Path.Combine(folif, pname))
                    Dim outFileName As String = folif & fnamex

                    If objFileSystem.FileExists(outFileName) = False Then
                        MessageBox.Show("file not found: " & outFileName)
                        Return ""
                    End If

                    openPath = folif & pname & "\" & fname
                    ' The copy goes into the new folder under the random name, overwriting any
                    ' file already there.
                    objFileSystem.CopyFile(outFileName, openPath, True)

                End Using
            End If

        Catch ex As Exception
            MessageBox.Show("PDFファイルの展開に失敗しました。")
        End Try

        Return openPath
    End Function


End Class
End Namespace
