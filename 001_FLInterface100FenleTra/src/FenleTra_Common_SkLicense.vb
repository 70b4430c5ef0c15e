' Exposes license-key helpers to COM callers by forwarding to one ComputerLicense and one
' Protection instance, both created with each wrapper object. Each method catches any exception
' and returns an empty string instead, so an empty result can mean failure as well as an empty
' value.
Option Strict Off
Option Explicit On

<ComClass()> Public Class FenleTra_Common_SkLicense
  Public ComputerLicense As FenleTra.Silverlight.License.ComputerLicense = New FenleTra.Silverlight.License.ComputerLicense
  Public Protection As FenleTra.Common.SkLicense.Protection = New FenleTra.Common.SkLicense.Protection
  Public Function getKoyuKey() As String
    Try
      getKoyuKey = ComputerLicense.getKoyuKey()
    Catch ex As Exception
      getKoyuKey = ""
    End Try
  End Function
  Public Function getKaijoKey(ByVal KoyuKey As String, ByVal LockWord As String) As String
    Try
      getKaijoKey = Protection.EncryptString(KoyuKey, LockWord)
    Catch ex As Exception
      getKaijoKey = ""
    End Try
  End Function
  Public Function chkKaijoKey(ByVal KaijoKey As String, ByVal LockWord As String) As String
    Try
      chkKaijoKey = Protection.DecryptString(KaijoKey, LockWord)
    Catch ex As Exception
      chkKaijoKey = ""
    End Try
  End Function
End Class
