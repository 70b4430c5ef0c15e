Imports FL_SentinelHaspInfo

' 003: with no key attached, the key's id and model read as "" and an update is not taken.
Public Class SentinelHaspInfoTests

    <Fact>
    Public Sub GetSentinelHaspID_without_key_is_empty()
        Assert.Equal("", New SentinelHaspID().GetSentinelHaspID())
    End Sub

    <Fact>
    Public Sub GetSentinelHaspModel_without_key_is_empty()
        Assert.Equal("", New SentinelHaspID().GetSentinelHaspModel())
    End Sub

    <Fact>
    Public Sub SentinelHaspUpdate_without_key_is_false()
        Assert.False(New SH_Update().SentinelHaspUpdate())
    End Sub

End Class
