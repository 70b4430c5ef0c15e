Option Strict Off
Option Explicit On

Imports FLInterface_1_0_0

Module Main

    ''' <summary>
    ''' Set only when Test.txt is found in the working directory; every Print to the log and the
    ''' final FileClose check it, so FileNo is used only while this is True.
    ''' </summary>
    Public gTest As Boolean

    'セキュリティでメーカーコードを伏せておく
    Public vendorCode As String = "YOUR_SENTINEL_VENDOR_CODE"

    Sub Main()
        Dim strCmd As String = Nothing          'フォーム起動コマンド
        Dim frm As F_Main
        Dim FileNo As Integer
        Dim ProNo As String = Nothing       '実行PGMプロジェクト
        Dim SetFeature As Long = 0
        ' Despite its name, this holds the full path of the Test.txt marker file, not a directory.
        Dim CurrentDir As String = IO.Directory.GetCurrentDirectory & "\Test.txt"
        Dim strFileName As String
        Dim TimeTest As DateTime
        Dim i_FenleTra_Common_SkStringData As New FenleTra_.FenleTra_Common_SkStringData
        Dim ProductID As String = Nothing
        Dim LogName As String = Nothing

        'USBタイプSentinelHasp

        If IO.File.Exists(CurrentDir) Then
            '実行カレントにTestファイルが在ればデバッグモードにする
            TimeTest = Date.Now()
            ' The "yyyyMMdd-ss" format keeps only the date and the seconds, so two runs on the
            ' same day can reuse a file name; the relative name puts the log in the working
            ' directory.
            strFileName = TimeTest.ToString("yyyyMMdd-ss") & "SentinelHaspCK.txt"
            gTest = True
            FileNo = FreeFile()
            FileOpen(FileNo, strFileName, OpenMode.Output)
        End If

        If gTest Then Print(FileNo, "コマンド数=" & CStr(Environment.GetCommandLineArgs.Length) & vbCrLf)
        If Environment.GetCommandLineArgs.Length > 1 Then
            'アプリケーションに受け渡された引数が存在する
            strCmd = Environment.GetCommandLineArgs.GetValue(1).ToString
            If gTest Then Print(FileNo, "コマンド=" & strCmd & vbCrLf)
            ' The first argument goes to strtok with "=" and positions 1, 2 and 3 to get the
            ' command name, project and feature ID; CLng throws if the third part is not numeric.
            LogName = i_FenleTra_Common_SkStringData.strtok(strCmd, "=", 1)     'コマンド
            ProNo = i_FenleTra_Common_SkStringData.strtok(strCmd, "=", 2)          'プロジェクト
            SetFeature = CLng(i_FenleTra_Common_SkStringData.strtok(strCmd, "=", 3))   '機能ID

            If gTest Then Print(FileNo, "strCmd=" & LogName & "/ProNo=" & ProNo & "/Setfeature=" & CStr(SetFeature) & vbCrLf)
            ' Any other command name, or an empty project, ends the process at once without
            ' showing the form.
            If LogName = "FL_sHaspCK" And Len(ProNo) > 0 Then
                'SentinelHaspチェック
                If gTest Then Print(FileNo, "SentinelHaspチェック" & vbCrLf)

                Dim hFt As Aladdin.HASP.HaspFeature
                Dim hPs As Aladdin.HASP.Hasp
                Dim sessionInfo As String
                Dim stCK As Aladdin.HASP.HaspStatus

                ' The Long feature ID is narrowed to Integer here, so a value outside the Integer
                ' range throws an overflow error.
                hFt = Aladdin.HASP.HaspFeature.FromFeature(CType(SetFeature, Integer))
                hPs = New Aladdin.HASP.Hasp(hFt)
                stCK = hPs.Login(vendorCode)

                ' The key ID is read before the login result is checked, but it is only used if
                ' the login succeeds.
                sessionInfo = GetSentinelHaspID()   '接続されてるSentineHasp-IDの取得

                ' A zero HaspStatus counts as success; any other status ends the program, so the
                ' form opens only when the requested feature is available.
                If CType(0, Aladdin.HASP.HaspStatus) <> stCK Then
                    '起動機能不在につき異常終了

                    If gTest Then Print(FileNo, "SentinelHasp ×(" & CStr(0) & ")" & vbCrLf)

                    'デバッグ 2015/04/10
                    End

                Else
                    If gTest Then Print(FileNo, "SentinelHasp ○(" & CStr(0) & ")" & vbCrLf)
                End If

                If gTest Then Print(FileNo, "レジストリにID書き込み：" & sessionInfo & vbCrLf)

                If Len(sessionInfo) > 0 Then
                    ' Writes to the registry only when the stored value differs. A failure message
                    ' from GetSentinelHaspID is also non-empty, so it would be saved as well.
                    If GetSetting(ProNo, "system", "ﾌﾟﾛﾃｸﾄID", "") <> sessionInfo Then SaveSetting(ProNo, "system", "ﾌﾟﾛﾃｸﾄID", sessionInfo)
                End If

            Else
                End
            End If
        Else
            'デバッグ 2015/04/10
            End
        End If

        ' ShowDialog blocks until the user closes the form, and only then is the debug log closed.
        frm = New F_Main
        frm.Text = "FL_SentinelCheck_" & ProNo
        If gTest Then Print(FileNo, "起動 " & frm.Text & vbCrLf)
        '---- アプリケーションの実行 ----
        frm.ShowDialog()
        If gTest Then FileClose(FileNo)

        Exit Sub

    End Sub

    ''' <summary>
    ''' Asks the key runtime for the id attribute of all connected keys (empty scope), then walks
    ''' the returned XML. Each id found is written on its own line, so two keys give two lines, each
    ''' ending in a line break.
    ''' </summary>
    Public Function GetSentinelHaspID() As String
        'ユニークID(scope)取得要求XML
        Dim scopeXML As String = "<?xml version=""1.0"" encoding=""UTF-8"" ?><haspscope/>"
        'ユニークID(formatXML)取得要求XML
        Dim formatXML As String = "<?xml version=""1.0"" encoding=""UTF-8"" ?><haspformat root=""hasp_info"">" & _
                  "    <hasp>" & _
                  "        <attribute name=""id"" />" & _
                  "    </hasp>" & _
                  "</haspformat>"
        Dim sessionInfo As String = Nothing
        Dim info As String = Nothing
        Dim status As Aladdin.HASP.HaspStatus = Aladdin.HASP.Hasp.GetInfo(scopeXML, formatXML, vendorCode, info) 'screopeXMLが検索条件,formatXMLが返却情報,vendorCodeだけでもid取得可能
        Dim result As String

        If CType(0, Aladdin.HASP.HaspStatus) = status Then
            Dim sw As System.IO.StringWriter = New System.IO.StringWriter
            Dim xr As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(New System.IO.StringReader(info.ToString))
            ' Clearing the resolver keeps the reader from fetching external entities or DTDs named
            ' in the returned XML.
            xr.XmlResolver = Nothing

            While xr.Read
                Select Case xr.NodeType
                    Case System.Xml.XmlNodeType.Element
                        '属性取得
                        If xr.MoveToFirstAttribute Then
                            Do
                                ' The name match ignores case, and Exit Do stops after the first
                                ' id on each element.
                                If LCase(xr.Name) = "id" Then
                                    sw.WriteLine(xr.Value)
                                    Exit Do
                                End If
                            Loop While xr.MoveToNextAttribute
                        End If
                    Case Else
                        'なにもしない
                End Select
            End While

            xr.Close()
            sessionInfo = sw.ToString
        Else
            ' On failure, the result is a readable message that includes the numeric status, not
            ' an ID.
            sessionInfo = "取得できませんでした。（" & CStr(status) & "）"
        End If

        GetSentinelHaspID = sessionInfo

    End Function

End Module
