Option Strict Off
Option Explicit On

Namespace Global.FenleTra.Common.SkStringMath
  ''' <summary>
  ''' 文字列のトークン分割とパラメータ文字列の読み書き
  ''' パラメータ文字列の書式: 「キー=値」を「;」でつないだもの (例 "PRJ=PRJ1;ID=1")。
  ''' キーは大文字小文字を区別し、値に「;」は含められない。
  ''' </summary>
  Public Class SkStringData

    ''' <summary>
    ''' 区切り文字で分けた num 番目(1から数える)のトークンを返す。
    ''' そのトークンが無ければ Nothing (空のトークンは "")。
    ''' </summary>
    Public Function strtok(ByVal strMoijiretu As String, ByVal strdelmita As String, ByVal num As Integer) As String
      ' An out-of-range num gives Nothing, which is different from "" for an empty token. Because
      ' toknum returns 0 for an empty or Nothing input, any num on such input gives Nothing.
      If num < 1 OrElse num > toknum(strMoijiretu, strdelmita) Then Return Nothing
      Return Split(strMoijiretu, strdelmita)(num - 1)
    End Function

    ''' <summary>
    ''' 区切り文字で分けたトークンの数を返す。空の文字列は0。
    ''' </summary>
    Public Function toknum(ByVal strMoijiretu As String, ByVal strdelmita As String) As Integer
      ' Split on "" would give one empty token, so empty input is counted as 0 here instead of 1.
      If String.IsNullOrEmpty(strMoijiretu) Then Return 0
      Return Split(strMoijiretu, strdelmita).Length
    End Function

    ''' <summary>
    ''' パラメータ文字列からキーの値を返す。キーが無ければ ""。
    ''' </summary>
    Public Function PrmGet(ByVal strMoijiretu As String, ByVal strPrmKey As String) As String
      ' Tokens are scanned in order and the first match wins. For example, "PRJ=PRJ1;ID=1" with
      ' key "ID" reaches "ID=1" and returns "1". The value is everything after the first "=", so
      ' "A=b=c" with key "A" gives "b=c".
      For i As Integer = 1 To toknum(strMoijiretu, ";")
        Dim strPrm As String = strtok(strMoijiretu, ";", i)
        ' The InStr test stops a token with no "=", such as "ID", from matching key "ID" through
        ' its only token.
        If strtok(strPrm, "=", 1) = strPrmKey And InStr(strPrm, "=") > 0 Then
          Return Mid(strPrm, InStr(strPrm, "=") + 1)
        End If
      Next
      Return ""
    End Function

    ''' <summary>
    ''' パラメータ文字列に「キー=値」(strAtai) をセットした文字列を返す。
    ''' 同じキーがあれば値を置き換え、無ければ末尾に加える。
    ''' </summary>
    Public Function PrmSet(ByVal strMoijiretu As String, ByVal strAtai As String) As String
      ' The key is the text before the first "=" in strAtai.
      If InStr(strAtai, "=") = 0 Then Throw New ArgumentException("「キー=値」ではありません: " & strAtai)
      Dim strKey As String = strtok(strAtai, "=", 1)
      Dim lstPrm As New List(Of String)
      Dim blnSet As Boolean = False
      For i As Integer = 1 To toknum(strMoijiretu, ";")
        Dim strPrm As String = strtok(strMoijiretu, ";", i)
        If strtok(strPrm, "=", 1) = strKey And InStr(strPrm, "=") > 0 Then
          ' The first token with the key is replaced where it stands, and later tokens with the
          ' same key are dropped.
          If Not blnSet Then lstPrm.Add(strAtai)
          blnSet = True
        ElseIf strPrm <> "" Then
          lstPrm.Add(strPrm)
        End If
      Next
      If Not blnSet Then lstPrm.Add(strAtai)
      ' For example, PrmSet("", "PRJ=PRJ1") gives "PRJ=PRJ1", and setting "ID=1" on that gives
      ' "PRJ=PRJ1;ID=1".
      Return Join(lstPrm.ToArray(), ";")
    End Function

  End Class
End Namespace
