Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.FenleTra.Common.SkLicense
  ''' <summary>
  ''' 文字列をロックワードで暗号化・復号する
  ''' ロックワードと毎回の乱数(salt)から PBKDF2 で鍵を作り、AES(CBC) で暗号化し、HMAC-SHA256 を付ける。
  ''' 結果は Base64 の文字列: salt(16) + IV(16) + 暗号文 + HMAC(32)。
  ''' ロックワードが違う、または文字列が壊れていれば復号は CryptographicException などを投げる。
  ''' </summary>
  Public Class Protection
    ''' <summary>
    ''' Salt length in bytes; it is also the offset at which the IV starts in the packed data.
    ''' </summary>
    Private Const SaltSize As Integer = 16
    ''' <summary>
    ''' Length of the HMAC-SHA256 tag, which takes the last 32 bytes of the packed data.
    ''' </summary>
    Private Const MacSize As Integer = 32
    ''' <summary>
    ''' PBKDF2 iteration count; both sides must use the same count, because a different value
    ''' derives different keys and earlier output could no longer be decrypted.
    ''' </summary>
    Private Const Iterations As Integer = 10000

    ''' <summary>
    ''' A new random salt and IV are made on each call, so the same text and lock word give a
    ''' different result every time; DecryptString reads the salt back from the data to rebuild the
    ''' same keys.
    ''' </summary>
    Public Function EncryptString(ByVal strText As String, ByVal strLockWord As String) As String
      Dim salt(SaltSize - 1) As Byte
      Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
        rng.GetBytes(salt)
      End Using
      Dim encKey As Byte() = Nothing, macKey As Byte() = Nothing
      ' One PBKDF2 stream gives both keys: the first 32 bytes are the AES-256 key and the next 32
      ' the HMAC key, so DecryptString must take them in the same order.
      DeriveKeys(strLockWord, salt, encKey, macKey)
      Using aes As Aes = Aes.Create(), body As New MemoryStream
        aes.Key = encKey
        aes.GenerateIV()
        body.Write(salt, 0, salt.Length)
        body.Write(aes.IV, 0, aes.IV.Length)
        Using enc As ICryptoTransform = aes.CreateEncryptor()
          Dim plain As Byte() = Encoding.UTF8.GetBytes(strText)
          Dim cipher As Byte() = enc.TransformFinalBlock(plain, 0, plain.Length)
          body.Write(cipher, 0, cipher.Length)
        End Using
        Using hmac As New HMACSHA256(macKey)
          ' The tag covers everything written so far (salt, IV and ciphertext), so a change to any
          ' of them is caught before decryption.
          Dim mac As Byte() = hmac.ComputeHash(body.ToArray())
          body.Write(mac, 0, mac.Length)
        End Using
        Return Convert.ToBase64String(body.ToArray())
      End Using
    End Function

    Public Function DecryptString(ByVal strText As String, ByVal strLockWord As String) As String
      Dim data As Byte() = Convert.FromBase64String(strText)
      ' The smallest valid input is 80 bytes: 16 salt, 16 IV, one 16-byte block and 32 MAC. With
      ' AES's default PKCS7 padding, even an empty text encrypts to one full block.
      If data.Length < SaltSize + 16 + 16 + MacSize Then Throw New CryptographicException("暗号文が短すぎます。")
      Dim salt(SaltSize - 1) As Byte
      Array.Copy(data, salt, SaltSize)
      Dim encKey As Byte() = Nothing, macKey As Byte() = Nothing
      DeriveKeys(strLockWord, salt, encKey, macKey)
      ' For example, 96 bytes of data give bodyLength 64: salt 0–15, IV 16–31, ciphertext 32–63
      ' and MAC 64–95.
      Dim bodyLength As Integer = data.Length - MacSize
      Using hmac As New HMACSHA256(macKey)
        Dim mac As Byte() = hmac.ComputeHash(data, 0, bodyLength)
        Dim diff As Integer = 0
        ' All 32 bytes are compared by OR-ing their differences instead of stopping at the first
        ' mismatch, so the loop takes the same time wherever the bytes differ.
        For i As Integer = 0 To MacSize - 1
          diff = diff Or (mac(i) Xor data(bodyLength + i))
        Next
        If diff <> 0 Then Throw New CryptographicException("ロックワードが違うか、暗号文が壊れています。")
      End Using
      Using aes As Aes = Aes.Create()
        aes.Key = encKey
        Dim iv(15) As Byte
        Array.Copy(data, SaltSize, iv, 0, 16)
        aes.IV = iv
        Using dec As ICryptoTransform = aes.CreateDecryptor()
          ' Decryption runs only after the tag matched; the ciphertext starts at offset 32 and is
          ' bodyLength - 32 bytes long.
          Dim plain As Byte() = dec.TransformFinalBlock(data, SaltSize + 16, bodyLength - SaltSize - 16)
          Return Encoding.UTF8.GetString(plain)
        End Using
      End Using
    End Function

    Private Shared Sub DeriveKeys(ByVal strLockWord As String, ByVal salt As Byte(), ByRef encKey As Byte(), ByRef macKey As Byte())
      ' The lock word is taken as UTF-8 bytes, so the same text gives the same keys on any
      ' machine.
      Using kdf As New Rfc2898DeriveBytes(Encoding.UTF8.GetBytes(strLockWord), salt, Iterations)
        encKey = kdf.GetBytes(32)
        macKey = kdf.GetBytes(32)
      End Using
    End Sub
  End Class
End Namespace
