' Tracks license rows and usage records as secured PDFs open and close, and runs an external check
' tool whose result file fills in an account ID and password. openedPDF and closedPDF share the
' in-memory license list on App, currentT_Account_License, and every change is merged into it and
' then written to local storage through H7_LocalData. When the user is online and not an offline
' user, matching changes are also sent to GS_DomainService2 as asynchronous loads. For the check
' tool, USBcheck deletes FL_Result.txt under appDataPath before launching the tool, then polls for
' that file and parses it. The parsed results stay in _accoutID, _password and _ErrorMessage,
' which the read-only properties expose.
Imports FenleTra.Silverlight.Security
Imports FenleTra.Silverlight.Windows
Imports H7_PelvoMex.Web
Imports FenleTra.Silverlight.Diagnostics
Imports System.Linq
Imports System.Runtime.InteropServices.Automation
Imports System.ServiceModel.DomainServices.Client
Public Class H7_SecurityPDFList
    Inherits SecurityPDFList

    Private _accoutID As String
    Private _password As String
    Private _ErrorMessage As String


    ''' <summary>
    ''' Always returns True, so license or logging work never blocks the open. The server calls
    ''' below are asynchronous loads, so their callbacks may run after this method has returned.
    ''' </summary>
    Protected Overrides Function openedPDF(ByVal sec As SecurityPDF) As Boolean
        Dim thisApp As App = CType(App.Current, App)
        Dim shoseki As ShosekiList = CType(sec.param, ShosekiList)

        ' An empty kubunNo2 returns before any lookup, so these entries never touch local storage
        ' or the server.
        If sec.kubunNo2 = "" Then
            'Case 3 SkptaikenDirectClass, TargetShosekiClass2，通常（予約）はスルー
            Return True
        End If

        'カスタマイズフェーズを正しくコーディングできていない(Webサービスから使用権情報を取得するときは静的にAccountID=-999999)の場合
        If sec.kubunNo2.Contains("skptaiken") Then
            '最初から tmp.skptaiken.kaのような体験用もあり得る
            'Case 1 SecurityTaikenClass
            Dim ListD = thisApp.currentT_Account_License.Where(Function(itm) itm.kubun = sec.kubunNo AndAlso _
                                                                            itm.accountID = "-999999")
            ' A row for this kubunNo with accountID "-999999" is added only when none exists yet,
            ' so opening the same entry again adds nothing. The new row has kubun2 "skptaiken" and
            ' userID -999999 and is merged with all locally stored rows by
            ' update_T_Account_License_Cloud.
            If ListD.Count <= 0 Then
                'お試しの使用権（ダミー）をセットする
                Dim local As New H7_LocalData
                Dim ls As List(Of T_Account_License) = local.get_T_Account_License("")

                Dim tmp As New List(Of T_Account_License)
                With tmp
                    .Add(New T_Account_License With {.accountID = "-999999", _
                                                    .kubun = sec.kubunNo, _
                                                    .kubun2 = "skptaiken", _
                                                    .userID = -999999})
                End With

                'if no Exist　tmp.skptaiken.ka を追加してローカルDB書き込み
                Dim tmp2 = local.update_T_Account_License_Cloud("-999999", ls, tmp)
                ' The merged list replaces the in-memory list before it is saved, so later lookups
                ' in closedPDF can find the new row.
                thisApp.currentT_Account_License = tmp2
                local.update_T_Account_License(tmp2)
            End If
            'Case 2 touch.base,simple.base  ，RegCustomFieldClass
        ElseIf thisApp.IsLocalOfflineUser = False AndAlso _
               System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable = True Then
            ' Users who are offline, or who have no network, get no server record of the open at
            ' all.
            Dim gs As New GS_DomainService2
            Dim lics = thisApp.currentT_Account_License.Where(Function(itm) itm.kubun = sec.kubunNo)

            ' Only the first row matching kubunNo is used; with no match, nothing is updated or
            ' logged.
            If lics.Count > 0 Then
                Dim userID = lics(0).userID
                Dim accountID = lics(0).accountID
                Dim log_kubun2 As String

                ' A row whose kubun2 is neither "web" nor "offline" triggers a server update with
                ' "web", and that value is also what the usage row logs. A row that is already
                ' "web" or "offline" skips the update and logs its own kubun2.
                If (lics(0).kubun2 = "web") = False And (lics(0).kubun2 = "offline") = False Then
                    log_kubun2 = "web"
                    Dim qAccLic = gs.Update_T_Account_LicenseQuery(accountID, userID, sec.kubunNo, log_kubun2)
                    gs.Load(qAccLic, _
                            Function(result As LoadOperation(Of T_Account_License)) As Object
                                Dim local As New H7_LocalData
                                Dim ls As List(Of T_Account_License) = local.get_T_Account_License("")

                                Dim tmp = local.update_T_Account_License_Cloud(accountID, ls, result.Entities)
                                thisApp.currentT_Account_License = tmp
                                local.update_T_Account_License(tmp)
                                Return Nothing
                            End Function, Nothing)
                Else
                    log_kubun2 = lics(0).kubun2
                End If

                ' The usage insert has no callback and does not wait for the license update above,
                ' so the two server calls may finish in either order.
                Dim nQueryNumeric = gs.INSERT_T_RiyorirekiQuery(accountID, userID, shoseki.shosekiID, shoseki.year, shoseki.month, sec.UniqueKey, log_kubun2)
                gs.Load(nQueryNumeric)

            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Work happens only when the app's openMode equals openMode.seiki and Count_KubunNo for this
    ''' kubunNo is zero. The method always returns True.
    ''' </summary>
    Protected Overrides Function closedPDF(ByVal sec As SecurityPDF) As Boolean
        Dim thisApp As App = CType(App.Current, App)
        Dim mode As New openMode

        If thisApp.openMode = mode.seiki Then
            '体験中に開いているのは「通常（予約）」体験用では体験を開放
            '「コントロール（FL自動解除)」導入体験、製品版 本体をNeedExe

            Dim cnt = Count_KubunNo(sec.kubunNo)
            ' A count of one or more leaves every license untouched; only zero reaches the release
            ' steps.
            If cnt >= 1 Then
                'まだ他画面が開いてるので何もしない
            Else
                'Case "コントロール（FL自動解除)" waku-stms_kanri_jikokaijo_zokusei //FL_Kidou.exe
                'Case NeedExeClass,  　RegNoNeedExeClass　、　TaikenOnlyClass

                'Case 1 SecurityTaikenClass
                If sec.kubunNo2.Contains("skptaiken") Then
                    ' Matching is by kubunNo alone, but the delete removes rows for accountID
                    ' "-999999". The result becomes both the in-memory list and the local store.
                    Dim lics = thisApp.currentT_Account_License.Where(Function(itm) itm.kubun = sec.kubunNo)

                    If lics.Count > 0 Then
                        Dim local As New H7_LocalData
                        Dim ls As List(Of T_Account_License) = local.get_T_Account_License("")

                        'ローカルから体験使用権を削除し、使用権を再読み込み
                        Dim tmp = local.delete_T_Account_License("-999999", sec.kubunNo, ls)
                        thisApp.currentT_Account_License = tmp
                        local.update_T_Account_License(tmp)
                    End If
                    'Case 2 touch.base,simple.base  ，RegNoNeedExeClass , TaikenOnlyClass

                ElseIf thisApp.IsLocalOfflineUser = False AndAlso System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable = True Then
                    Dim gs As New GS_DomainService2
                    ' Only rows with kubun2 "web" are released, so "offline" rows survive the
                    ' close. The server update passes an empty kubun2.
                    Dim lics = thisApp.currentT_Account_License.Where(Function(itm) itm.kubun = sec.kubunNo And itm.kubun2 = "web")

                    If lics.Count > 0 Then
                        Dim accountID = lics.FirstOrDefault.accountID
                        Dim userID = lics.FirstOrDefault.userID
                        Dim qAccLic = gs.Update_T_Account_LicenseQuery(accountID, userID, sec.kubunNo, "")
                        gs.Load(qAccLic, _
                                Function(result As LoadOperation(Of T_Account_License)) As Object
                                    Dim local As New H7_LocalData
                                    Dim ls As List(Of T_Account_License) = local.get_T_Account_License("")

                                    Dim tmp = local.update_T_Account_License_Cloud(accountID, ls, result.Entities)
                                    thisApp.currentT_Account_License = tmp
                                    local.update_T_Account_License(tmp)
                                    Return Nothing
                                End Function, Nothing)

                        ' 利用履歴終了 = Now
                        Dim s = CType(sec.param, ShosekiList)
                        ' Passes the same account, user, shosekiID, year, month and UniqueKey that
                        ' openedPDF sent to the insert query, marking the end of that usage
                        ' record.
                        Dim nQueryNumeric = gs.UPDATE_T_RiyorirekiQuery(accountID, userID, _
                                                                    s.shosekiID, s.year, s.month, _
                                                                    sec.UniqueKey)
                        gs.Load(nQueryNumeric)

                    End If
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Nothing is done when all entries close; the hook just reports success.
    ''' </summary>
    Protected Overrides Function ALLclosedPDF() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Runs in two stages. First, each in-memory "web" row whose matching T_Shoseki file is not
    ''' running has its kubun2 set to "" and the list is saved locally. Second, when online, the
    ''' server rows for this user are compared with the local rows. Always returns True.
    ''' </summary>
    Friend Function clearWebLicense()
        Dim thisApp As App = CType(App.Current, App)

        Dim local As New H7_LocalData
        ' ToArray takes a fixed set of rows before the loop edits kubun2. The edited rows are the
        ' entity objects held in currentT_Account_License, so saving that list stores the changes.
        Dim source_web = thisApp.currentT_Account_License.Where(Function(itm) itm.kubun2 = "web").ToArray
        Dim sh_list = local.get_T_Shoseki(thisApp.IsLocalOfflineUser)

        Dim p As New Process
        If source_web.Count > 0 Then
            For Each lic In source_web

                ' A row is matched when its kubun equals shosekiID. A row with no matching
                ' T_Shoseki entry, or whose program is running, keeps "web".
                Dim shoseki = sh_list.Where(Function(itm) itm.shosekiID = lic.kubun)
                If shoseki.Count > 0 Then
                    If p.During_execution(shoseki.First.filename) = False Then
                        lic.kubun2 = ""
                    End If
                End If

            Next

            'ローカルDB更新
            local.update_T_Account_License(thisApp.currentT_Account_License)
        End If

        If thisApp.IsLocalOfflineUser = False AndAlso System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable = True Then
            Dim gs As New GS_DomainService2
            ' For each returned row, any local row with the same kubun but a different kubun2
            ' causes a server update with an empty kubun2. For example, server "A"/"web" against
            ' local "A"/"" sends one update for "A".
            Dim qAccLic = gs.GetT_Account_License_koyukeyQuery(thisApp.currentT_User.UniqueKey)
            gs.Load(qAccLic, _
                    Function(result As LoadOperation(Of T_Account_License)) As Object

                        Dim cnt = result.Entities.Count
                        If cnt < 1 Then
                            Return Nothing
                        End If

                        For Each itm In result.Entities
                            Dim lics = thisApp.currentT_Account_License.Where(Function(litm) litm.kubun = itm.kubun And _
                                                                                        litm.kubun2 <> itm.kubun2)
                            If lics.Count > 0 Then
                                '再読み込みするしかない、かつ　体験中に更新されてもダメだが・・
                                Dim q = gs.Update_T_Account_LicenseQuery(thisApp.AccountID, thisApp.currentT_User.userID, itm.kubun, "")
                                ' This inner callback does nothing, so returned rows are not
                                ' merged and the in-memory list stays as the first stage left it.
                                gs.Load(q, _
                                        Function(result2 As LoadOperation(Of T_Account_License))
                                            'Nop （同期では次の契約内容取得処理はここでやらない）
                                        End Function, Nothing)
                            End If
                        Next
                        Return Nothing
                    End Function, Nothing)
        End If

        Return True
    End Function

#Region "USB　auto kaijyo"

    ''' <summary>
    ''' Same check with mode 0.
    ''' </summary>
    Public Overloads Function USBcheck(ByVal shosekiKubun As String) As Boolean
        Return USBcheck(shosekiKubun, 0)
    End Function
    ''' <summary>
    ''' Only shosekiKubun keys present in dicInstallPath run the tool; any other key returns False.
    ''' Every call clears _ErrorMessage but not the stored account ID or password.
    ''' </summary>
    Public Overloads Function USBcheck(ByVal shosekiKubun As String, ByVal mode As Integer) As Boolean
        Dim thisApp As App = CType(App.Current, App)
        _ErrorMessage = ""
        Dim path As String
        Try
            ' The tool path is read from the registry through the WScript.Shell COM object. A
            ' failure is ignored and leaves path empty, so the default below applies.
            Dim sh As Object = AutomationFactory.CreateObject("WScript.Shell")
            path = sh.regread("HKEY_LOCAL_MACHINE\SOFTWARE\LANMEREX\CALPAC\FL\Path")
        Catch ex As Exception

        End Try

        Try
            Dim taikenResult As Boolean
            Dim kjCmd As SecurityPDF

            If thisApp.dicInstallPath.ContainsKey(shosekiKubun) = True Then
                ' A registry value naming a folder gets the exe name appended; a value that
                ' already names the exe is used as is.
                If String.IsNullOrWhiteSpace(path) Then path = "C:\Program Files\CalPac\FLCheck\FL_KidouCheck.exe"
                If path.Contains("FL_KidouCheck.exe") = False Then
                    path = IO.Path.Combine(path, "FL_KidouCheck.exe")
                End If

                ' The tool's argument is built from the key and mode, so shosekiKubun "X" with
                ' mode 1 gives "/X/1".
                kjCmd = New SecurityPDF(path, "", _
                                                 String.Format("/{0}/{1}", shosekiKubun, mode), _
                                                                    Nothing)
                If System.IO.File.Exists(path) = False Then
                    _ErrorMessage = "自動解除ツールFL_KidouCheck.exeがありません。"
                    Return False
                End If

                '通常チェック (usb (ツール化とスクリプト化))
                If USBCheckResultFileDelete() Then
                    ' Deleting any old result file first stops an earlier run's result from being
                    ' read as this run's. A failed delete or a failed launch returns False without
                    ' polling.
                    If kjCmd.openExe = False Then Return False
                Else
                    Return False
                End If
                ' The return value comes entirely from the result file the tool writes; mode sets
                ' how long to wait and how to read it.
                taikenResult = USB_ResultCheck(mode)
                Return taikenResult
            End If

            Return False

        Catch ex As Exception
            ' Exceptions return False and leave _ErrorMessage as it was.
            Return False
        End Try
    End Function
    Public ReadOnly Property accountID As String
        Get
            Return _accoutID
        End Get
    End Property
    Public ReadOnly Property [password] As String
        Get
            Return _password
        End Get
    End Property

    ''' <summary>
    ''' True only when both values captured from the result file are non-blank. They keep their
    ''' values between calls, so an old success can still show here.
    ''' </summary>
    Public ReadOnly Property IsAutoKaijoSuccess As Boolean
        Get
            If String.IsNullOrWhiteSpace(_accoutID) OrElse _
               String.IsNullOrWhiteSpace(_password) Then
                Return False
            End If
            Return True
        End Get
    End Property
    ''' <summary>
    ''' The only message set in this code is the one for a missing tool exe.
    ''' </summary>
    Public ReadOnly Property HasError As Boolean
        Get
            If String.IsNullOrEmpty(_ErrorMessage) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property ErrorMessage As String
        Get
            Return _ErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' FL_KidouCheckの実行時にappDataPath\FL_Result.txtを消しておくこと
    ''' </summary>
    Protected Function USB_ResultCheck() As Boolean
        ' Waits up to 60 seconds for the file, then up to 10 more for it to open. Content
        ' containing "true", in any case, returns True. Content with "false" and a ";" that splits
        ' into three or more parts stores parts 1 and 2 but still returns False. For example,
        ' "false;u1;pw" gives _accoutID "u1", _password "pw" and a result of False.
        Dim thisApp As App = CType(App.Current, App)
        Dim filepath = IO.Path.Combine(thisApp.appDataPath, "FL_Result.txt")
        Dim d As Date = Now
        Dim span As New TimeSpan(0)

        Try
            Dim objfile = AutomationFactory.CreateObject("Scripting.FileSystemObject")
            Try

                ' Polls every 100 ms by sleeping, which blocks the calling thread for the whole
                ' wait.
                Do Until objfile.FileExists(filepath) OrElse (span.TotalSeconds > 60)
                    System.Threading.Thread.Sleep(100)
                    span = Now - d
                Loop
                If objfile.FileExists(filepath) Then
                    d = Now
                    Dim isFileopened As Boolean = False
                    'フォルダー、ファイルに対して排他ロックをかけて、
                    'ファイルを使用している間にアクションが起こる操作を抑制するので使うことになった。
                    Do
                        System.Threading.Thread.Sleep(100)
                        Try
                            ' Open succeeds once no other process holds the file in a blocking
                            ' way, which is taken as the sign that the tool has finished writing.
                            Using fs As New IO.FileStream(filepath, IO.FileMode.Open)
                                isFileopened = True
                            End Using
                        Catch ex As Exception
                            isFileopened = False
                        End Try
                        span = Now - d
                    Loop Until isFileopened OrElse (span.TotalSeconds > 10)
                    If isFileopened = False Then Return False
                    Using fStream As New IO.FileStream(filepath, IO.FileMode.Open)
                        Dim Sreader As New IO.StreamReader(fStream)
                        Dim res As String = Sreader.ReadToEnd
                        ' "true" is tested first, so content containing both words returns True.
                        If res.ToLower.Contains("true") Then
                            USB_ResultCheck = True
                        ElseIf res.ToLower.Contains("false") AndAlso res.ToLower.Contains(";") Then
                            Dim arr = res.Split(";")
                            If arr.Length >= 3 Then
                                _accoutID = arr(1) : _password = arr(2)
                                USB_ResultCheck = False
                            Else
                                USB_ResultCheck = False
                            End If

                        Else
                            USB_ResultCheck = False
                        End If

                        Sreader.Close()
                        fStream.Close()
                    End Using
                Else
                    USB_ResultCheck = False
                End If

            Finally
                If objfile IsNot Nothing Then
                    CType(objfile, IDisposable).Dispose()
                End If
            End Try
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' FL_KidouCheckの実行時にappDataPath\FL_Result.txtを消しておくこと
    ''' </summary>
    ''' <param name="mode">0:通常チェック,1:自動解除チェック</param>
    Protected Function USB_ResultCheck(ByVal mode As Integer) As Boolean
        ' Mode 1 waits 120 seconds instead of 60, and the same limit also applies to the retries
        ' on opening the file. Any other mode still polls the file but returns False.
        Dim thisApp As App = CType(App.Current, App)
        Dim filepath = IO.Path.Combine(thisApp.appDataPath, "FL_Result.txt")
        Dim d As Date = Now
        Dim span As New TimeSpan(0)
        Dim wait_seconds As Double = 60
        If mode = 1 Then
            wait_seconds = 120
        End If

        Try
            Dim objfile = AutomationFactory.CreateObject("Scripting.FileSystemObject")
            Try

                Do Until objfile.FileExists(filepath) OrElse (span.TotalSeconds > wait_seconds)
                    System.Threading.Thread.Sleep(100)
                    span = Now - d
                Loop
                If objfile.FileExists(filepath) Then
                    d = Now
                    Dim isFileopened As Boolean = False
                    'フォルダー、ファイルに対して排他ロックをかけて、
                    'ファイルを使用している間にアクションが起こる操作を抑制するので使うことになった。
                    Do
                        System.Threading.Thread.Sleep(100)
                        Try
                            Using fs As New IO.FileStream(filepath, IO.FileMode.Open)
                                isFileopened = True
                                fs.Close()
                            End Using
                        Catch ex As Exception
                            isFileopened = False
                        End Try
                        span = Now - d
                    Loop Until isFileopened OrElse (span.TotalSeconds > wait_seconds)
                    ' The exception is caught by the outer Catch, so the caller only sees False
                    ' and no message is stored.
                    If isFileopened = False Then Throw New IO.IOException(filepath & "は開くことができません。別プロセスで起動中の可能性があります。")
                    Using fStream As New IO.FileStream(filepath, IO.FileMode.Open)
                        Dim Sreader As New IO.StreamReader(fStream)
                        Dim res As String = Sreader.ReadToEnd
                        Select Case mode
                            Case 0
                                ' Mode 0 only checks for "true"; the stored account and password
                                ' are not touched.
                                If res.ToLower.Contains("true") Then
                                    USB_ResultCheck = True
                                Else
                                    USB_ResultCheck = False
                                End If
                            Case 1
                                ' "false" anywhere decides False before any split. Otherwise the
                                ' first two parts become the account and password, and the result
                                ' is IsAutoKaijoSuccess. For example, "u1;pw" returns True, while
                                ' "u1;" leaves a blank password and returns False.
                                If res.ToLower.Contains("false") Then
                                    USB_ResultCheck = False
                                ElseIf res.ToLower.Contains(";") Then
                                    Dim arr = res.Split(";")
                                    If arr.Length >= 2 Then
                                        _accoutID = arr(0) : _password = arr(1)
                                        USB_ResultCheck = IsAutoKaijoSuccess
                                    Else
                                        USB_ResultCheck = False
                                    End If
                                Else
                                    USB_ResultCheck = False
                                End If
                            Case Else
                                USB_ResultCheck = False
                        End Select
                        Sreader.Close()
                        fStream.Close()
                    End Using
                Else
                    USB_ResultCheck = False
                End If

            Finally
                If objfile IsNot Nothing Then
                    CType(objfile, IDisposable).Dispose()
                End If
            End Try
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' FL_KidouCheck.exe起動前にFL_Result.txtを消しておく理由：
    ''' FL_KidouCheck.exeが起動し結果をFL_Result.txtに書き込んだあと、フルスクリーンにはならずに
    ''' 製品がフォーカスを持ってる場合があります。
    ''' </summary>
    Protected Function USBCheckResultFileDelete() As Boolean
        ' Returns True whether the file was deleted or was never there; False comes only from an
        ' exception, such as the COM object failing to create or the delete failing.
        Dim thisApp As App = CType(App.Current, App)
        Dim filepath = IO.Path.Combine(thisApp.appDataPath, "FL_Result.txt")
        Dim d As Date = Now
        Dim span As New TimeSpan(0)

        Try
            Dim objfile = AutomationFactory.CreateObject("Scripting.FileSystemObject")
            Try

                If objfile.FileExists(filepath) Then
                    System.IO.File.Delete(filepath)
                    USBCheckResultFileDelete = True
                Else
                    USBCheckResultFileDelete = True
                End If

            Finally
                If objfile IsNot Nothing Then
                    CType(objfile, IDisposable).Dispose()
                End If
            End Try
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Class
