' Client-side RIA Services entity that holds the seven string fields of a user registration form,
' each behind a Japanese-named property. Every setter uses the same sequence: it skips unchanged
' values, raises the changing notice, validates the new value against the property's
' DataAnnotations attributes, stores it, and then raises the changed notice. The Display
' attributes give form generators a label and an order (1, 3, 4, 5, 6, 7). The Required,
' StringLength and RegularExpression attributes hold the input rules, and 郵便番号 carries none.
Imports System.ComponentModel.DataAnnotations
Imports System.IO.IsolatedStorage
Imports System.ServiceModel.DomainServices.Client
Imports System.Windows.Browser

''' <summary>
''' 震災ヘルプデスク利用者情報登録クラス・型を指定
''' </summary>
''' <remarks></remarks>
Public Class T_User_InputForQuaviro
    Inherits Entity

#Region "定義"
    ''' <summary>
    ''' Backing fields. The setters pass property names, not these field names, to the change and
    ''' validation calls, so renaming a property means changing those strings too.
    ''' </summary>
    Private _Company As String
    Private _Busyo As String
    Private _Address As String
    Private _Tel As String
    Private _Email As String
    Private _UserName As String
    Private _Zip As String
#End Region


    ''' <summary>
    ''' Required rejects an empty company name, and StringLength rejects more than 100 characters.
    ''' The same pair applies to 部署名, 利用者名 and 住所.
    ''' </summary>
    <Display(Name:="社名"  , Description:="", Order:=1)>
    <StringLength(100, ErrorMessage:="100文字以内で入力してください。")>
    <Required(errormessage:="必須項目です。")> _
    Public Property 社名() As String
        Get
            Return Me._Company
        End Get
        Set(value As String)
            ' Shared String.Equals treats two Nothing values as equal, so setting the same value,
            ' or Nothing over Nothing, raises no notifications and skips validation.
            If (Not String.Equals(Me._Company, value)) Then
                Me.RaiseDataMemberChanging("社名")
                Me.ValidateProperty("社名", value)
                Me._Company = value
                Me.RaiseDataMemberChanged("社名")
            End If
        End Set
    End Property

    <Required(errormessage:="必須項目です。")> _
    <StringLength(100, ErrorMessage:="100文字以内で入力してください。")>
    <Display(Name:="部署名", Description:="", Order:=4)>
    Public Property 部署名() As String
        Get
            Return Me._Busyo
        End Get
        Set(value As String)
            If (Not String.Equals(Me._Busyo, value)) Then
                Me.RaiseDataMemberChanging("部署名")
                Me.ValidateProperty("部署名", value)
                Me._Busyo = value
                Me.RaiseDataMemberChanged("部署名")
            End If
        End Set
    End Property

    <Display(Name:="利用者名", Description:="", Order:=5)>
    <StringLength(100, ErrorMessage:="100文字以内で入力してください。")>
    <Required(errormessage:="必須項目です。")> _
    Public Property 利用者名() As String
        Get
            Return Me._UserName
        End Get
        Set(value As String)
            If (Not String.Equals(Me._UserName, value)) Then
                Me.RaiseDataMemberChanging("利用者名")
                Me.ValidateProperty("利用者名", value)
                Me._UserName = value
                Me.RaiseDataMemberChanged("利用者名")
            End If
        End Set
    End Property

    <Required(errormessage:="必須項目です。")> _
    <Display(Name:="住所", Description:="", Order:=3)>
    <StringLength(100, ErrorMessage:="100文字以内で入力してください。")>
    Public Property 住所() As String
        Get
            Return Me._Address
        End Get
        Set(value As String)
            If (Not String.Equals(Me._Address, value)) Then
                Me.RaiseDataMemberChanging("住所")
                Me.ValidateProperty("住所", value)
                Me._Address = value
                Me.RaiseDataMemberChanged("住所")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The pattern must match the whole value, so "03-1234-5678" passes and "0312345678" fails. {0}
    ''' in the message becomes the display name 電話番号.
    ''' </summary>
    <RegularExpression("\d{2,5}-\d{1,4}-\d{4}", ErrorMessage:="{0}:正しい電話番号を入力してください")> _
    <Required(errormessage:="必須項目です。")> _
    <Display(Name:="電話番号", Description:="", Order:=6)> _
    Public Property 電話番号() As String
        Get
            Return Me._Tel
        End Get
        Set(value As String)
            If (Not String.Equals(Me._Tel, value)) Then
                Me.RaiseDataMemberChanging("電話番号")
                Me.ValidateProperty("電話番号", value)
                Me._Tel = value
                Me.RaiseDataMemberChanged("電話番号")
            End If
        End Set
    End Property

    <Display(Name:="メールアドレス", Description:="", Order:=7)>
    <RegularExpression("\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*", ErrorMessage:="{0}:正しいメールアドレスを入力してください")> _
    <Required(errormessage:="必須項目です。")> _
    Public Property メールアドレス() As String
        Get
            Return Me._Email
        End Get
        Set(value As String)
            If (Not String.Equals(Me._Email, value)) Then
                Me.RaiseDataMemberChanging("メールアドレス")
                Me.ValidateProperty("メールアドレス", value)
                Me._Email = value
                Me.RaiseDataMemberChanged("メールアドレス")
            End If
        End Set
    End Property

    ''' <summary>
    ''' With no attributes, this field has no label, order or input rule, but its setter still
    ''' follows the same notify-and-validate sequence.
    ''' </summary>
    Public Property 郵便番号() As String
        Get
            Return _Zip
        End Get
        Set(value As String)
            If (Not String.Equals(Me._Zip, value)) Then
                Me.RaiseDataMemberChanging("郵便番号")
                Me.ValidateProperty("郵便番号", value)
                Me._Zip = value
                Me.RaiseDataMemberChanged("郵便番号")
            End If
        End Set
    End Property
End Class
