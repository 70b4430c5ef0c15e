' Replacement for the H7_PelvoMex web server's entities: the tables' rows, with the same data contracts
' as the client's entities (only the members that the called operations use).
Namespace Global.H7_PelvoMex.Web

    <DataContract> Public Class T_Log
        <DataMember> Public Property LogID As Integer
        <DataMember> Public Property hiduke As Date
        <DataMember> Public Property kubun01 As String
        <DataMember> Public Property kubun02 As String
        <DataMember> Public Property biko As String
        <DataMember> Public Property yobi01 As String
        <DataMember> Public Property yobi02 As String
        <DataMember> Public Property hostName As String
    End Class

    ''' <summary>A usage history row; UniqueKey, the opened document's key, stays on the server.</summary>
    <DataContract> Public Class T_Riyorireki
        <DataMember> Public Property accountID As String
        <DataMember> Public Property UserID As Integer
        <DataMember> Public Property ShosekiID As String
        <DataMember> Public Property Year As Decimal
        <DataMember> Public Property Month As Decimal
        <DataMember> Public Property riyokaishi As Date
        <DataMember> Public Property riyosyuryo As Date?
        <DataMember> Public Property kubun2 As String
        <DataMember> Public Property hostName As String
        Public Property UniqueKey As String
    End Class

    <DataContract> Public Class T_Account_License
        <DataMember> Public Property accountID As String
        <DataMember> Public Property kubun As String
        <DataMember> Public Property kubun2 As String
        <DataMember> Public Property userID As Integer
    End Class

    <DataContract> Public Class Numeric
        <DataMember> Public Property First As Integer
    End Class

    <DataContract> Public Class ReturnMessage
        <DataMember> Public Property ID As String
        <DataMember> Public Property Name As String
        <DataMember> Public Property Message As String
    End Class

    <DataContract> Public Class Message
        <DataMember> Public Property Text As String
    End Class

    <DataContract> Public Class Person
        <DataMember> Public Property ID As Integer
        <DataMember> Public Property Name As String
    End Class
End Namespace
