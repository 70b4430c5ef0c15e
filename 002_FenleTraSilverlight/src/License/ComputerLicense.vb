' Builds, checks, stores and removes a per-computer identification key. The key is the first BIOS
' serial number and first processor family read over WMI, followed by a 14-character
' yyyyMMddHHmmss timestamp. checkKoyuKey accepts a key when the part before the timestamp ends
' with the serial read now. Where the key lives depends on _KoyuKeySavePath: empty selects
' Silverlight isolated application settings, otherwise an XML file named __LocalSettings in that
' folder. saveKoyukeyPath and getKoyukeyPath keep a chosen folder in an XML file under
' _appDataPath. Both public fields must be set before other calls, since every file path is
' derived from them.
Imports System.IO, System.IO.IsolatedStorage
Imports System.Windows.Controls.Data
Imports System.Windows
Imports System.Xml.Linq
Imports System.Runtime.InteropServices.Automation
Namespace License


    ''' <summary>
    ''' コンピュータ固有の識別キーを生成(存在のケース 違うかもしれない）
    ''' 既に固有の識別キーが登録されていないか確認し、固有の識別キーが存在する場合はそれをそのまま使用
    ''' 固有の識別キーが既に存在している場合、本当にそのままに使用してよいかは体制、バージョンごと話が違う。
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Public Class ComputerLicense

        ''' <summary>保存先が外部ストレージのキーパス</summary>
        Public _KoyuKeySavePath As String = ""
        ''' <summary>保存先が外部ストレージのキーパス(アプリデータパス)</summary>
        Public _appDataPath As String = ""
        ''' <summary>
        ''' コンピュータの固有の識別キーを生成
        ''' 返り値：[シリアル番号]yyyyMMddHHmmss
        ''' </summary>
        ''' <returns></returns>
        Public Function getKoyuKey() As String
            ' A freshly built key is only returned, not saved here; storing it takes a separate
            ' entryComputer call.
            Dim strComputerSerialNumber As String = ""

            ' With no external folder a new key is always generated; the isolated-settings copy
            ' written by entryComputer is not read back.
            If _KoyuKeySavePath = "" Then

                ' The serial lookup is tried up to three times, stopping at the first non-empty
                ' result.
                strComputerSerialNumber = getComputerSerialNumber()
                If strComputerSerialNumber = "" Then
                    strComputerSerialNumber = getComputerSerialNumber()
                    If strComputerSerialNumber = "" Then
                        strComputerSerialNumber = getComputerSerialNumber()
                    End If
                End If
                If strComputerSerialNumber = "" Then
                    Return ""
                Else

                    ' Example: serial part ABC6 plus the 14 timestamp characters gives an
                    ' 18-character key, which checkKoyuKey cuts back to 18 - 14 = 4 characters.
                    strComputerSerialNumber = strComputerSerialNumber & Now.ToString("yyyyMMddHHmmss")
                    '「シリアル番号」&「yyyyMMddHHmmss」を返り値にする
                End If
            Else
                '既存キーの存在をチェック 外部ストレージに保存されたものを返り値にする 
                strComputerSerialNumber = getKoyukeyFile()

                ' Empty here covers a missing file, unreadable XML or a missing koyukey value;
                ' each falls back to a new key with the same three-try rule.
                If strComputerSerialNumber = "" Then
                    strComputerSerialNumber = getComputerSerialNumber()
                    If strComputerSerialNumber = "" Then
                        strComputerSerialNumber = getComputerSerialNumber()
                        If strComputerSerialNumber = "" Then
                            strComputerSerialNumber = getComputerSerialNumber()
                        End If
                    End If
                    If strComputerSerialNumber = "" Then
                        Return ""
                    Else

                        strComputerSerialNumber = strComputerSerialNumber & Now.ToString("yyyyMMddHHmmss")
                        '「シリアル番号」&「yyyyMMddHHmmss」を返り値にする
                    End If
                Else
                    ' A stored key whose serial part no longer matches this machine yields an
                    ' empty string, the same result as a failed serial lookup.
                    Dim isAllow As Boolean = checkKoyuKey(strComputerSerialNumber)
                    If isAllow = False Then
                        'エラー処理として利用機器解除？
                        strComputerSerialNumber = ""
                    End If
                End If

            End If

            Return strComputerSerialNumber

        End Function

        ''' <summary>
        ''' コンピュータ名を返す
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetComputerName() As String

            Try

                'コンピュータ名を取得する
                Dim compName As String = ""
                ' Any failure, including automation being unavailable, yields an empty string
                ' instead of an exception.
                Dim wshShell = AutomationFactory.CreateObject("WScript.Network")
                compName = wshShell.ComputerName
                wshShell = Nothing

                Return compName
            Catch ex As Exception
                Return ""
            End Try

        End Function

        ''' <summary>
        ''' 外部ストレージに保存された固有キーを取得する。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function getKoyukeyFile() As String
            Dim retKoyukey As String = ""
            ' The same fixed file name is used by saveKoyukeyFile and deleteComputer, so all three
            ' must change together.
            Dim strFilePath As String = Path.Combine(_KoyuKeySavePath, "__LocalSettings")
            If File.Exists(strFilePath) = True Then
                Try

                    '' XMLファイルをロードする
                    Dim XmlDoc As XDocument

                    Using fsSource As New FileStream(strFilePath, FileMode.Open)
                        XmlDoc = XDocument.Load(fsSource)
                        fsSource.Close()
                    End Using

                    '固有キーの格納されているノードを読み出す
                    retKoyukey = (From query In XmlDoc.Elements("root").Elements("koyukey").Attributes("value") Select query).First.Value

                Catch ex As Exception
                    ' Reached for unreadable XML and for a file without a root/koyukey value
                    ' attribute, where First throws; the result then stays empty.
                    MessageBox.Show(ex.ToString, "固有キー取得失敗", MessageBoxButton.OK)
                End Try
            Else
                'そのまま返る。 
            End If
            Return retKoyukey
        End Function


        ''' <summary>
        ''' 固有キーを外部ストレージに保存する
        ''' </summary>
        ''' <param name="koyukey">コンピュータ固有キー</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function saveKoyukeyFile(ByVal koyukey As String) As Boolean
            ' Writes a root element holding one koyukey element whose value attribute is the key,
            ' the exact shape getKoyukeyFile queries.
            Dim bSave As Boolean = False
            Dim log As New Log

            Try

                Dim element As XElement
                '保存するXMLオブジェクトを作成する(XML全体を表すXDocumentを作成)
                Dim XmlDoc As New XDocument()
                'ルート要素を作成
                Dim root1 As New XElement("root")
                '子どもを作成("koyukey"要素)
                element = New XElement("koyukey")
                '属性の作成（valueという名前で固有キーを値に持つ属性）
                element.Add(New XAttribute("value", koyukey))
                'ルート要素の子どもに、作成した要素を加える
                root1.Add(element)
                'ソースXML（XDocumentオブジェクト）のElementプロパティに、作成したルート要素を加える
                XmlDoc.Add(root1) '←ルート要素を加えるタイミングはいつでもOK。


                log.saveLog("xDoc準備完了。" & _KoyuKeySavePath & "への保存実行。")


                ' FileMode.Create replaces any existing file, so registering again overwrites the
                ' earlier key instead of adding a second element.
                Using fsSource As New FileStream(Path.Combine(_KoyuKeySavePath, "__LocalSettings"), FileMode.Create)
                    'XMLデータをファイルに保存
                    XmlDoc.Save(fsSource)
                    fsSource.Close()
                End Using

                log.saveLog(_KoyuKeySavePath & "へのxDoc保存成功。")
                ' True only after Save returns without an exception; any failure is logged, shown
                ' and reported as False.
                bSave = True
            Catch ex As Exception

                log.saveLog("固有キー「" & koyukey & "」の保存失敗。 エラー内容：" & ex.Message.ToString)
                MessageBox.Show(ex.ToString, "固有キー保存失敗", MessageBoxButton.OK)
            End Try

            Return bSave
        End Function

        ''' <summary>
        ''' 固有キーのパスを外部ストレージに保存する
        ''' </summary>
        ''' <param name="selectedPath">選択されたパス</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function saveKoyukeyPath(ByVal selectedPath As String) As Boolean
            Dim ret As Boolean = False
            Dim element As XElement
            '保存するXMLオブジェクトを作成する(XML全体を表すXDocumentを作成)
            Dim XmlDoc As New XDocument()
            'ルート要素を作成
            Dim root1 As New XElement("root")
            '子どもを作成("koyukeyPath"要素)
            element = New XElement("koyukeyPath")
            '属性の作成（valueという名前で選択されたパスを値に持つ属性）
            element.Add(New XAttribute("value", selectedPath))
            'ルート要素の子どもに、作成した要素を加える
            root1.Add(element)
            'ソースXML（XDocumentオブジェクト）のElementプロパティに、作成したルート要素を加える
            XmlDoc.Add(root1) '←ルート要素を加えるタイミングはいつでもOK。

            Try
                ' Stored as a root/koyukeyPath value attribute in __koyukeyPath under
                ' _appDataPath, overwriting any earlier choice; getKoyukeyPath reads this shape
                ' back.
                Using fsSource As New FileStream(Path.Combine(_appDataPath, "__koyukeyPath"), FileMode.Create)
                    'XMLデータをファイルに保存
                    XmlDoc.Save(fsSource)
                    fsSource.Close()
                End Using
                ret = True
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "固有キーのパス保存失敗", MessageBoxButton.OK)
            End Try
            Return ret
        End Function

        ''' <summary>
        ''' 外部ストレージに保存された固有キーのパスを取得する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function getKoyukeyPath() As String
            Dim retKoyukeyPath As String = ""
            Dim strFilePath As String = Path.Combine(_appDataPath, "__koyukeyPath")
            If File.Exists(strFilePath) = True Then
                Try
                    '' XMLファイルをロードする
                    Dim XmlDoc As XDocument
                    Using fsSource As New FileStream(strFilePath, FileMode.Open)
                        XmlDoc = XDocument.Load(fsSource)
                        fsSource.Close()
                    End Using

                    ' A missing element or attribute makes First throw, so the caller gets an
                    ' empty string, as for a missing file, but after a message box.
                    retKoyukeyPath = (From query In XmlDoc.Elements("root").Elements("koyukeyPath").Attributes("value") Select query).First.Value

                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "固有キーのパス取得失敗", MessageBoxButton.OK)
                End Try

            End If
            Return retKoyukeyPath
        End Function

        ''' <summary>
        ''' コンピュータ固有キー 照合
        ''' </summary>
        ''' <param name="KoyuKey">コンピュータ固有キー</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function checkKoyuKey(ByVal KoyuKey As String) As Boolean

            Try

                ' The serial is read fresh, so the check fails whenever the BIOS serial or
                ' processor family read now differs from the one inside the key.
                Dim strComputerSerialNumber As String = getComputerSerialNumber()
                If strComputerSerialNumber = "" Then
                    Return False
                End If

                ' A key of 14 characters or fewer has no serial part and is rejected; longer keys
                ' drop their last 14 characters, the timestamp, before comparison.
                If KoyuKey.Length > "yyyyMMddHHmmss".Length Then
                    Dim KoyuKet As String = KoyuKey.Substring(0, KoyuKey.Length - "yyyyMMddHHmmss".Length)

                    ' EndsWith, not equality: a serial part XABC6 passes against a current serial
                    ' ABC6, while ABC7 fails.
                    Return KoyuKet.EndsWith(strComputerSerialNumber)
                Else
                    Return False
                End If
            Catch ex As Exception

                MessageBox.Show(ex.ToString, "コンピュータ固有キー 照合失敗", MessageBoxButton.OK)
                Dim log As New Log
                log.saveLog("コンピュータ固有キー 照合失敗:" & ex.ToString)
            End Try
            ' Only the exception path reaches this line, after the error has been shown and
            ' logged.
            Return False
        End Function

        ''' <summary>
        ''' コンピュターのシリアルナンバーを取得します
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function getComputerSerialNumber() As String
            Dim strSerial As String = ""


            ' The message box appears on every call, so getKoyuKey's three attempts can show it
            ' three times.
            If AutomationFactory.IsAvailable = False Then
                MessageBox.Show("実行権限が不足しています。")

                Return ""
            End If

            Try
                ' ConnectServer with no arguments connects to the local machine's default WMI
                ' namespace.
                Dim objLocator = AutomationFactory.CreateObject("WbemScripting.SWbemLocator")
                Dim objService = objLocator.ConnectServer()
                Dim objCollection = objService.ExecQuery("Select * From Win32_BIOS ")


                ' Exit For keeps only the first BIOS instance; its SerialNumber comes first in the
                ' result.
                For Each BiosObject In objCollection
                    strSerial &= BiosObject.SerialNumber
                    Exit For
                Next

                ' The first processor's Family value is appended after the serial, so serial ABC
                ' with family 198 gives ABC198.
                objCollection = objService.ExecQuery("Select * From Win32_Processor ")
                For Each processObject In objCollection
                    strSerial &= processObject.Family
                    Exit For
                Next

            Catch ex As Exception

                ' Whatever was appended before the exception is still returned, so the result may
                ' be partial as well as empty.
                MessageBox.Show(ex.ToString, "シリアル番号取得失敗", MessageBoxButton.OK)

                Dim log As New Log
                log.saveLog("シリアル番号取得失敗:" & ex.ToString)
            End Try

            Return strSerial
        End Function

        ''' <summary>
        ''' コンピュータの登録処理
        ''' </summary>
        ''' <param name="koyukey">コンピュータ固有キー</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function entryComputer(ByVal koyukey As String) As Boolean
            Dim bSave As Boolean = False
            Dim log As New Log
            ' Empty _KoyuKeySavePath selects isolated application settings under the name koyukey;
            ' otherwise the key goes to the XML file through saveKoyukeyFile.
            If _KoyuKeySavePath = "" Then
                log.saveLog("固有キー：" & koyukey & " で、Silverlight領域へ保存実行。_KoyuKeySavePath=" & _KoyuKeySavePath)
                Dim s As IsolatedStorageSettings = IsolatedStorageSettings.ApplicationSettings

                Try
                    ' Remove then Add replaces an existing value, because Add throws
                    ' ArgumentException for a key already present.
                    Dim obj = (From o In s.Keys Where o = "koyukey").FirstOrDefault
                    If obj Is Nothing Then
                        s.Add("koyukey", koyukey)
                        log.saveLog("固有キーをSilverlight領域へ保存完了")
                    Else

                        s.Remove("koyukey")
                        s.Add("koyukey", koyukey)
                        log.saveLog("固有キーをSilverlight領域へ更新完了")
                    End If
                    ' Save persists the settings; only ArgumentException is caught here, so other
                    ' exceptions from Save reach the caller.
                    s.Save()
                    bSave = True

                    log.saveLog("固有キー：" & koyukey & " で、Silverlight領域へ保存成功。")
                Catch ex As ArgumentException

                    log.saveLog("Silverlight領域への固有キーの保存に失敗しました。 エラー内容：" & ex.Message.ToString)
                End Try
            Else
                '保存先指定ありなら外部ストレージへ 

                log.saveLog("固有キー：" & koyukey & " で、" & _KoyuKeySavePath & "へ保存実行。")
                ' The return value is saveKoyukeyFile's result, which has already shown and logged
                ' its own failure.
                bSave = saveKoyukeyFile(koyukey)
                log.saveLog("固有キー：" & koyukey & " で、" & _KoyuKeySavePath & "へ保存成功。")
            End If

            Return bSave
        End Function

        ''' <summary>
        ''' 登録済みコンピュータの登録を解除する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function deleteComputer() As Boolean

            Dim blnFinal As Boolean = False

            ' Only the external __LocalSettings file is removed; a key held in isolated settings
            ' is left as it is.
            Dim strFilePath As String = Path.Combine(_KoyuKeySavePath, "__LocalSettings")

            Using fso As Object = AutomationFactory.CreateObject("Scripting.FileSystemObject")

                'ファイルの存在チェック
                If fso.FileExists(strFilePath) Then

                    Try
                        fso.DeleteFile(strFilePath)
                    Catch ex As Exception
                        MessageBox.Show("利用機器解除失敗" & vbCrLf & ex.ToString)
                    End Try
                    ' blnFinal is set after the Try whether or not DeleteFile succeeded, so it
                    ' tracks whether the file existed; no file gives False.
                    blnFinal = True

                End If
            End Using


            Return blnFinal

        End Function

    End Class
End Namespace
