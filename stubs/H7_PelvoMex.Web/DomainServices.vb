' Replacement for the H7_PelvoMex web server's domain services: the operations that the application's
' jobs call, on the store. The licence operations answer as a licence server that grants nothing.
Namespace Global.H7_PelvoMex.Web

    Public Class GS_DomainService2

        ''' <summary>Licence operation: refused whatever is stored, so no licence rows come back.</summary>
        Public Function Update_T_Account_License(ByVal accountID As String, ByVal userID As String, ByVal shosikubunID As String, ByVal web As String) As IEnumerable(Of T_Account_License)
            Return New List(Of T_Account_License)
        End Function

        ''' <summary>Licence operation: refused whatever is stored, so no licence rows come back.</summary>
        Public Function GetT_Account_License_koyukey(ByVal koyukey As String) As IEnumerable(Of T_Account_License)
            Return New List(Of T_Account_License)
        End Function

        ''' <summary>Starts a usage history row for the opened document; First is the number of rows added.</summary>
        Public Function INSERT_T_Riyorireki(ByVal AccountID As String, ByVal userID As Integer, ByVal ShosekiID As String, ByVal Year As Decimal, ByVal Month As Decimal, ByVal UniqueKey As String, ByVal web_or_offline As String) As IEnumerable(Of Numeric)
            Dim rows As List(Of T_Riyorireki) = Store.Read(Of T_Riyorireki)("T_Riyorireki")
            rows.Add(New T_Riyorireki With {.accountID = AccountID, .UserID = userID, .ShosekiID = ShosekiID, .Year = Year, .Month = Month,
                                            .UniqueKey = UniqueKey, .kubun2 = web_or_offline, .riyokaishi = Now, .hostName = Environment.MachineName})
            Store.Write("T_Riyorireki", rows)
            Return {New Numeric With {.First = 1}}
        End Function

        ''' <summary>Ends the open usage history rows of the document's key; First is the number of rows ended.</summary>
        Public Function UPDATE_T_Riyorireki(ByVal AccountID As String, ByVal userID As Integer, ByVal ShosekiID As String, ByVal Year As Decimal, ByVal Month As Decimal, ByVal UniqueKey As String) As IEnumerable(Of Numeric)
            Dim rows As List(Of T_Riyorireki) = Store.Read(Of T_Riyorireki)("T_Riyorireki")
            Dim open = rows.Where(Function(r) r.accountID = AccountID AndAlso r.UserID = userID AndAlso r.ShosekiID = ShosekiID AndAlso
                                              r.Year = Year AndAlso r.Month = Month AndAlso r.UniqueKey = UniqueKey AndAlso Not r.riyosyuryo.HasValue).ToList()
            For Each r As T_Riyorireki In open
                r.riyosyuryo = Now
            Next
            Store.Write("T_Riyorireki", rows)
            Return {New Numeric With {.First = open.Count}}
        End Function

        ''' <summary>Usage history; each empty filter lets every row through. Dates are days, both included; host names match in part.</summary>
        Public Function Get_T_Riyorireki(ByVal AccountID As String, ByVal ShosekiID As String, ByVal Year As String, ByVal Month As String, ByVal dateS As String, ByVal dateE As String, ByVal web_or_offline As String, ByVal hostName As String) As IEnumerable(Of T_Riyorireki)
            Return Store.Read(Of T_Riyorireki)("T_Riyorireki").Where(
                Function(r) (String.IsNullOrEmpty(AccountID) OrElse r.accountID = AccountID) AndAlso
                            (String.IsNullOrEmpty(ShosekiID) OrElse r.ShosekiID = ShosekiID) AndAlso
                            (String.IsNullOrEmpty(Year) OrElse r.Year = CDec(Year)) AndAlso
                            (String.IsNullOrEmpty(Month) OrElse r.Month = CDec(Month)) AndAlso
                            (String.IsNullOrEmpty(web_or_offline) OrElse r.kubun2 = web_or_offline) AndAlso
                            Store.InDays(r.riyokaishi, dateS, dateE) AndAlso Store.Matches(r.hostName, hostName)).
                OrderBy(Function(r) r.riyokaishi).ToList()
        End Function

        ''' <summary>Log rows; kubun01 must equal its filter, the other texts match in part; dates are days, both included.</summary>
        Public Function GetT_Log_whereKubun(ByVal hidukeS As String, ByVal hidukeE As String, ByVal kubun01 As String, ByVal kubun02 As String, ByVal biko As String, ByVal yobi01 As String, ByVal yobi02 As String, ByVal hostName As String) As IEnumerable(Of T_Log)
            Return Store.Read(Of T_Log)("T_Log").Where(
                Function(r) Store.InDays(r.hiduke, hidukeS, hidukeE) AndAlso
                            (String.IsNullOrEmpty(kubun01) OrElse r.kubun01 = kubun01) AndAlso
                            Store.Matches(r.kubun02, kubun02) AndAlso Store.Matches(r.biko, biko) AndAlso
                            Store.Matches(r.yobi01, yobi01) AndAlso Store.Matches(r.yobi02, yobi02) AndAlso
                            Store.Matches(r.hostName, hostName)).
                OrderBy(Function(r) r.LogID).ToList()
        End Function

        ''' <summary>The log's kubun01 values, one row each: ID and Name the value, Message its row count.</summary>
        Public Function GetT_Log_GroupKubun() As IEnumerable(Of ReturnMessage)
            Return Store.Read(Of T_Log)("T_Log").GroupBy(Function(r) r.kubun01).OrderBy(Function(g) g.Key).
                Select(Function(g) New ReturnMessage With {.ID = g.Key, .Name = g.Key, .Message = CStr(g.Count())}).ToList()
        End Function
    End Class

    Public Class GS_DomainService

        ''' <summary>The messages whose text contains where1.</summary>
        Public Function Get_Enumerable(ByVal where1 As String) As IEnumerable(Of Message)
            Return Store.Read(Of Message)("Message").Where(Function(m) Store.Matches(m.Text, where1)).ToList()
        End Function

        Public Function GetMessage() As IEnumerable(Of Message)
            Return Store.Read(Of Message)("Message")
        End Function

        Public Function GetPersonByName(ByVal name As String) As IEnumerable(Of Person)
            Return Store.Read(Of Person)("Person").Where(Function(p) p.Name = name).ToList()
        End Function
    End Class
End Namespace
