Imports System.IO
Imports FenleTra.Silverlight.SkStringMath

' 002 SkStringMath: each public function, with the branches it takes.
Public Class SkStringMathTests
    ''' <summary>
    ''' xUnit builds a new instance of the test class for each Fact, so every test gets its own
    ''' SkStringMath.
    ''' </summary>
    Private ReadOnly m As New SkStringMath

    <Fact>
    Public Sub Date_Time_formats_plain_and_japanese_era_dates()
        Assert.Equal("2021/02/10", m.Date_Time("yyyy/MM/dd", "2021/02/10"))
        ' ggy gives the era name plus the era year, so 2000/01/01 reads 平成12.
        Assert.Equal("平成12", m.Date_Time("ggy", "2000/01/01"))
    End Sub

    <Fact>
    Public Sub StrSuti_formats_currency_integers_numbers_and_pads()
        ' The 円 format adds thousands separators and the suffix, so 1234 becomes 1,234円.
        Assert.Equal("1,234円", m.StrSuti("円", 1234))
        Assert.Equal("00042", m.StrSuti("D5", 42))
        ' A {0:...} pattern is applied as a composite format, and the string "3.14" is read as a
        ' number, giving 3.1.
        Assert.Equal("3.1", m.StrSuti("{0:0.0}", "3.14"))
        ' The third argument is a total width: D3 gives 005, which is left-padded with spaces to 5
        ' characters.
        Assert.Equal("  005", m.StrSuti("D3", 5, 5))
        ' D6 yields 000005, six characters, which exceeds the width of 5, so the error text is
        ' returned instead.
        Assert.Equal("文字列長Err", m.StrSuti("D6", 5, 5))
    End Sub

    <Fact>
    Public Sub HasuSyori_rounds_at_the_digit_by_each_rule()
        ' The digit argument counts decimals, so 1.239 truncated at 2 becomes 1.23.
        Assert.Equal(1.23, CDbl(m.HasuSyori("切り捨て", 2, 1.239)), 6)
        Assert.Equal(2.0, CDbl(m.HasuSyori("切り上げ", 0, 1.2)), 6)
        ' On -1.5 the JIS variants differ: JIS切り捨て gives -1 (toward zero) and JIS切り上げ gives -2
        ' (away from zero).
        Assert.Equal(-1.0, CDbl(m.HasuSyori("JIS切り捨て", 0, -1.5)), 6)
        Assert.Equal(-2.0, CDbl(m.HasuSyori("JIS切り上げ", 0, -1.5)), 6)
    End Sub

    <Fact>
    Public Sub ProhibitCheck_finds_forbidden_characters_and_needs_the_file()
        Dim file As String = Path.Combine(TestEnv.NewFolder(), "kinshi.txt")
        ' The file is written in Shift_JIS, and each character in it counts as forbidden.
        System.IO.File.WriteAllText(file, "#$", System.Text.Encoding.GetEncoding("shift_jis"))
        Assert.True(m.ProhibitCheck("a#b", file))
        Assert.False(m.ProhibitCheck("abc", file))
        ' A missing list file throws instead of returning False.
        Assert.Throws(Of FileNotFoundException)(Function() m.ProhibitCheck("a", file & ".missing"))
    End Sub

    <Fact>
    Public Sub Tag_MojiChikan_turns_the_tag_into_a_line_break()
        ' Tag matching ignores case and spaces inside the brackets, so < BR > also becomes CRLF.
        Assert.Equal("a" & vbCrLf & "b" & vbCrLf & "c", m.Tag_MojiChikan("a<br>b< BR >c", "<br>", ""))
        ' Tags other than the one named are left as they are.
        Assert.Equal("a<p>b", m.Tag_MojiChikan("a<p>b", "<br>", ""))
    End Sub

    <Fact>
    Public Sub XmlKinshiMojiChikan_replaces_forbidden_characters_in_place()
        Dim text As String = "a,b=c\d"
        Assert.Equal("a，b＝c￥d", m.XmlKinshiMojiChikan(text))
        ' The argument is passed by reference, so the caller's own string is changed as well.
        Assert.Equal("a，b＝c￥d", text)
        Assert.Equal("x-y", m.XmlKinshiMojiChikan("x+y", "+", "-"))
    End Sub

    <Fact>
    Public Sub Function_Syukei_max_min_ave_sum()
        Dim values As String() = {"10", "9", "30"}
        ' Without a type the values compare as strings, where "9" > "30" > "10"; with 数値 they
        ' compare as numbers.
        Assert.Equal("9", m.Function_Syukei("max", values, 3))
        Assert.Equal("30", m.Function_Syukei("max", values, 3, "数値"))
        Assert.Equal("9", m.Function_Syukei("min", values, 3, "数値"))
        Assert.Equal("10", m.Function_Syukei("min", values, 3))
        Assert.Equal("49", m.Function_Syukei("sum", values, 3))
        ' The average is 49/3; Substring(0,16) keeps the test from depending on the trailing
        ' digits.
        Assert.Equal("16.3333333333333", m.Function_Syukei("ave", values, 3).Substring(0, 16))
        Dim dates As String() = {"2020/02/10", "2020/03/01", "2020/01/05"}
        Assert.Equal("2020/03/01", m.Function_Syukei("max", dates, 3, "日付"))
        Assert.Equal("2020/01/05", m.Function_Syukei("min", dates, 3, "日付"))
    End Sub

    <Fact>
    Public Sub Function_Date_parts_and_fiscal_year_date()
        Dim d As String() = {"2021/02/10"}
        Assert.Equal("2", m.Function_Date("month", d, 1))
        ' The February date maps to the previous year, while 2021/5/7 keeps its year and comes
        ' back zero-padded.
        Assert.Equal("2020/02/10", m.Function_Date("歩掛年月日", d, 1))
        Assert.Equal("2021/05/07", m.Function_Date("歩掛年月日", {"2021/5/7"}, 1))
    End Sub

    <Fact>
    Public Sub Function_String_functions()
        Assert.Equal("3", m.Function_String("instr", {"1", "abcabc", "c"}, 3))
        ' A start position of 0 returns 0 rather than searching.
        Assert.Equal("0", m.Function_String("instr", {"0", "abcabc", "c"}, 3))
        Assert.Equal("ab", m.Function_String("left$", {"abc", "2"}, 2))
        ' A negative length returns the whole string.
        Assert.Equal("abc", m.Function_String("left$", {"abc", "-1"}, 2))
        Assert.Equal("bc", m.Function_String("mid$", {"abcd", "2", "2"}, 3))
        Assert.Equal("bcd", m.Function_String("mid$", {"abcd", "2"}, 2))
        Assert.Equal("ABC", m.Function_String("ucase$", {"abc"}, 1))
        ' 取り消し removes the text from the open mark through the close mark; with no close mark,
        ' everything from the open mark on is dropped.
        Assert.Equal("ad", m.Function_String("取り消し", {"a[bc]d", "[", "]"}, 3))
        Assert.Equal("a", m.Function_String("取り消し", {"a[bcd", "[", "]"}, 3))
    End Sub

    <Fact>
    Public Sub Function_Calculation_functions_significant_digits_and_bounds()
        Assert.Equal("5", m.Function_Calculation("abs", {"-5"}, 1))
        ' The log of a negative value returns 0.
        Assert.Equal("0", m.Function_Calculation("log", {"-1"}, 1))
        ' The arguments are value, significant digits, rounding rule and option: 1234 kept to 2
        ' digits gives 1200 when rounded and 1300 when rounded up.
        Assert.Equal("1200", m.Function_Calculation("有効桁", {"1234", "2", "四捨五入", ""}, 4))
        Assert.Equal("1300", m.Function_Calculation("有効桁", {"1234", "2", "切り上げ", ""}, 4))
        Assert.Equal("12", m.Function_Calculation("有効桁", {"12.3", "2", "四捨五入", "小数位処理"}, 4))
        Assert.Equal("0", m.Function_Calculation("有効桁", {"0", "2", "", ""}, 4))
        ' An unknown rule prints 端数処理が不正 and still returns the rounded 1200.
        Dim shown As String = TestEnv.Printed(Sub() Assert.Equal("1200", m.Function_Calculation("有効桁", {"1234", "2", "x", ""}, 4)))
        Assert.Contains("端数処理が不正", shown)
        ' The arguments are value, upper bound and lower bound: 15 is clamped to 10 and -1 to 0.
        Assert.Equal("10", m.Function_Calculation("上下限ﾁｪｯｸ", {"15", "10", "0"}, 3))
        Assert.Equal("0", m.Function_Calculation("上下限ﾁｪｯｸ", {"-1", "10", "0"}, 3))
        ' The output variant returns the fourth, fifth or sixth argument for in range, above or
        ' below.
        Assert.Equal("low", m.Function_Calculation("上下限ﾁｪｯｸ出力", {"-1", "10", "0", "in", "high", "low"}, 6))
    End Sub
End Class
