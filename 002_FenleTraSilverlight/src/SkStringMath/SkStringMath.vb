' Formats dates and numbers, rounds values, checks text against a list of forbidden characters,
' and substitutes characters and tags. The Function_ methods all take the same inputs: strSyori
' names the operation, and the arguments arrive as strings in strHikisu. Each argument is parsed
' with Val, CDate or CSng, and each result is returned as text. The padded StrSuti overload
' formats through the two-argument overload. The one-argument XmlKinshiMojiChikan passes a fixed
' character map to the three-argument overload. The class keeps no fields, so calls do not depend
' on each other.
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Text
Imports System.Windows 'MessageBoxオブジェクト
Imports System.Globalization 'ja-JP和暦

#Region "文字処理"
Namespace SkStringMath
''' <summary>
''' Every member is an instance method, yet none reads instance state, so the result depends only on
''' the arguments.
''' </summary>
Public Class SkStringMath
    Public Const ClassId As String = "f28b1125-98ef-4b22-a087-fa2e451d51cc"
    Public Const InterfaceId As String = "a8b47fda-de7f-4c78-8a47-26764ca5f4d3"
    Public Const EventsId As String = "ca0ee2f3-d027-4f99-8f48-8789c1034b42"

#Region "INTERFACE"

#Region "Date_Time"
    ''' <summary>
    ''' 日付文字列に書式を適用する
    ''' </summary>
    ''' <param name="strFormat"></param>
    ''' <param name="strMojiretu"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Date_Time(ByVal strFormat As String, ByVal strMojiretu As String) As String
        Try
            ' Only a format starting with g or G switches to the Japanese calendar, which yields
            ' era names and era-relative years. Any other format is applied with the current
            ' culture and its calendar.
            If LCase(Left(strFormat, 1)) = "g" Then
                Dim jpCalendar As New JapaneseCalendar
                ' The CultureInfo is created on each call, so its DateTimeFormatInfo is writable
                ' and setting its Calendar changes no shared culture data.
                Dim dtfi As DateTimeFormatInfo = New CultureInfo("ja-JP").DateTimeFormat 'Microsoft\Silverlight\v2.0\Libraries\Client\mscorlib.dll 
                '日付書式設定１ 
                dtfi.Calendar = jpCalendar
                ' CDate parses strMojiretu with the current culture. Text it cannot parse raises
                ' InvalidCastException, and the Catch rethrows it unchanged.
                Return CDate(strMojiretu).ToString(strFormat, dtfi)
            Else
                Return CDate(strMojiretu).ToString(strFormat)
            End If
        Catch
            Throw
        End Try
    End Function

#End Region

#Region "StrSuti"
    ''' <summary>
    ''' String.Format と PADLEFT 
    ''' </summary>
    ''' <param name="strFormat"></param>
    ''' <param name="objectSuti"></param>
    ''' <param name="intLen"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function StrSuti(ByVal strFormat As String, ByVal objectSuti As Object, ByVal intLen As Integer) As String
        ' The value is formatted first and then right-aligned by prefixing intLen spaces and
        ' keeping the rightmost intLen characters. Example: "12" with intLen 5 gives three spaces
        ' followed by 12.
        Dim str As String = StrSuti(strFormat, objectSuti)
        If Len(str) <= intLen Then
            Return Right(Space(intLen) & str, intLen)
        Else
            ' A result longer than intLen is not truncated; this fixed text comes back instead, so
            ' callers have to test for it.
            Return "文字列長Err"
        End If
    End Function


    ''' <summary>
    ''' 数字を整形表示文字列に変換する
    ''' </summary>
    ''' <param name="strFormat"></param>
    ''' <param name="objectSuti"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function StrSuti(ByVal strFormat As String, ByVal objectSuti As Object) As String
        Try
            ' InStr returns a position, and any non-zero position counts as True. A format
            ' containing 円 anywhere therefore takes the currency branch, and the rest of that
            ' format is ignored.
            If InStr(strFormat, "円") Then
                Dim nfi As NumberFormatInfo = New CultureInfo("ja-JP").NumberFormat
                nfi.CurrencySymbol = "円"
                ' Pattern 1 places the symbol after the number with no space. With the ja-JP
                ' default of zero currency decimals, 1234 becomes 1,234円.
                nfi.CurrencyPositivePattern = 1
                Return CDec(objectSuti).ToString("C", nfi)
            Else
                ' Standard D formats accept only integers, so the value goes through CInt first,
                ' which rounds half to even. Example: D5 on 42 gives 00042.
                If Left(UCase(strFormat), 1) = "D" Then
                    Return CInt(objectSuti).ToString(strFormat)
                Else
                    ' Any other format is used as a composite format string with the value as
                    ' argument zero. Val reads only a leading numeric part, so text that is not
                    ' numeric formats as 0.
                    Return String.Format(strFormat, Val(objectSuti))
                End If

            End If
        Catch
            Throw
        End Try
    End Function
#End Region

#Region "数字処理"
    ''' <summary>
    ''' 指定の桁数で四捨五入等の処理をする
    ''' </summary>
    ''' <param name="strSyori"></param>
    ''' <param name="intketa"></param>
    ''' <param name="objectSuti"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HasuSyori(ByVal strSyori As String, _
                            ByVal intketa As Integer, _
                            ByVal objectSuti As Object) As Object
        Try
            ' Scaling by 10 to the power intketa makes rounding to a whole number act on the
            ' intketa-th decimal place, and a negative intketa acts on tens, hundreds and so on.
            ' Example: 1.234 with intketa 2 becomes 123.4.
            objectSuti = objectSuti * 10 ^ (intketa)  '四捨五入の計算をするために、小数点の有効位置を指定の桁数分ずらす
            Select Case strSyori
                Case "四捨五入"
                    Debugger.Break()
                Case "JIS四捨五入"
                    Debugger.Break()
                Case "切り捨て"
                    ' Floor moves toward negative infinity, so 123.4 gives 123 and -123.4 gives
                    ' -124.
                    objectSuti = Floor(Val(objectSuti))
                Case "切り上げ"
                    ' Ceiling moves toward positive infinity, so 123.4 gives 124 and -123.4 gives
                    ' -123.
                    objectSuti = Ceiling(Val(objectSuti))
                Case "JIS切り捨て"
                    ' Applying Floor to the magnitude and then restoring the sign truncates toward
                    ' zero. -123.4 gives -123, where the plain floor branch gives -124.
                    objectSuti = Floor(Abs(Val(objectSuti))) * Sign(Val(objectSuti))
                Case "JIS切り上げ"
                    ' Applying Ceiling to the magnitude rounds away from zero, so -123.4 gives
                    ' -124.
                    objectSuti = Ceiling(Abs(Val(objectSuti))) * Sign(Val(objectSuti))
            End Select
            ' Dividing by the same power reverses the shift, so 123 becomes 1.23 for intketa 2. A
            ' strSyori matching no case returns the input value, apart from floating-point error.
            Return objectSuti / 10 ^ (intketa)    '最後に戻した小数点を指定の位置に戻す
        Catch
            Throw
        End Try
    End Function
#End Region


#Region "禁則文字チェック"
    ''' <summary>
    ''' 禁則文字チェック
    ''' </summary>
    ''' <param name="strTxt"></param>
    ''' <param name="strPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ProhibitCheck(ByVal strTxt As String, ByVal strPath As String) As Boolean
        Try
            ProhibitCheck = False
            Dim strProhibit As String = Nothing
            Dim lngCheck_i As Long
            Dim strMoji As String
            ' The whole file is read as Shift_JIS and treated as one set of forbidden characters,
            ' so any line breaks in the file also count as forbidden. A path that cannot be opened
            ' raises an exception through the rethrow.
            Using sr As StreamReader = New StreamReader(strPath, Encoding.GetEncoding("shift_jis"))
                strProhibit = sr.ReadToEnd
            End Using
            ' An empty file leaves the result False for any text.
            If Len(strProhibit) > 0 Then
                ' Each character of strTxt is searched for in the file text, and the first hit
                ' stops the scan with True. An empty strTxt gives False.
                For lngCheck_i = 1 To Len(strTxt)
                    strMoji = Mid(strTxt, lngCheck_i, 1)
                    If InStr(strProhibit, strMoji) > 0 Then
                        ProhibitCheck = True
                        Exit For
                    End If
                Next
            End If
            Return ProhibitCheck
        Catch
            Throw
        End Try
    End Function

#End Region

#Region "Tag_MojiChikan"
    ''' <summary>
    ''' Tag_MojiChikan
    ''' </summary>
    ''' <param name="strMojiretu">混入文字列</param>
    ''' <param name="strOrg">オリジナル</param>
    ''' <param name="strDest">代替え</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Tag_MojiChikan(ByVal strMojiretu As String, _
                                    ByVal strOrg As String, ByVal strDest As String) As String
        ' The function's own return variable is the working text. Each replacement shortens it,
        ' and Len is re-read as the loop bound on every pass.
        Tag_MojiChikan = strMojiretu

        Dim strMoji As String = ""
        Dim posStart As Integer = 0
        Dim posEnd As Integer = 1
        ' Spaces are removed from the pattern. Text characters are lowercased before they are
        ' compared, so matching ignores case only when strOrg is written in lower case.
        strOrg = Replace(strOrg, " ", "")
        If (Left(strOrg, 1) = "<" And Right(strOrg, 1) = ">") = False Then Debugger.Break()
        Do While posEnd <= Len(Tag_MojiChikan)
            ' A character equal to the pattern's first character starts a new candidate here,
            ' replacing any candidate still open.
            If Mid(Tag_MojiChikan, posEnd, 1) = Left(strOrg, 1) Then
                strMoji = Left(strOrg, 1)
                posStart = posEnd
            End If
            If posStart > 0 Then
                ' The pattern's inner characters are treated as a set. A text character found
                ' anywhere in it is appended, and other characters are skipped without ending the
                ' candidate, so a space inside the tag in the text does not prevent a match.
                If InStr(Mid(strOrg, 2, Len(strOrg) - 2), LCase(Mid(Tag_MojiChikan, posEnd, 1))) Then
                    strMoji &= LCase(Mid(Tag_MojiChikan, posEnd, 1))
                End If
            End If

            'オリジナル文字列と一致したら、全ての文字と一致してる場合代替をする
            If Mid(Tag_MojiChikan, posEnd, 1) = Right(strOrg, 1) Then
                ' The collected text must equal the pattern without its closing character.
                ' Example: in a<BR>b with pattern <br>, the characters gathered up to the > spell
                ' <br, so the tag matches and the text becomes a, CRLF, b.
                If strMoji = Left(strOrg, Len(strOrg) - 1) Then
                    ' The whole span from the opening character through the closing character
                    ' becomes one CRLF.
                    Tag_MojiChikan = Mid(Tag_MojiChikan, 1, posStart - 1) & vbCrLf & Mid(Tag_MojiChikan, posEnd + 1)
                End If
                strMoji = ""
                ' After a candidate ends, scanning resumes one position after its start. After a
                ' replacement, that position holds the line feed of the inserted CRLF.
                If posStart > 0 Then
                    posEnd = posStart + 1
                    posStart = 0
                Else
                    ' A closing character with no candidate open is simply passed over.
                    posEnd += 1
                End If
            Else
                posEnd += 1
            End If
        Loop
    End Function
#End Region

#Region "XML禁止文字チェック"
    ''' <summary>
    ''' XML禁止文字チェック
    ''' </summary>
    ''' <param name="strMojiretu"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' ,:=\/  ＜禁則:strKinshiMoji＞
    ''' ，：＝￥／＜代替え:strChikanMoj＞
    ''' </remarks>
    Public Overloads Function XmlKinshiMojiChikan(ByRef strMojiretu As String, _
                                          ByVal strKinshiMoji As String, _
                                          ByVal strChikanMoji As String) As String
        ' The two strings are parallel maps: the i-th character of strKinshiMoji is replaced with
        ' the i-th character of strChikanMoji.
        If strKinshiMoji.Length <> strChikanMoji.Length Then Debugger.Break()
        For i As Integer = 1 To strKinshiMoji.Length
            ' Replacements run one after another over the whole string, so a substitute that also
            ' appears later in strKinshiMoji is replaced again. strMojiretu is ByRef, so the
            ' caller's variable changes as well.
            strMojiretu = Replace(strMojiretu, Mid(strKinshiMoji, i, 1), Mid(strChikanMoji, i, 1))
        Next
        Return strMojiretu
    End Function

    Public Overloads Function XmlKinshiMojiChikan(ByRef strMojiretu As String) As String
        ' Each ASCII mark maps to the full-width form at the same position, for example a comma to
        ' a full-width comma.
        Dim strKinshiMoji As String = ",;:=\/"
        Dim strChikanMoji As String = "，；：＝￥／"
        ' The return value can be dropped because the ByRef argument already carries the result
        ' back to strMojiretu.
        XmlKinshiMojiChikan(strMojiretu, strKinshiMoji, strChikanMoji)
        Return strMojiretu
    End Function

#End Region

#End Region

#Region "SUB/FUNCTION"

#Region "関数:集計 "
    ''' <summary>
    ''' 関数:集計(Max,Min,Ave)
    ''' </summary>
    ''' <param name="strSyori"></param>
    ''' <param name="strHikisu"></param>
    ''' <param name="intHikisu"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Function_Syukei(ByVal strSyori As String, _
                                    ByRef strHikisu() As String, _
                                    ByVal intHikisu As Integer, _
                                    Optional ByVal strType As String = "文字") As String
        Dim i As Integer
        Dim strReturn As String = ""
        Dim strSyukei As String = ""
        ' strSyori selects max, min, ave or sum, and any other value returns an empty string. Only
        ' the first intHikisu entries of strHikisu are read.
        Select Case strSyori
            Case "max"
                For i = 0 To intHikisu - 1
                    ' strType chooses the comparison: 文字 compares strings, 日付 compares parsed
                    ' dates, and any other value compares Val numbers.
                    Select Case strType
                        Case "文字"
                            ' An empty running result means nothing has been taken yet, so an
                            ' empty entry is passed over in effect. Example with numbers: "", "5",
                            ' "12" gives 12.
                            If Len(strReturn) = 0 Then
                                strReturn = strHikisu(i)
                            Else
                                ' Strings compare character by character, so "9" ranks above "10".
                                If strHikisu(i) > strReturn Then
                                    strReturn = strHikisu(i)
                                End If
                            End If
                        ' Here a non-empty entry that CDate cannot parse throws.
                        Case "日付"
                            If Len(strReturn) = 0 Then
                                strReturn = strHikisu(i)
                            Else
                                ' Dates compare as dates; an empty entry ranks lowest, as Val's 0 did.
                                If Len(strHikisu(i)) <> 0 AndAlso CDate(strHikisu(i)) > CDate(strReturn) Then
                                    strReturn = strHikisu(i)
                                End If
                            End If
                        Case Else
                            If Len(strReturn) = 0 Then
                                strReturn = strHikisu(i)
                            Else
                                ' Val reads leading digits, so "12abc" counts as 12 and plain text
                                ' counts as 0.
                                If Val(strHikisu(i)) > Val(strReturn) Then
                                    strReturn = strHikisu(i)
                                End If
                            End If
                    End Select
                Next
                If Len(strReturn) <> 0 Then
                    strSyukei = strReturn
                End If

            Case "min"
                For i = 0 To intHikisu - 1
                    Select Case strType
                        Case "文字"
                            If Len(strReturn) = 0 Then
                                strReturn = strHikisu(i)
                            Else
                                If strHikisu(i) < strReturn Then
                                    strReturn = strHikisu(i)
                                End If
                            End If
                        Case "日付"
                            If Len(strReturn) = 0 Then
                                strReturn = strHikisu(i)
                            Else
                                ' An empty entry replaces the running minimum here, so the next
                                ' entry is then taken without comparison.
                                If Len(strHikisu(i)) = 0 OrElse CDate(strHikisu(i)) < CDate(strReturn) Then
                                    strReturn = strHikisu(i)
                                End If
                            End If
                        Case Else
                            If Len(strReturn) = 0 Then
                                strReturn = strHikisu(i)
                            Else
                                If Val(strHikisu(i)) < Val(strReturn) Then
                                    strReturn = strHikisu(i)
                                End If
                            End If
                    End Select
                Next
                If Len(strReturn) <> 0 Then
                    strSyukei = strReturn
                End If
            Case "ave"
                For i = 0 To intHikisu - 1
                    ' The running total is kept as text. It is re-formatted after each addition
                    ' and read back with Val on the next pass.
                    strReturn = Format(Val(strReturn) + Val(strHikisu(i)), "")
                Next
                ' The divisor is intHikisu rather than the number of numeric entries, so empty or
                ' text entries count as zeros. Example: "2", "4", "" with intHikisu 3 gives 2. A
                ' zero intHikisu divides 0 by 0 as a Double and raises no exception.
                strSyukei = Format(Val(strReturn) / intHikisu, "")
            Case "sum"
                For i = 0 To intHikisu - 1
                    strReturn = Format(Val(strReturn) + Val(strHikisu(i)), "")
                Next
                strSyukei = Format(strReturn, "")
        End Select
        Return strSyukei
    End Function
#End Region

#Region "関数:日付"
    ''' <summary>
    ''' 関数:日付(month,day,year)
    ''' </summary>
    ''' <param name="strSyori"></param>
    ''' <param name="strHikisu"></param>
    ''' <param name="intHikisu"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Function_Date(ByVal strSyori As String, _
                                    ByRef strHikisu() As String, _
                                    ByVal intHikisu As Integer) As String
        Dim strReturn As String
        Dim strDate As String
        strReturn = ""
        strDate = ""
        ' Only strHikisu(0) is read, and CDate parses it at each use. An unknown strSyori gives an
        ' empty string.
        Select Case strSyori
            Case "month"
                ' Format with an empty format returns the bare number, so March gives 3 with no
                ' leading zero.
                strDate = Format(Month(CDate(strHikisu(0))), "")
            Case "day"
                strDate = Format(Day(CDate(strHikisu(0))), "")
            Case "year"
                strDate = Format(Year(CDate(strHikisu(0))), "")
            Case "歩掛年月日"
                ' Dates from January to March move back one year and later months keep their year.
                ' A February date in year N becomes the same February date in year N-1.
                If Month(CDate(strHikisu(0))) <= 3 Then
                    ' DateSerial keeps the month and the day. A 29 February moved into a non-leap
                    ' year rolls over to 1 March.
                    strDate = Format(DateSerial(Year(CDate(strHikisu(0))) - 1, Month(CDate(strHikisu(0))), Day(CDate(strHikisu(0)))), "yyyy/MM/dd")
                Else
                    ' In a custom format the slash is the culture's date separator.
                    strDate = Format(CDate(strHikisu(0)), "yyyy/MM/dd")
                End If
        End Select
        Return strDate
    End Function
#End Region

#Region "関数:文字 "
    ''' <summary>
    ''' 関数:文字 
    ''' </summary>
    ''' <param name="strSyori"></param>
    ''' <param name="strHikisu"></param>
    ''' <param name="intHikisu"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Function_String(ByVal strSyori As String, _
                                    ByRef strHikisu() As String, _
                                    ByVal intHikisu As Integer) As String
        Dim strReturn As String
        Dim strString As String
        strReturn = ""
        strString = ""
        ' Each name maps to the Visual Basic runtime function of the same name, with arguments
        ' taken from strHikisu by position. An unknown name returns an empty string.
        Select Case strSyori
            Case "format$"
                Select Case intHikisu
                    Case 1
                        '時間指定（hhmmss）
                        Debugger.Break()
                    Case 2
                        '時間指定（hhmmss）
                        Debugger.Break()
                    Case 3
                        '時間指定（hhmmss）
                        Debugger.Break()
                    Case 4
                        '時間指定（hhmmss）
                        Debugger.Break()
                End Select
            Case "instr"
                '初期位置指定、パラメータチェック（位置:0以下）無し
                If Val(strHikisu(0)) > 0 Then
                    ' CInt rounds the start position half to even, so 2.5 becomes 2. InStr returns
                    ' 0 when strHikisu(2) is not found.
                    strString = CStr(InStr(CInt(Val(strHikisu(0))), strHikisu(1), strHikisu(2)))
                Else
                    ' A start below 1 would make InStr throw, so it is answered as not found.
                    strString = "0"
                End If
            Case "lcase$"
                strString = LCase(strHikisu(0))
            Case "left$"
                '位置指定、パラメータチェック（位置:マイナス）無し
                If Val(strHikisu(1)) < 0 Then
                    ' A negative length returns the whole string, because Left throws on a
                    ' negative length.
                    strString = strHikisu(0)
                Else
                    ' Val's Double becomes the Integer length by implicit rounding.
                    strString = Left(strHikisu(0), Val(strHikisu(1)))
                End If
            Case "ltrim$"
                strString = LTrim(strHikisu(0))
            Case "mid$"
                '開始位置指定、文字列長含まず
                Select Case intHikisu
                    ' With only the string given, the result stays empty.
                    Case 1
                    Case 2
                        '開始位置指定、パラメータチェック（位置:0以下）無し
                        If Val(strHikisu(1)) < 1 Then
                            strString = strHikisu(0)
                        Else
                            strString = Mid(strHikisu(0), Val(strHikisu(1)))
                        End If
                    Case 3
                        '開始位置指定、パラメータチェック（位置:0以下）無し、パラメータチェック（文字数:マイナス）無し
                        If Val(strHikisu(1)) < 1 Or Val(strHikisu(2)) < 0 Then
                            ' A start below 1 or a negative length returns the input unchanged,
                            ' where Mid would throw.
                            strString = strHikisu(0)
                        Else
                            strString = Mid(strHikisu(0), Val(strHikisu(1)), Val(strHikisu(2)))
                        End If
                End Select
            Case "rtrim$"
                strString = RTrim(strHikisu(0))
            Case "trim$"
                strString = Trim(strHikisu(0))
            Case "ucase$"
                strString = UCase(strHikisu(0))
            Case "val"
                ' Val ignores spaces and stops at the first character it cannot read, so " 1 2abc"
                ' becomes 12.
                strString = Format(Val(strHikisu(0)), "")
            Case "len"
                strString = Format(Len(strHikisu(0)), "")
            Case "str$"
                ' Str reserves a leading space for the sign of a non-negative number, so 5 gives "
                ' 5" and -5 gives "-5".
                strString = Str(Val(strHikisu(0)))

            Case "取り消し"
                '＜取り消し(文字列, "取り消し始め文字列", "取り消し終わり文字列")
                '取り消し間の文字列を取得する。パラメータチェック（取り消しの終わり文字列が空の場合）

                If Len(strHikisu(0)) > 0 Then
                    Dim int1 As Integer
                    Dim int2 As Integer
                    Dim introop As Integer '無限LOOP防止

                    introop = 1
                    ' Each pass removes the first start marker through the first end marker after
                    ' it, both included, until no start marker remains. Example: ab[cd]ef with [
                    ' and ] gives abef.
                    strString = strHikisu(0)
                    ' An empty start marker would be found in any non-empty text on every pass, so
                    ' the loop runs only when one is given.
                    If Len(strHikisu(1)) > 0 Then
                        While InStr(strString, strHikisu(1)) <> 0
                            int1 = InStr(strString, strHikisu(1)) '任意の文字列の開始位置
                            ' An empty end marker, like one that is not found, leads to cutting
                            ' everything from the start marker to the end.
                            If Len(strHikisu(2)) = 0 Then
                                int2 = 0
                            Else
                                int2 = InStr(Mid(strString, int1), strHikisu(2)) '取り消し文字の開始位置
                            End If

                            ' int2 is counted from int1, so the kept tail starts Len(end marker) +
                            ' int1 + int2 - 1 characters in, just past the end marker. In the
                            ' example, int1 is 3 and int2 is 4, which leaves ef.
                            If int2 = 0 Then
                                strString = Left(strString, int1 - 1)
                                Exit While
                            Else
                                '１文字だけ抜ける、空白も１文字
                                strString = Left(strString, int1 - 1) & Mid(Mid(strString, Len(strHikisu(2)) + int1), int2)
                            End If
                        End While
                    End If
                End If

        End Select
        Return strString
    End Function
#End Region

#Region "関数:計算"
    ''' <summary>
    ''' 関数:計算
    ''' </summary>
    ''' <param name="strSyori"></param>
    ''' <param name="strHikisu"></param>
    ''' <param name="intHikisu"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Function_Calculation(ByVal strSyori As String, _
                                         ByRef strHikisu() As String, _
                                         ByVal intHikisu As Integer) As String
        Dim strReturn As String
        Dim strCalculation As String
        strReturn = ""
        strCalculation = ""
        ' Each single-argument branch parses strHikisu(0) with Val, calls the System.Math function
        ' and formats the Double. Angles are in radians.
        Select Case strSyori
            Case "abs"
                strCalculation = Format(Math.Abs(Val(strHikisu(0))), "")
            Case "atn"
                strCalculation = Format(Math.Atan(Val(strHikisu(0))), "")
            Case "cos"
                strCalculation = Format(Math.Cos(Val(strHikisu(0))), "")
            Case "exp"
                strCalculation = Format(Math.Exp(Val(strHikisu(0))), "")
            Case "fix"
                ' Fix truncates toward zero, so -2.7 gives -2.
                strCalculation = Format(Fix(Val(strHikisu(0))), "")
            Case "int"
                ' Int moves toward negative infinity, so -2.7 gives -3. The value passes through
                ' text before it reaches Int.
                strCalculation = Format(Int(Format(Val(strHikisu(0)), "")), "")
            Case "log"
                ' Zero or a negative value yields 0 instead of negative infinity or NaN.
                If Val(strHikisu(0)) > 0 Then
                    strCalculation = Format(Math.Log(Val(strHikisu(0))), "")
                Else
                    strCalculation = "0"
                End If
            Case "rnd"
                ' CSng converts the seed, so text that is not numeric throws here, unlike the Val
                ' branches. A negative seed always returns the same number for that seed, and zero
                ' repeats the last number.
                strCalculation = Format(Math.Abs(Rnd(CSng(strHikisu(0)))), "")
            Case "sgn"
                strCalculation = Format(Math.Sign(Val(strHikisu(0))), "")
            Case "sin"
                strCalculation = Format(Math.Sin(Val(strHikisu(0))), "")
            Case "sqr"
                ' A negative value yields NaN.
                strCalculation = Format(Math.Sqrt(Val(strHikisu(0))), "")
            Case "tan"
                strCalculation = Format(Math.Tan(Val(strHikisu(0))), "")

            Case "有効桁"
                '「小数位処理」「有効桁処理」なら
                If Len(strHikisu(3)) > 0 Then
                    ' strHikisu(3) may only be 小数位処理. Any other non-empty value shows a message
                    ' and is cleared, which sends the value down the significant-digit path.
                    Select Case strHikisu(3)
                        Case "小数位処理"
                        Case Else
                            MessageBox.Show("関数 " & strSyori & "は小数位処理が不正です。")
                            strHikisu(3) = ""
                    End Select
                End If
                ' The rounding mode becomes an offset added before Int: 0.9, 0.0 or 0.5, with 0.5
                ' also used for an empty or unknown mode. These writes go into the caller's array.
                If Len(strHikisu(2)) > 0 Then
                    Select Case strHikisu(2)
                        Case "切り上げ"
                            strHikisu(2) = "0.9"
                        Case "切り捨て"
                            strHikisu(2) = "0.0"
                        Case "四捨五入"
                            strHikisu(2) = "0.5"
                        Case Else
                            MessageBox.Show("関数 " & strSyori & "は端数処理が不正です。")
                            strHikisu(2) = "0.5"
                    End Select
                Else
                    strHikisu(2) = "0.5"
                End If
                ' The result stays empty unless at least one digit is requested. A zero value
                ' returns 0 directly, which also keeps Log away from zero.
                If Val(strHikisu(1)) > 0 Then
                    If Val(strHikisu(0)) <> 0 Then
                        ' With 小数位処理 set and the value below 10 to the power of the digit count,
                        ' the value is only rounded to a whole number. Example: 123.6 with 3
                        ' digits and offset 0.5 gives Int(124.1), which is 124.
                        If Len(strHikisu(3)) > 0 And Val(strHikisu(0)) < Math.Pow(Val("10"), Val(strHikisu(1))) Then
                            strCalculation = Format(Int(Format(Val(strHikisu(0)) + Val(strHikisu(2)), "")), "")
                        Else
                            '    内部的には、有効桁より1桁上で計算する。（有効桁の四捨五入等の判定のため)
                            strHikisu(3) = Format(Math.Pow(Val("10"), Val(strHikisu(1)) - 1 - Int(Val(Math.Log(Val(Math.Abs(Val(strHikisu(0))))) / Math.Log(10)))), "")
                            ' strHikisu(3) is reused as the scale 10^(digits - 1 -
                            ' Int(log10|value|)), which brings the requested digits before the
                            ' decimal point. Example: 12345 with 3 digits and 0.5 gives a scale of
                            ' 0.01, so Int(123.45 + 0.5) / 0.01 = 12300.
                            strCalculation = Format(Int(Format(Val(strHikisu(0)) * Val(strHikisu(3)) + Val(strHikisu(2)), "")) / Val(strHikisu(3)), "")
                        End If
                    Else
                        strCalculation = "0"
                    End If
                End If
            ' strHikisu(0) is clamped between an upper limit in strHikisu(1) and a lower limit in
            ' strHikisu(2), and an empty limit is skipped. The lower check runs last, so it wins
            ' when the limits cross. Example: 15 with limits 10 and 5 returns "10".
            Case "上下限ﾁｪｯｸ"
                strCalculation = strHikisu(0)

                If Len(strHikisu(1)) > 0 Then
                    If Val(strHikisu(0)) > Val(strHikisu(1)) Then
                        strCalculation = strHikisu(1)
                    End If
                End If

                If Len(strHikisu(2)) > 0 Then
                    If Val(strHikisu(0)) < Val(strHikisu(2)) Then
                        strCalculation = strHikisu(2)
                    End If
                End If
            ' The comparisons are the same, but the output is chosen from strHikisu(3) when in
            ' range, strHikisu(4) when above the upper limit and strHikisu(5) when below the lower
            ' limit. At least six entries are read.
            Case "上下限ﾁｪｯｸ出力"
                strCalculation = strHikisu(3)
                If Len(strHikisu(1)) > 0 Then
                    If Val(strHikisu(0)) > Val(strHikisu(1)) Then
                        strCalculation = strHikisu(4)
                    End If
                End If

                If Len(strHikisu(2)) > 0 Then
                    If Val(strHikisu(0)) < Val(strHikisu(2)) Then
                        strCalculation = strHikisu(5)
                    End If
                End If
        End Select
        Return strCalculation
    End Function
#End Region

#End Region

End Class
End Namespace
#End Region
