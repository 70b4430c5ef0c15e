' Stand-in for the Sentinel key runtime API (Aladdin.HASP), written from its callers in 003 and 005.
' It answers as a machine with no key attached: every call reports that no key is found, Login
' refuses, and no key, key data or vendor code is made.
Namespace Aladdin.HASP

    Public Enum HaspStatus
        StatusOk = 0
        HaspNotFound = 7
    End Enum

    Public Class HaspFeature
        Public Shared Function FromFeature(ByVal feature As Integer) As HaspFeature
            Return New HaspFeature
        End Function
    End Class

    Public Class Hasp
        Public Sub New(ByVal feature As HaspFeature)
        End Sub

        ' No key is attached, so no session is opened whatever the vendor code.
        Public Function Login(ByVal vendorCode As String) As HaspStatus
            Return HaspStatus.HaspNotFound
        End Function

        ' No key answers, so no information comes back.
        Public Shared Function GetInfo(ByVal scope As String, ByVal format As String, ByVal vendorCode As String, ByRef info As String) As HaspStatus
            info = Nothing
            Return HaspStatus.HaspNotFound
        End Function

        ' No key takes the update, so no acknowledgement comes back.
        Public Shared Function Update(ByVal updateData As String, ByRef acknowledge As String) As HaspStatus
            acknowledge = Nothing
            Return HaspStatus.HaspNotFound
        End Function
    End Class

End Namespace
