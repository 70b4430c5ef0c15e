' Defines two client-side entity types, one for account records and one for account license rows,
' that move between client and service as data contracts. Each property keeps its value in a
' private field and writes it only through its setter. A setter returns early when the value is
' unchanged; otherwise it raises the changing hook, validates against the property's attributes,
' stores the value and raises the changed hook, in that order. Key properties skip both
' data-member hooks and only raise a property-changed notification. Each class overrides
' GetIdentity so instances are told apart by their key properties.
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Runtime.Serialization
Imports System.ServiceModel.DomainServices.Client
Imports System.ServiceModel.DomainServices.Client.ApplicationServices

Namespace Web
    
    ''' <summary>
    ''' Account entity keyed on accountID alone; the DataContract namespace fixes the serialized
    ''' namespace, so both ends of the contract must use the same value or members will not bind
    ''' when deserialized.
    ''' </summary>
    <DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Public NotInheritable Class T_Account
        Inherits Entity
        
        ''' <summary>
        ''' Backing fields; within this class only the matching property setters write them, so
        ''' every change passes through the equality check, the hooks and validation.
        ''' </summary>
        Private _account As String
        
        Private _accountID As String
        
        Private _address As String
        
        Private _address2 As String
        
        Private _agencyID As System.Nullable(Of Integer)
        
        Private _agencyName As String
        
        Private _bikou As String
        
        Private _busyo As String
        
        Private _company As String
        
        Private _company_yomi As String
        
        Private _cyumonNinsyokey As String
        
        ''' <summary>
        ''' Unlike the Nullable(Of Date) fields, this is a plain Date, so a new entity starts at the
        ''' default Date value of 1 January year 1 until something assigns it.
        ''' </summary>
        Private _cyumonNinsyokeykigen As Date
        
        Private _cyushiflug As System.Nullable(Of Short)
        
        Private _datapath As String
        
        ''' <summary>
        ''' The property for this field is serialized under the member name given in its DataMember
        ''' attribute, not under the field or property name.
        ''' </summary>
        Private _simultaneousUserCount As System.Nullable(Of Integer)
        
        Private _email As String
        
        Private _fax As String
        
        Private _gyousyu As String
        
        Private _keiyakukaishi As Date
        
        Private _keiyakusyuryo As System.Nullable(Of Date)
        
        Private _koshinbi As System.Nullable(Of Date)
        
        Private _kubun01 As String
        
        Private _kubun02 As String
        
        Private _kubun03 As String
        
        Private _kubun04 As String
        
        Private _kubun05 As String
        
        Private _password As String
        
        Private _portalID As Integer
        
        Private _sessionid As String
        
        Private _shiyousyaname As String
        
        Private _syanaibiko As String
        
        Private _tel As String
        
        Private _torokubi As Date
        
        Private _torokubi_User As System.Nullable(Of Date)
        
        Private _torokusu As Integer
        
        Private _username As String
        
        Private _username_yomi As String
        
        Private _yakusyoku As String
        
        Private _reserve01 As String
        
        Private _reserve02 As String
        
        Private _pdfServerName As String
        
        Private _reserve04 As String
        
        Private _reserve05 As String
        
        Private _zip As String
        
        ''' <summary>
        ''' The pattern must match the whole value, so 4 to 12 characters are needed, each a word
        ''' character, a hyphen, or one in the ASCII range from @ to ~: "abcd" passes, "abc" fails
        ''' on length and "ab!d" fails because ! is outside the class. Nothing and empty values are
        ''' not checked by the pattern.
        ''' </summary>
        <RegularExpression("[\w@-~\-]{4,12}", ErrorMessage:="{0}:半角英数字記号 4～12桁で入力してください"),  _
         DataMember(),  _
         Display(Name:="アカウント", Order:=11),  _
         StringLength(50)>  _
        Public Property account() As String
            Get
                Return Me._account
            End Get
            Set
                ' The shared String.Equals accepts Nothing on either side, so assigning the same
                ' text, or Nothing over Nothing, leaves the entity untouched with no hooks and no
                ' validation; Nothing and "" count as different, so switching between them is a
                ' real change.
                If (Not String.Equals(Me._account, value)) Then
                    ' Raised before validation and assignment so the entity can note the member is
                    ' about to change while the old value is still in the field.
                    Me.RaiseDataMemberChanging("account")
                    ' Validation runs against the attributes on this property before the field is
                    ' written, so an invalid value is checked while the previous value is still
                    ' stored.
                    Me.ValidateProperty("account", value)
                    Me._account = value
                    ' Raised only after the field holds the new value, so listeners that read the
                    ' property see the updated text.
                    Me.RaiseDataMemberChanged("account")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Key property: Editable(false, AllowInitialValue:=true) lets the key be set on a new
        ''' entity but marks it not editable afterwards, and RoundtripOriginal sends its original
        ''' value back with updates.
        ''' </summary>
        <Required(ErrorMessage:="{0}:必須項目です。"),  _
         Display(Name:="注文番号", Order:=0),  _
         DataMember(),  _
         Editable(false, AllowInitialValue:=true),  _
         RoundtripOriginal(),  _
         StringLength(20),  _
         Key()>  _
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set
                ' Unlike the other setters, the key setter skips RaiseDataMemberChanging and
                ' RaiseDataMemberChanged and only raises a property-changed notification after
                ' validating and storing.
                If (Not String.Equals(Me._accountID, value)) Then
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    Me.RaisePropertyChanged("accountID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required rejects Nothing, empty and whitespace-only text, so "   " fails here even
        ''' though it is within the 100-character limit.
        ''' </summary>
        <Required(ErrorMessage:="{0}:必須項目です。"),  _
         DataMember(),  _
         StringLength(100),  _
         Display(Name:="住所1", Order:=8)>  _
        Public Property address() As String
            Get
                Return Me._address
            End Get
            Set
                If (Not String.Equals(Me._address, value)) Then
                    Me.RaiseDataMemberChanging("address")
                    Me.ValidateProperty("address", value)
                    Me._address = value
                    Me.RaiseDataMemberChanged("address")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Without Required, Nothing and empty text pass; StringLength only caps the value at 100
        ''' characters.
        ''' </summary>
        <StringLength(100),  _
         Display(Name:="住所2", Order:=9),  _
         DataMember()>  _
        Public Property address2() As String
            Get
                Return Me._address2
            End Get
            Set
                If (Not String.Equals(Me._address2, value)) Then
                    Me.RaiseDataMemberChanging("address2")
                    Me.ValidateProperty("address2", value)
                    Me._address2 = value
                    Me.RaiseDataMemberChanged("address2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Carries no validation attributes, so ValidateProperty has no rule beyond the property's
        ''' type to apply.
        ''' </summary>
        <DataMember()>  _
        Public Property agencyID() As System.Nullable(Of Integer)
            Get
                Return Me._agencyID
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal but Nothing and 0 as
                ' different, so clearing a stored 0 to Nothing runs the full change sequence.
                If (Not Me._agencyID.Equals(value)) Then
                    Me.RaiseDataMemberChanging("agencyID")
                    Me.ValidateProperty("agencyID", value)
                    Me._agencyID = value
                    Me.RaiseDataMemberChanged("agencyID")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(100)>  _
        Public Property agencyName() As String
            Get
                Return Me._agencyName
            End Get
            Set
                If (Not String.Equals(Me._agencyName, value)) Then
                    Me.RaiseDataMemberChanging("agencyName")
                    Me.ValidateProperty("agencyName", value)
                    Me._agencyName = value
                    Me.RaiseDataMemberChanged("agencyName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Length-limited to 4000 characters and has no Display attribute, unlike most of the
        ''' length-limited fields around it.
        ''' </summary>
        <DataMember(),  _
         StringLength(4000)>  _
        Public Property bikou() As String
            Get
                Return Me._bikou
            End Get
            Set
                If (Not String.Equals(Me._bikou, value)) Then
                    Me.RaiseDataMemberChanging("bikou")
                    Me.ValidateProperty("bikou", value)
                    Me._bikou = value
                    Me.RaiseDataMemberChanged("bikou")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50),  _
         Display(Name:="部署名", Order:=3)>  _
        Public Property busyo() As String
            Get
                Return Me._busyo
            End Get
            Set
                If (Not String.Equals(Me._busyo, value)) Then
                    Me.RaiseDataMemberChanging("busyo")
                    Me.ValidateProperty("busyo", value)
                    Me._busyo = value
                    Me.RaiseDataMemberChanged("busyo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Only a length limit applies; Nothing and empty text both pass.
        ''' </summary>
        <StringLength(100),  _
         Display(Description:="gff", Name:="契約主体名", Order:=1),  _
         DataMember()>  _
        Public Property company() As String
            Get
                Return Me._company
            End Get
            Set
                If (Not String.Equals(Me._company, value)) Then
                    Me.RaiseDataMemberChanging("company")
                    Me.ValidateProperty("company", value)
                    Me._company = value
                    Me.RaiseDataMemberChanged("company")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each character must be in the printable ASCII range from space to ~ or in the range from
        ''' ｡ to ﾟ, and the * allows an empty value; a character outside both ranges fails the whole
        ''' value.
        ''' </summary>
        <DataMember(),  _
         StringLength(100),  _
         RegularExpression("[ -~｡-ﾟ]*", ErrorMessage:="{0}:半角で入力してください"),  _
         Display(Name:="　フリガナ", Order:=2)>  _
        Public Property company_yomi() As String
            Get
                Return Me._company_yomi
            End Get
            Set
                If (Not String.Equals(Me._company_yomi, value)) Then
                    Me.RaiseDataMemberChanging("company_yomi")
                    Me.ValidateProperty("company_yomi", value)
                    Me._company_yomi = value
                    Me.RaiseDataMemberChanged("company_yomi")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same character class as account but 6 to 8 long: "abc123" passes, "abc12" fails with 5
        ''' characters and "abc123456" fails with 9.
        ''' </summary>
        <StringLength(50),  _
         RegularExpression("[\w@-~\-]{6,8}", ErrorMessage:="{0}:半角英数字記号 6～8桁で入力してください"),  _
         Display(Name:="注文認証キー", Order:=11),  _
         DataMember()>  _
        Public Property cyumonNinsyokey() As String
            Get
                Return Me._cyumonNinsyokey
            End Get
            Set
                If (Not String.Equals(Me._cyumonNinsyokey, value)) Then
                    Me.RaiseDataMemberChanging("cyumonNinsyokey")
                    Me.ValidateProperty("cyumonNinsyokey", value)
                    Me._cyumonNinsyokey = value
                    Me.RaiseDataMemberChanged("cyumonNinsyokey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Range bounds are strings converted to Date when validating; Required cannot reject a
        ''' non-nullable Date, so a value left at the default falls below the 1900/1/1 minimum and
        ''' fails Range instead.
        ''' </summary>
        <DataMember(),  _
         Display(Name:="注文認証キー期限", Order:=12),  _
         Required(ErrorMessage:="{0}:必須項目です。"),  _
         Range(GetType(Date), "1900/1/1", "9999/12/31")>  _
        Public Property cyumonNinsyokeykigen() As Date
            Get
                Return Me._cyumonNinsyokeykigen
            End Get
            Set
                ' Date inequality compares the full value including time of day, so 10:00 and
                ' 10:01 on the same date count as a change.
                If (Me._cyumonNinsyokeykigen <> value) Then
                    Me.RaiseDataMemberChanging("cyumonNinsyokeykigen")
                    Me.ValidateProperty("cyumonNinsyokeykigen", value)
                    Me._cyumonNinsyokeykigen = value
                    Me.RaiseDataMemberChanged("cyumonNinsyokeykigen")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable Short with no validation attributes; Nothing and any Short value are accepted.
        ''' </summary>
        <DataMember()>  _
        Public Property cyushiflug() As System.Nullable(Of Short)
            Get
                Return Me._cyushiflug
            End Get
            Set
                If (Not Me._cyushiflug.Equals(value)) Then
                    Me.RaiseDataMemberChanging("cyushiflug")
                    Me.ValidateProperty("cyushiflug", value)
                    Me._cyushiflug = value
                    Me.RaiseDataMemberChanged("cyushiflug")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(100),  _
         Display(Name:="PDFデータパス", Order:=24)>  _
        Public Property datapath() As String
            Get
                Return Me._datapath
            End Get
            Set
                If (Not String.Equals(Me._datapath, value)) Then
                    Me.RaiseDataMemberChanging("datapath")
                    Me.ValidateProperty("datapath", value)
                    Me._datapath = value
                    Me.RaiseDataMemberChanged("datapath")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The serialized member name differs from the property name; renaming the property leaves
        ''' the wire name alone, while changing Name alters the contract.
        ''' </summary>
        <DataMember(Name:="dojiriyosu")>  _
        Public Property SimultaneousUserCount() As System.Nullable(Of Integer)
            Get
                Return Me._simultaneousUserCount
            End Get
            Set
                If (Not Me._simultaneousUserCount.Equals(value)) Then
                    ' The hooks and ValidateProperty take the property name, not the serialized
                    ' member name, because validation looks up this property's attributes by that
                    ' name.
                    Me.RaiseDataMemberChanging("SimultaneousUserCount")
                    Me.ValidateProperty("SimultaneousUserCount", value)
                    Me._simultaneousUserCount = value
                    Me.RaiseDataMemberChanged("SimultaneousUserCount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The whole value must be word characters with optional -, +, . or ' separated segments,
        ''' an @, then dotted or hyphenated word segments ending in a dot and word characters; not
        ''' being Required, an empty value skips the pattern.
        ''' </summary>
        <StringLength(50),  _
         RegularExpression("\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*", ErrorMessage:="{0}:正しいメールアドレスを入力してください"),  _
         Display(Name:="メールアドレス", Order:=10),  _
         DataMember()>  _
        Public Property email() As String
            Get
                Return Me._email
            End Get
            Set
                If (Not String.Equals(Me._email, value)) Then
                    Me.RaiseDataMemberChanging("email")
                    Me.ValidateProperty("email", value)
                    Me._email = value
                    Me.RaiseDataMemberChanged("email")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Has a Display name but no Order, unlike most displayed properties in this class.
        ''' </summary>
        <StringLength(50),  _
         Display(Name:="FAX"),  _
         DataMember()>  _
        Public Property fax() As String
            Get
                Return Me._fax
            End Get
            Set
                If (Not String.Equals(Me._fax, value)) Then
                    Me.RaiseDataMemberChanging("fax")
                    Me.ValidateProperty("fax", value)
                    Me._fax = value
                    Me.RaiseDataMemberChanged("fax")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property gyousyu() As String
            Get
                Return Me._gyousyu
            End Get
            Set
                If (Not String.Equals(Me._gyousyu, value)) Then
                    Me.RaiseDataMemberChanging("gyousyu")
                    Me.ValidateProperty("gyousyu", value)
                    Me._gyousyu = value
                    Me.RaiseDataMemberChanged("gyousyu")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Bounded like cyumonNinsyokeykigen: the default Date value falls below the 1900/1/1
        ''' minimum and fails.
        ''' </summary>
        <DataMember(),  _
         Required(ErrorMessage:="{0}:必須項目です。"),  _
         Range(GetType(Date), "1900/1/1", "9999/12/31"),  _
         Display(Name:="注文日", Order:=19)>  _
        Public Property keiyakukaishi() As Date
            Get
                Return Me._keiyakukaishi
            End Get
            Set
                If (Me._keiyakukaishi <> value) Then
                    Me.RaiseDataMemberChanging("keiyakukaishi")
                    Me.ValidateProperty("keiyakukaishi", value)
                    Me._keiyakukaishi = value
                    Me.RaiseDataMemberChanged("keiyakukaishi")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable with no Range, so Nothing is accepted and a date earlier than 1900 is not
        ''' bounded here.
        ''' </summary>
        <DataMember(),  _
         Display(Name:="中止申し込み日", Order:=20)>  _
        Public Property keiyakusyuryo() As System.Nullable(Of Date)
            Get
                Return Me._keiyakusyuryo
            End Get
            Set
                If (Not Me._keiyakusyuryo.Equals(value)) Then
                    Me.RaiseDataMemberChanging("keiyakusyuryo")
                    Me.ValidateProperty("keiyakusyuryo", value)
                    Me._keiyakusyuryo = value
                    Me.RaiseDataMemberChanged("keiyakusyuryo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable Date without validation attributes.
        ''' </summary>
        <DataMember()>  _
        Public Property koshinbi() As System.Nullable(Of Date)
            Get
                Return Me._koshinbi
            End Get
            Set
                If (Not Me._koshinbi.Equals(value)) Then
                    Me.RaiseDataMemberChanging("koshinbi")
                    Me.ValidateProperty("koshinbi", value)
                    Me._koshinbi = value
                    Me.RaiseDataMemberChanged("koshinbi")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Range(9, 9) is applied to a String, so the text is converted to a number before
        ''' comparing; only a value that converts to 9 lies in range, and Nothing or empty text is
        ''' not checked.
        ''' </summary>
        <StringLength(50),  _
         Display(Name:="メール送信未対象", Order:=21),  _
         DataMember(),  _
         Range(9, 9)>  _
        Public Property kubun01() As String
            Get
                Return Me._kubun01
            End Get
            Set
                If (Not String.Equals(Me._kubun01, value)) Then
                    Me.RaiseDataMemberChanging("kubun01")
                    Me.ValidateProperty("kubun01", value)
                    Me._kubun01 = value
                    Me.RaiseDataMemberChanged("kubun01")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The text is converted to a number and must lie between 0 and 999999: "1024" passes,
        ''' while "1000000" and "-1" fail.
        ''' </summary>
        <StringLength(50),  _
         DataMember(),  _
         Range(0, 999999),  _
         Display(Name:="ローカルPDFの保存MAXサイズ(MB)", Order:=22)>  _
        Public Property kubun02() As String
            Get
                Return Me._kubun02
            End Get
            Set
                If (Not String.Equals(Me._kubun02, value)) Then
                    Me.RaiseDataMemberChanging("kubun02")
                    Me.ValidateProperty("kubun02", value)
                    Me._kubun02 = value
                    Me.RaiseDataMemberChanged("kubun02")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain length-limited string; no other rule applies.
        ''' </summary>
        <DataMember(),  _
         StringLength(50)>  _
        Public Property kubun03() As String
            Get
                Return Me._kubun03
            End Get
            Set
                If (Not String.Equals(Me._kubun03, value)) Then
                    Me.RaiseDataMemberChanging("kubun03")
                    Me.ValidateProperty("kubun03", value)
                    Me._kubun03 = value
                    Me.RaiseDataMemberChanged("kubun03")
                End If
            End Set
        End Property
        
        <StringLength(50),  _
         DataMember()>  _
        Public Property kubun04() As String
            Get
                Return Me._kubun04
            End Get
            Set
                If (Not String.Equals(Me._kubun04, value)) Then
                    Me.RaiseDataMemberChanging("kubun04")
                    Me.ValidateProperty("kubun04", value)
                    Me._kubun04 = value
                    Me.RaiseDataMemberChanged("kubun04")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property kubun05() As String
            Get
                Return Me._kubun05
            End Get
            Set
                If (Not String.Equals(Me._kubun05, value)) Then
                    Me.RaiseDataMemberChanging("kubun05")
                    Me.ValidateProperty("kubun05", value)
                    Me._kubun05 = value
                    Me.RaiseDataMemberChanged("kubun05")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same character class as account, 6 to 12 long: "abc123" passes and "abc12" fails; not
        ''' being Required, an empty value skips the pattern.
        ''' </summary>
        <StringLength(50),  _
         RegularExpression("[\w@-~\-]{6,12}", ErrorMessage:="{0}:半角英数字記号 6～12桁で入力してください"),  _
         DataMember(),  _
         Display(Name:="パスワード", Order:=12)>  _
        Public Property password() As String
            Get
                Return Me._password
            End Get
            Set
                If (Not String.Equals(Me._password, value)) Then
                    Me.RaiseDataMemberChanging("password")
                    Me.ValidateProperty("password", value)
                    Me._password = value
                    Me.RaiseDataMemberChanged("password")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer with no validation attributes; a new entity starts at 0.
        ''' </summary>
        <DataMember()>  _
        Public Property PortalID() As Integer
            Get
                ' Returns the stored value with no lookup or conversion.
                Return Me._portalID
            End Get
            Set
                If (Me._portalID <> value) Then
                    Me.RaiseDataMemberChanging("PortalID")
                    Me.ValidateProperty("PortalID", value)
                    Me._portalID = value
                    Me.RaiseDataMemberChanged("PortalID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Only a 50-character cap applies.
        ''' </summary>
        <DataMember(),  _
         StringLength(50)>  _
        Public Property sessionid() As String
            Get
                Return Me._sessionid
            End Get
            Set
                If (Not String.Equals(Me._sessionid, value)) Then
                    Me.RaiseDataMemberChanging("sessionid")
                    Me.ValidateProperty("sessionid", value)
                    Me._sessionid = value
                    Me.RaiseDataMemberChanged("sessionid")
                End If
            End Set
        End Property
        
        <StringLength(50),  _
         DataMember()>  _
        Public Property shiyousyaname() As String
            Get
                Return Me._shiyousyaname
            End Get
            Set
                If (Not String.Equals(Me._shiyousyaname, value)) Then
                    Me.RaiseDataMemberChanging("shiyousyaname")
                    Me.ValidateProperty("shiyousyaname", value)
                    Me._shiyousyaname = value
                    Me.RaiseDataMemberChanged("shiyousyaname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same 4000-character cap as bikou, but with a Display name and order.
        ''' </summary>
        <DataMember(),  _
         StringLength(4000),  _
         Display(Name:="更新メモ", Order:=18)>  _
        Public Property syanaibiko() As String
            Get
                Return Me._syanaibiko
            End Get
            Set
                If (Not String.Equals(Me._syanaibiko, value)) Then
                    Me.RaiseDataMemberChanging("syanaibiko")
                    Me.ValidateProperty("syanaibiko", value)
                    Me._syanaibiko = value
                    Me.RaiseDataMemberChanged("syanaibiko")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Needs three hyphen-separated digit groups of 2 to 5, 1 to 4 and exactly 4 digits,
        ''' covering the whole value: "03-1234-5678" passes, "0312345678" fails without hyphens and
        ''' "03-1234-567" fails with only 3 final digits.
        ''' </summary>
        <RegularExpression("\d{2,5}-\d{1,4}-\d{4}", ErrorMessage:="{0}:正しい電話番号を入力してください"),  _
         Display(Name:="電話番号", Order:=6),  _
         Required(ErrorMessage:="{0}:必須項目です。"),  _
         DataMember(),  _
         StringLength(50)>  _
        Public Property tel() As String
            Get
                Return Me._tel
            End Get
            Set
                If (Not String.Equals(Me._tel, value)) Then
                    Me.RaiseDataMemberChanging("tel")
                    Me.ValidateProperty("tel", value)
                    Me._tel = value
                    Me.RaiseDataMemberChanged("tel")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required plus a 1900/1/1 to 9999/12/31 Range on a non-nullable Date; only Range can
        ''' reject the default value.
        ''' </summary>
        <DataMember(),  _
         Range(GetType(Date), "1900/1/1", "9999/12/31"),  _
         Display(Name:="登録日", Order:=15),  _
         Required(ErrorMessage:="{0}:必須項目です。")>  _
        Public Property torokubi() As Date
            Get
                Return Me._torokubi
            End Get
            Set
                If (Me._torokubi <> value) Then
                    Me.RaiseDataMemberChanging("torokubi")
                    Me.ValidateProperty("torokubi", value)
                    Me._torokubi = value
                    Me.RaiseDataMemberChanged("torokubi")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable, so unlike torokubi it has no Range and may be left as Nothing.
        ''' </summary>
        <DataMember(),  _
         Display(Name:="ユーザー登録日", Order:=16)>  _
        Public Property torokubi_User() As System.Nullable(Of Date)
            Get
                Return Me._torokubi_User
            End Get
            Set
                If (Not Me._torokubi_User.Equals(value)) Then
                    Me.RaiseDataMemberChanging("torokubi_User")
                    Me.ValidateProperty("torokubi_User", value)
                    Me._torokubi_User = value
                    Me.RaiseDataMemberChanged("torokubi_User")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required cannot reject an Integer, so any value including the default 0 passes
        ''' validation.
        ''' </summary>
        <Required(ErrorMessage:="{0}:必須項目です。"),  _
         DataMember(),  _
         Display(Name:="登録可能機器台数", Order:=21)>  _
        Public Property torokusu() As Integer
            Get
                Return Me._torokusu
            End Get
            Set
                If (Me._torokusu <> value) Then
                    Me.RaiseDataMemberChanging("torokusu")
                    Me.ValidateProperty("torokusu", value)
                    Me._torokusu = value
                    Me.RaiseDataMemberChanged("torokusu")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so Nothing, empty and whitespace-only names fail before the 50-character limit
        ''' is considered.
        ''' </summary>
        <Required(ErrorMessage:="{0}:必須項目です。"),  _
         DataMember(),  _
         StringLength(50),  _
         Display(Name:="担当者(契約者)", Order:=4)>  _
        Public Property username() As String
            Get
                Return Me._username
            End Get
            Set
                If (Not String.Equals(Me._username, value)) Then
                    Me.RaiseDataMemberChanging("username")
                    Me.ValidateProperty("username", value)
                    Me._username = value
                    Me.RaiseDataMemberChanged("username")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike company_yomi, no pattern restricts which characters may be entered; only length
        ''' is checked.
        ''' </summary>
        <DataMember(),  _
         Display(Name:="　ふりがな", Order:=5),  _
         StringLength(50)>  _
        Public Property username_yomi() As String
            Get
                Return Me._username_yomi
            End Get
            Set
                If (Not String.Equals(Me._username_yomi, value)) Then
                    Me.RaiseDataMemberChanging("username_yomi")
                    Me.ValidateProperty("username_yomi", value)
                    Me._username_yomi = value
                    Me.RaiseDataMemberChanged("username_yomi")
                End If
            End Set
        End Property
        
        <StringLength(50),  _
         DataMember()>  _
        Public Property yakusyoku() As String
            Get
                Return Me._yakusyoku
            End Get
            Set
                If (Not String.Equals(Me._yakusyoku, value)) Then
                    Me.RaiseDataMemberChanging("yakusyoku")
                    Me.ValidateProperty("yakusyoku", value)
                    Me._yakusyoku = value
                    Me.RaiseDataMemberChanged("yakusyoku")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as yobi01; the hooks and validation use the property name Reserve01.
        ''' </summary>
        <DataMember(Name:="yobi01"),  _
         StringLength(100)>  _
        Public Property Reserve01() As String
            Get
                Return Me._reserve01
            End Get
            Set
                If (Not String.Equals(Me._reserve01, value)) Then
                    Me.RaiseDataMemberChanging("Reserve01")
                    Me.ValidateProperty("Reserve01", value)
                    Me._reserve01 = value
                    Me.RaiseDataMemberChanged("Reserve01")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as yobi02; the hooks and validation use the property name Reserve02.
        ''' </summary>
        <StringLength(100),  _
         DataMember(Name:="yobi02")>  _
        Public Property Reserve02() As String
            Get
                Return Me._reserve02
            End Get
            Set
                If (Not String.Equals(Me._reserve02, value)) Then
                    Me.RaiseDataMemberChanging("Reserve02")
                    Me.ValidateProperty("Reserve02", value)
                    Me._reserve02 = value
                    Me.RaiseDataMemberChanged("Reserve02")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as yobi03 while exposed as PdfServerName, so the name shown in code and the
        ''' one on the wire differ.
        ''' </summary>
        <DataMember(Name:="yobi03"),  _
         Display(Name:="PDFｻｰﾊﾞｰ", Order:=23),  _
         StringLength(100)>  _
        Public Property PdfServerName() As String
            Get
                Return Me._pdfServerName
            End Get
            Set
                If (Not String.Equals(Me._pdfServerName, value)) Then
                    Me.RaiseDataMemberChanging("PdfServerName")
                    Me.ValidateProperty("PdfServerName", value)
                    Me._pdfServerName = value
                    Me.RaiseDataMemberChanged("PdfServerName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as yobi04, with a 4000-character cap unlike Reserve01 to Reserve03.
        ''' </summary>
        <StringLength(4000),  _
         DataMember(Name:="yobi04")>  _
        Public Property Reserve04() As String
            Get
                Return Me._reserve04
            End Get
            Set
                If (Not String.Equals(Me._reserve04, value)) Then
                    Me.RaiseDataMemberChanging("Reserve04")
                    Me.ValidateProperty("Reserve04", value)
                    Me._reserve04 = value
                    Me.RaiseDataMemberChanged("Reserve04")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as yobi05, also capped at 4000 characters.
        ''' </summary>
        <DataMember(Name:="yobi05"),  _
         StringLength(4000)>  _
        Public Property Reserve05() As String
            Get
                Return Me._reserve05
            End Get
            Set
                If (Not String.Equals(Me._reserve05, value)) Then
                    Me.RaiseDataMemberChanging("Reserve05")
                    Me.ValidateProperty("Reserve05", value)
                    Me._reserve05 = value
                    Me.RaiseDataMemberChanged("Reserve05")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Anchored pattern of 3 digits, an optional hyphen, then 4 digits: "123-4567" and
        ''' "1234567" pass, "12-34567" fails; Required rejects empty input before the pattern
        ''' applies.
        ''' </summary>
        <RegularExpression("^[0-9]{3}[\-]?[0-9]{4}$", ErrorMessage:="{0}:正しい郵便番号を入力してください"),  _
         Required(ErrorMessage:="{0}:必須項目です。"),  _
         StringLength(50),  _
         Display(Name:="郵便番号", Order:=7),  _
         DataMember()>  _
        Public Property zip() As String
            Get
                Return Me._zip
            End Get
            Set
                If (Not String.Equals(Me._zip, value)) Then
                    Me.RaiseDataMemberChanging("zip")
                    Me.ValidateProperty("zip", value)
                    Me._zip = value
                    Me.RaiseDataMemberChanged("zip")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes the value of the entity's key properties.
        '''</summary>
        '''<returns>A value that can act as a key for this entity.</returns>
        Public Overrides Function GetIdentity() As Object
            ' The key is accountID alone, so two instances with the same accountID share one
            ' identity, and an entity whose accountID is still Nothing returns Nothing.
            Return Me._accountID
        End Function
    End Class
    
    ''' <summary>
    ''' License entity identified by the combination of accountID, kubun and userID rather than by
    ''' one field.
    ''' </summary>
    <DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Public NotInheritable Class T_Account_License
        Inherits Entity
        
        ''' <summary>
        ''' Backing fields; the key fields are written only through setters that raise a
        ''' property-changed notification alone, while the others use the full data-member hooks.
        ''' </summary>
        Private _accountID As String
        
        Private _kubun As String
        
        Private _kubun2 As String
        
        Private _license As System.Nullable(Of Integer)
        
        Private _lastProcessedDate As System.Nullable(Of Date)
        
        Private _userID As Integer
        
        ''' <summary>
        ''' First of three key parts, with the same settable-once key attributes as
        ''' T_Account.accountID; plain Required here uses the default validation message.
        ''' </summary>
        <Required(),  _
         DataMember(),  _
         StringLength(20),  _
         RoundtripOriginal(),  _
         Key(),  _
         Editable(false, AllowInitialValue:=true)>  _
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set
                ' Unchanged values return early; a changed key is validated and stored, then only
                ' a property-changed notification is raised.
                If (Not String.Equals(Me._accountID, value)) Then
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    Me.RaisePropertyChanged("accountID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Second key part; Required means Nothing, empty or whitespace-only text fails validation.
        ''' </summary>
        <RoundtripOriginal(),  _
         Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         DataMember(),  _
         Required(),  _
         StringLength(50)>  _
        Public Property kubun() As String
            Get
                Return Me._kubun
            End Get
            Set
                ' Same key-setter sequence as accountID: validate, store, then notify, with no
                ' data-member hooks.
                If (Not String.Equals(Me._kubun, value)) Then
                    Me.ValidateProperty("kubun", value)
                    Me._kubun = value
                    Me.RaisePropertyChanged("kubun")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Not part of the key, so it uses the full changing, validate, store, changed sequence.
        ''' </summary>
        <DataMember(),  _
         StringLength(50)>  _
        Public Property kubun2() As String
            Get
                Return Me._kubun2
            End Get
            Set
                If (Not String.Equals(Me._kubun2, value)) Then
                    Me.RaiseDataMemberChanging("kubun2")
                    Me.ValidateProperty("kubun2", value)
                    Me._kubun2 = value
                    Me.RaiseDataMemberChanged("kubun2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable Integer with no validation attributes; Nothing and 0 are distinct values for
        ''' the equality check below.
        ''' </summary>
        <DataMember()>  _
        Public Property License() As System.Nullable(Of Integer)
            Get
                Return Me._license
            End Get
            Set
                If (Not Me._license.Equals(value)) Then
                    Me.RaiseDataMemberChanging("License")
                    Me.ValidateProperty("License", value)
                    Me._license = value
                    Me.RaiseDataMemberChanged("License")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as saisyuriyobi; the hooks and validation use the property name
        ''' LastProcessedDate.
        ''' </summary>
        <DataMember(Name:="saisyuriyobi")>  _
        Public Property LastProcessedDate() As System.Nullable(Of Date)
            Get
                Return Me._lastProcessedDate
            End Get
            Set
                If (Not Me._lastProcessedDate.Equals(value)) Then
                    Me.RaiseDataMemberChanging("LastProcessedDate")
                    Me.ValidateProperty("LastProcessedDate", value)
                    Me._lastProcessedDate = value
                    Me.RaiseDataMemberChanged("LastProcessedDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Third key part, an Integer with no Required, so a new entity carries 0 here until set.
        ''' </summary>
        <DataMember(),  _
         RoundtripOriginal(),  _
         Editable(false, AllowInitialValue:=true),  _
         Key()>  _
        Public Property userID() As Integer
            Get
                Return Me._userID
            End Get
            Set
                ' Integer inequality decides whether the key setter runs; assigning the current
                ' number does nothing.
                If (Me._userID <> value) Then
                    Me.ValidateProperty("userID", value)
                    Me._userID = value
                    Me.RaisePropertyChanged("userID")
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes the value of the entity's key properties.
        '''</summary>
        '''<returns>A value that can act as a key for this entity.</returns>
        Public Overrides Function GetIdentity() As Object
            ' Only the two String key parts can be Nothing; userID is an Integer, so it always has
            ' a value and needs no check.
            If ((Me._accountID Is Nothing)  _
                        OrElse (Me._kubun Is Nothing)) Then
                ' With either String key part missing, the entity has no identity yet; for example
                ' accountID set but kubun still Nothing returns Nothing.
                Return Nothing
            Else
                ' The type arguments follow the argument order String, String, Integer; two rows
                ' share an identity only when all three parts are equal, so ("A1", "X", 5) and
                ' ("A1", "X", 6) are distinct.
                Return EntityKey.Create(Of String, String, Integer)(Me._accountID, Me._kubun, Me._userID)
            End If
        End Function
    End Class
End Namespace
