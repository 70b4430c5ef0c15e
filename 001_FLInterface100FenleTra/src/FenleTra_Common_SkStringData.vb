' Gives COM callers string-parsing helpers and file-timestamp setters. The four string functions
' pass their arguments unchanged to one SkStringData instance and return its result. The three
' file functions stamp the named file with the current local time through System.IO.File. Each
' Catch only rethrows, so errors reach the caller unchanged.
Option Strict Off
Option Explicit On

Imports FenleTra.Common
Imports System.IO
<ComClass()> Public Class FenleTra_Common_SkStringData
  ''' <summary>
  ''' Created once per wrapper and reused by every string call, so any state it keeps persists
  ''' between those calls.
  ''' </summary>
  Public SkStringData As FenleTra.Common.SkStringMath.SkStringData = New FenleTra.Common.SkStringMath.SkStringData

  Public Function PrmGet(ByVal strMoijiretu As String, ByVal strPrmKey As String) As String
    Try
      PrmGet = SkStringData.PrmGet(strMoijiretu, strPrmKey)
    Catch ex As Exception
      Throw
    End Try
  End Function
  Public Function PrmSet(ByVal strMoijiretu As String, ByVal strAtai As String) As String
    Try
      PrmSet = SkStringData.PrmSet(strMoijiretu, strAtai)
    Catch ex As Exception
      Throw
    End Try
  End Function
  Public Function strtok(ByVal strMoijiretu As String, ByVal strdelmita As String, ByVal num As Integer) As String
    Try
      strtok = SkStringData.strtok(strMoijiretu, strdelmita, num)
    Catch ex As Exception
      Throw
    End Try
  End Function
  Public Function toknum(ByVal strMoijiretu As String, ByVal strdelmita As String) As Integer
    Try
      toknum = SkStringData.toknum(strMoijiretu, strdelmita)
    Catch ex As Exception
      Throw
    End Try
  End Function
  ''' <summary>
  ''' DateTime.Now is read inside each call, so calling the three setters in turn gives slightly
  ''' different times.
  ''' </summary>
  Public Function File_SetCreationTime(ByVal FilePath As String) As Integer
    Try
      File.SetCreationTime(FilePath, DateTime.Now)
    Catch ex As Exception
      Throw
    End Try
  End Function
  Public Function File_SetLastWriteTime(ByVal FilePath As String) As Integer
    Try
      File.SetLastWriteTime(FilePath, DateTime.Now)
    Catch ex As Exception
      Throw
    End Try
  End Function
  Public Function File_SetLastAccessTime(ByVal FilePath As String) As Integer
    Try
      File.SetLastAccessTime(FilePath, DateTime.Now)
    Catch ex As Exception
      Throw
    End Try
  End Function

End Class
