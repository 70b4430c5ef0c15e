' Lets COM callers drive a popup form by forwarding every property and method to one
' FenleTra.Win.skPopUpFlpC object, created together with the wrapper. The properties read and
' write straight through to that object. Values set before a show call are therefore seen by the
' form, and values read afterwards, such as Cancel, intListindex and strListText, reflect what the
' form left there. Each Catch only rethrows, so exceptions from the form reach the caller
' unchanged.
Option Strict Off
Option Explicit On

Imports FenleTra.Common

<ComClass()> Public Class FenleTra_Win_skPopUpFlpC

  ''' <summary>
  ''' Public and held for the wrapper's whole lifetime. setDispose acts on this object but leaves
  ''' the field assigned.
  ''' </summary>
  Public skPopUpFlpC As FenleTra.Win.skPopUpFlpC = New FenleTra.Win.skPopUpFlpC

  '■Publicプロパティを定義
  Public Property Cancel() As Integer
    Get
      Cancel = skPopUpFlpC.Cancel
    End Get
    Set(ByVal Value As Integer)
      skPopUpFlpC.Cancel = Value
    End Set
  End Property
  Public Property intListindex() As Integer
    Get
      intListindex = skPopUpFlpC.intListindex
    End Get
    Set(ByVal Value As Integer)
      skPopUpFlpC.intListindex = Value
    End Set
  End Property
  Public Property strListText() As String
    Get
      strListText = skPopUpFlpC.strListText
    End Get
    Set(ByVal Value As String)
      skPopUpFlpC.strListText = Value
    End Set
  End Property
  Public Property PicKakudai() As Boolean
    Get
      PicKakudai = skPopUpFlpC.PicKakudai
    End Get
    Set(ByVal Value As Boolean)
      skPopUpFlpC.PicKakudai = Value
    End Set
  End Property
  '■ﾌｫｰﾑの位置の取得
  Public Sub getLocate(ByRef intLeft As Integer, ByRef intTop As Integer, ByRef intWidth As Integer, ByRef intHeight As Integer)
    Try
      Call skPopUpFlpC.getLocate(intLeft, intTop, intWidth, intHeight)
    Catch ex As Exception
      Throw
    End Try
  End Sub
  '■フォームの可視状態の取得
  Public Sub getVisible(ByRef bln As Boolean)
    Try
      Call skPopUpFlpC.getVisible(bln)
    Catch ex As Exception
      Throw
    End Try
  End Sub
  '■フォームの廃棄
  Public Sub setDispose()
    Try
      Call skPopUpFlpC.setDispose()
    Catch ex As Exception
      Throw
    End Try
  End Sub
  '■フォームの表示形式をセット
  Public Sub setFormBorderStyle(ByVal int As Integer)
    Try
      Call skPopUpFlpC.setFormBorderStyle(int)
    Catch ex As Exception
      Throw
    End Try
  End Sub
  '■ﾌｫｰﾑ表示（Dim）
  Public Sub setInit()
    Try
      skPopUpFlpC.setInit()
    Catch ex As Exception
      Throw
    End Try
  End Sub
  '■ﾌｫｰﾑの位置の指定
  Public Sub setLocate(ByVal intLeft As Integer, ByVal intTop As Integer)
    Try
      Call skPopUpFlpC.setLocate(intLeft, intTop)
    Catch ex As Exception
      Throw
    End Try
  End Sub
  '■起動時に渡された文字列をListBox1へセット
  Public Sub setMojiretu(ByVal strMojiretu As String)
    Try
      Call skPopUpFlpC.setMojiretu(strMojiretu)
    Catch ex As Exception
      Throw
    End Try
  End Sub
  '■ﾌｫｰﾑ表示
  Public Function setShow(ByRef strMojiretu As String) As String
    Try
      Return skPopUpFlpC.setShow(strMojiretu)
    Catch ex As Exception
      Throw
    End Try
  End Function
  '■ﾌｫｰﾑﾀﾞｲｱﾛｸﾞ表示
  Public Function setShowDialog(ByRef strmojiretu As String) As String
    Try
      Return skPopUpFlpC.setShowDialog(strmojiretu)
    Catch ex As Exception
      Throw
    End Try
  End Function
  '■ﾌｫｰﾑのｻｲｽﾞの指定
  Public Sub setSize(ByVal intWidth As Integer, ByVal intHeight As Integer)
    Try
      Call skPopUpFlpC.setSize(intWidth, intHeight)
    Catch ex As Exception
      Throw
    End Try
  End Sub
  '■フォームの可視状態の設定
  Public Sub setVisible(ByVal bln As Boolean)
    Try
      Call skPopUpFlpC.setVisible(bln)
    Catch ex As Exception
      Throw
    End Try
  End Sub
End Class
