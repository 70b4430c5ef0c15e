' Client-side entity classes for five tables, each derived from the RIA Services Entity base so
' that a domain context can load, track and submit them. Every property setter follows the same
' sequence. It returns early when the new value equals the stored one, validates the incoming
' value against the property's attributes, stores it, then raises a notification. Key members
' raise a plain property-changed event, while the other members raise the data-member
' changing/changed pair around the write. Each GetIdentity override combines the members marked
' Key into the value the framework matches instances by; in all classes except T_Log, it returns
' Nothing while a string key part is still unset.
Imports System.ComponentModel.DataAnnotations
Imports System.Runtime.Serialization
Imports System.ServiceModel.DomainServices.Client

Namespace Web

    '''<summary>
    ''' T_kengen_kubun テーブル
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>
    Public NotInheritable Class T_kengen_kubun
        Inherits Entity

        ''' <summary>
        ''' Row type keyed on accountID, ID and Kubun together. It holds the keiyakukaishi and
        ''' keiyakusyuryo year/month pairs, optional dateS and dateE values, a License count and
        ''' yobi01. The constructor only calls the Entity base, so strings start as Nothing, numbers
        ''' as 0 and the nullable members without a value.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        ''' accountID プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <Required()>
        <StringLength(20)>
        <DataMember()>
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set(ByVal value As String)
                ' The shared String.Equals overload compares ordinally and case-sensitively, so
                ' two Nothing values count as equal and fire nothing, while changing only letter
                ' case ("abc" to "ABC") counts as a change.
                If (Not String.Equals(Me._accountID, value)) Then
                    ' Validation sees the incoming value before the field is written, against
                    ' Required and StringLength(20); Nothing or a 21-character ID fails this
                    ' check.
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    ' Key members raise only the plain property-changed notification, not the
                    ' data-member pair the other members use; with Editable(False,
                    ' AllowInitialValue:=True) the key is meant to be set on a new instance and
                    ' not edited afterwards.
                    Me.RaisePropertyChanged("accountID")
                End If
            End Set
        End Property
        ''' <summary>
        ''' GetIdentity reads this field directly, so while it is Nothing the entity has no
        ''' identity.
        ''' </summary>
        Private _accountID As String

        '''<summary>
        ''' dateE プロパティ
        '''</summary>
        <DataMember()>
        Public Property dateE() As System.Nullable(Of Date)
            Get
                Return Me._dateE
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' Nullable Equals treats two empty values as equal and an empty value versus a set
                ' date as different, so clearing an already empty dateE raises nothing.
                If (Not Me._dateE.Equals(value)) Then
                    ' The changing notice goes out before validation and the write, while the
                    ' prior value is still stored; the changed notice follows only once the new
                    ' value is in place.
                    Me.RaiseDataMemberChanging("dateE")
                    Me.ValidateProperty("dateE", value)
                    Me._dateE = value
                    Me.RaiseDataMemberChanged("dateE")
                End If
            End Set
        End Property
        Private _dateE As System.Nullable(Of Date)

        '''<summary>
        ''' dateS プロパティ
        '''</summary>
        <DataMember()>
        Public Property dateS() As System.Nullable(Of Date)
            Get
                Return Me._dateS
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                If (Not Me._dateS.Equals(value)) Then
                    Me.RaiseDataMemberChanging("dateS")
                    ' dateS and dateE are validated independently; nothing here requires dateS to
                    ' come before dateE.
                    Me.ValidateProperty("dateS", value)
                    Me._dateS = value
                    Me.RaiseDataMemberChanged("dateS")
                End If
            End Set
        End Property
        Private _dateS As System.Nullable(Of Date)

        '''<summary>
        ''' ID プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property ID() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                ' Integer comparison, so reassigning the current ID, 0 on a new instance, raises
                ' no notification.
                If (Me._id <> value) Then
                    Me.ValidateProperty("ID", value)
                    Me._id = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        ''' <summary>
        ''' As an Integer this key part always has a value, which is why GetIdentity tests only the
        ''' two string parts.
        ''' </summary>
        Private _id As Integer

        '''<summary>
        ''' keiyakukaishi_month プロパティ
        '''</summary>
        <Range(1, 12)>
        <DataMember()>
        Public Property keiyakukaishi_month() As Decimal
            Get
                Return Me._keiyakukaishi_month
            End Get
            Set(ByVal value As Decimal)
                ' Decimal comparison is by value, so assigning 4.0 when 4 is stored counts as
                ' unchanged and skips validation and events.
                If (Me._keiyakukaishi_month <> value) Then
                    Me.RaiseDataMemberChanging("keiyakukaishi_month")
                    ' Range(1, 12) is inclusive: 1 and 12 pass, 0 and 13 fail. A new instance
                    ' holds 0, outside the range, until a month is assigned.
                    Me.ValidateProperty("keiyakukaishi_month", value)
                    Me._keiyakukaishi_month = value
                    Me.RaiseDataMemberChanged("keiyakukaishi_month")
                End If
            End Set
        End Property
        Private _keiyakukaishi_month As Decimal

        '''<summary>
        ''' keiyakukaishi_year プロパティ
        '''</summary>
        <Range(2000, 9999)>
        <DataMember()>
        Public Property keiyakukaishi_year() As Decimal
            Get
                Return Me._keiyakukaishi_year
            End Get
            Set(ByVal value As Decimal)
                If (Me._keiyakukaishi_year <> value) Then
                    Me.RaiseDataMemberChanging("keiyakukaishi_year")
                    ' Range(2000, 9999) is inclusive, so 1999 fails, and the default 0 also lies
                    ' below the range.
                    Me.ValidateProperty("keiyakukaishi_year", value)
                    Me._keiyakukaishi_year = value
                    Me.RaiseDataMemberChanged("keiyakukaishi_year")
                End If
            End Set
        End Property
        Private _keiyakukaishi_year As Decimal

        '''<summary>
        ''' keiyakusyuryo_month プロパティ
        '''</summary>
        <Range(1, 12)>
        <DataMember()>
        Public Property keiyakusyuryo_month() As System.Nullable(Of Decimal)
            Get
                Return Me._keiyakusyuryo_month
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                ' For the nullable member, Equals compares HasValue and then the value, so 3
                ' replacing an empty value is a change, and empty replacing empty is not.
                If (Not Me._keiyakusyuryo_month.Equals(value)) Then
                    Me.RaiseDataMemberChanging("keiyakusyuryo_month")
                    ' Range treats an empty value as valid, so the month may stay unset, while the
                    ' same 1 to 12 bound applies once a value is given.
                    Me.ValidateProperty("keiyakusyuryo_month", value)
                    Me._keiyakusyuryo_month = value
                    Me.RaiseDataMemberChanged("keiyakusyuryo_month")
                End If
            End Set
        End Property
        Private _keiyakusyuryo_month As System.Nullable(Of Decimal)

        '''<summary>
        ''' keiyakusyuryo_year プロパティ
        '''</summary>
        <Range(2000, 9999)>
        <DataMember()>
        Public Property keiyakusyuryo_year() As System.Nullable(Of Decimal)
            Get
                Return Me._keiyakusyuryo_year
            End Get
            Set(ByVal value As System.Nullable(Of Decimal))
                If (Not Me._keiyakusyuryo_year.Equals(value)) Then
                    Me.RaiseDataMemberChanging("keiyakusyuryo_year")
                    ' An empty year passes Range and a set one must lie in 2000 to 9999. No rule
                    ' ties it to keiyakukaishi_year, so an earlier year than that one is not
                    ' rejected here.
                    Me.ValidateProperty("keiyakusyuryo_year", value)
                    Me._keiyakusyuryo_year = value
                    Me.RaiseDataMemberChanged("keiyakusyuryo_year")
                End If
            End Set
        End Property
        Private _keiyakusyuryo_year As System.Nullable(Of Decimal)

        '''<summary>
        ''' Kubun プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <Required()>
        <StringLength(50)>
        <DataMember()>
        Public Property Kubun() As String
            Get
                Return Me._kubun
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._kubun, value)) Then
                    ' Kubun must be present and at most 50 characters; it is the third part of the
                    ' composite key.
                    Me.ValidateProperty("Kubun", value)
                    Me._kubun = value
                    Me.RaisePropertyChanged("Kubun")
                End If
            End Set
        End Property
        Private _kubun As String

        '''<summary>
        ''' License プロパティ
        '''</summary>
        <Range(0, 100000)>
        <DataMember()>
        Public Property License() As Integer
            Get
                Return Me._license
            End Get
            Set(ByVal value As Integer)
                If (Me._license <> value) Then
                    Me.RaiseDataMemberChanging("License")
                    ' License must lie between 0 and 100000 inclusive, so negative counts fail,
                    ' and the default 0 is already valid.
                    Me.ValidateProperty("License", value)
                    Me._license = value
                    Me.RaiseDataMemberChanged("License")
                End If
            End Set
        End Property
        Private _license As Integer

        '''<summary>
        ''' yobi01 プロパティ
        '''</summary>
        <StringLength(50)>
        <DataMember()>
        Public Property yobi01() As String
            Get
                Return Me._yobi01
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._yobi01, value)) Then
                    Me.RaiseDataMemberChanging("yobi01")
                    ' yobi01 is optional: StringLength lets Nothing through and only limits a set
                    ' value to 50 characters.
                    Me.ValidateProperty("yobi01", value)
                    Me._yobi01 = value
                    Me.RaiseDataMemberChanged("yobi01")
                End If
            End Set
        End Property
        Private _yobi01 As String

#Region "Entity に必要な Entity キー・フレームワーク メソッド"

        ''' <summary>
        ''' The key is the tuple (accountID, ID, Kubun) in that order; two instances with account
        ''' "A", ID 0 and Kubun "X" are treated as the same entity.
        ''' </summary>
        Public Overrides Function GetIdentity() As Object
            ' A string key part still at Nothing yields no identity at all rather than a key
            ' containing Nothing; ID needs no test because an Integer always has a value.
            If ((Me._accountID Is Nothing) OrElse (Me._kubun Is Nothing)) Then
                Return Nothing
            End If
            Return EntityKey.Create(Of String, Integer, String)(Me._accountID, Me._id, Me._kubun)
        End Function

#End Region

    End Class

    '''<summary>
    ''' T_kengen_kubun_INSERT_Taisyou テーブル
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>
    Public NotInheritable Class T_kengen_kubun_INSERT_Taisyou
        Inherits Entity

        ''' <summary>
        ''' Row type whose only members are its two key parts, accountID and Shosikubun, which carry
        ''' no Required or StringLength rules unlike the keys in the other classes; the constructor
        ''' leaves both Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        ''' accountID プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._accountID, value)) Then
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    Me.RaisePropertyChanged("accountID")
                End If
            End Set
        End Property
        Private _accountID As String

        '''<summary>
        ''' Shosikubun プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property Shosikubun() As String
            Get
                Return Me._shosikubun
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._shosikubun, value)) Then
                    Me.ValidateProperty("Shosikubun", value)
                    Me._shosikubun = value
                    ' Both members are keys, so this class never raises the data-member
                    ' changing/changed pair; every change is announced as a plain property-changed
                    ' notification.
                    Me.RaisePropertyChanged("Shosikubun")
                End If
            End Set
        End Property
        Private _shosikubun As String

#Region "Entity に必要な Entity キー・フレームワーク メソッド"

        ''' <summary>
        ''' Identity stays Nothing until both accountID and Shosikubun are non-Nothing.
        ''' </summary>
        Public Overrides Function GetIdentity() As Object
            If ((Me._accountID Is Nothing) OrElse (Me._shosikubun Is Nothing)) Then
                Return Nothing
            End If
            ' The two-part key keeps its parts in order, so ("A", "B") and ("B", "A") are
            ' different keys.
            Return EntityKey.Create(Of String, String)(Me._accountID, Me._shosikubun)
        End Function

#End Region

    End Class

    '''<summary>
    ''' T_Kengen_Rireki テーブル
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>
    Public NotInheritable Class T_Kengen_Rireki
        Inherits Entity

        ''' <summary>
        ''' Row type keyed on five members: accountID, koshinbi, Month, ShosekiID and Year. Syori is
        ''' the only ordinary data member. The constructor leaves koshinbi at the default Date and
        ''' the Decimal keys at 0.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        ''' accountID プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <Required()>
        <StringLength(20)>
        <DataMember()>
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._accountID, value)) Then
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    Me.RaisePropertyChanged("accountID")
                End If
            End Set
        End Property
        Private _accountID As String

        '''<summary>
        ''' koshinbi プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property koshinbi() As Date
            Get
                Return Me._koshinbi
            End Get
            Set(ByVal value As Date)
                ' Date comparison uses the stored ticks, so two values on the same day but at
                ' different times differ, and the difference carries into the key.
                If (Me._koshinbi <> value) Then
                    Me.ValidateProperty("koshinbi", value)
                    Me._koshinbi = value
                    Me.RaisePropertyChanged("koshinbi")
                End If
            End Set
        End Property
        Private _koshinbi As Date

        '''<summary>
        ''' Month プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property Month() As Decimal
            Get
                Return Me._month
            End Get
            Set(ByVal value As Decimal)
                If (Me._month <> value) Then
                    ' Unlike the month members of T_kengen_kubun, this Month carries no Range, so
                    ' values outside 1 to 12 are not rejected by validation.
                    Me.ValidateProperty("Month", value)
                    Me._month = value
                    Me.RaisePropertyChanged("Month")
                End If
            End Set
        End Property
        Private _month As Decimal

        '''<summary>
        ''' ShosekiID プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <Required()>
        <StringLength(20)>
        <DataMember()>
        Public Property ShosekiID() As String
            Get
                Return Me._shosekiID
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._shosekiID, value)) Then
                    ' ShosekiID must be present and at most 20 characters; it is one of the two
                    ' key parts GetIdentity checks for Nothing.
                    Me.ValidateProperty("ShosekiID", value)
                    Me._shosekiID = value
                    Me.RaisePropertyChanged("ShosekiID")
                End If
            End Set
        End Property
        Private _shosekiID As String

        '''<summary>
        ''' Syori プロパティ
        '''</summary>
        <Required()>
        <StringLength(20)>
        <DataMember()>
        Public Property Syori() As String
            Get
                Return Me._syori
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._syori, value)) Then
                    ' Syori alone raises the data-member changing/changed pair in this class; it
                    ' is required with a 20-character limit even though it takes no part in
                    ' identity.
                    Me.RaiseDataMemberChanging("Syori")
                    Me.ValidateProperty("Syori", value)
                    Me._syori = value
                    Me.RaiseDataMemberChanged("Syori")
                End If
            End Set
        End Property
        Private _syori As String

        '''<summary>
        ''' Year プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property Year() As Decimal
            Get
                Return Me._year
            End Get
            Set(ByVal value As Decimal)
                If (Me._year <> value) Then
                    ' Year has no Range either, so any Decimal, including the default 0, passes
                    ' validation.
                    Me.ValidateProperty("Year", value)
                    Me._year = value
                    Me.RaisePropertyChanged("Year")
                End If
            End Set
        End Property
        Private _year As Decimal

#Region "Entity に必要な Entity キー・フレームワーク メソッド"

        ''' <summary>
        ''' All five keys form the identity, so rows for the same account and ShosekiID with a
        ''' different koshinbi, Month or Year are distinct entities.
        ''' </summary>
        Public Overrides Function GetIdentity() As Object
            ' Only the string parts are tested: the Date and Decimal parts are value types and
            ' always have a value, even at their defaults.
            If ((Me._accountID Is Nothing) OrElse (Me._shosekiID Is Nothing)) Then
                Return Nothing
            End If
            ' The Object-array form carries the five parts in the order accountID, koshinbi,
            ' Month, ShosekiID, Year, each boxed into the array.
            Return EntityKey.Create(New Object() {Me._accountID, Me._koshinbi, Me._month, Me._shosekiID, Me._year})
        End Function

#End Region

    End Class

    '''<summary>
    ''' T_Log テーブル
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>
    Public NotInheritable Class T_Log
        Inherits Entity

        ''' <summary>
        ''' Row type keyed solely on the integer LogID, with a hiduke date, required kubun01 and
        ''' kubun02, and optional text members capped at 100, 1000 or 4000 characters.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        ''' biko プロパティ
        '''</summary>
        <StringLength(4000)>
        <DataMember()>
        Public Property biko() As String
            Get
                Return Me._biko
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._biko, value)) Then
                    Me.RaiseDataMemberChanging("biko")
                    ' biko accepts Nothing or up to 4000 characters, so a 4001-character value
                    ' fails here.
                    Me.ValidateProperty("biko", value)
                    Me._biko = value
                    Me.RaiseDataMemberChanged("biko")
                End If
            End Set
        End Property
        Private _biko As String

        '''<summary>
        ''' hiduke プロパティ
        '''</summary>
        <DataMember()>
        Public Property hiduke() As Date
            Get
                Return Me._hiduke
            End Get
            Set(ByVal value As Date)
                ' hiduke is a non-nullable Date, so it cannot be cleared; a new instance holds the
                ' default Date until one is assigned.
                If (Me._hiduke <> value) Then
                    Me.RaiseDataMemberChanging("hiduke")
                    Me.ValidateProperty("hiduke", value)
                    Me._hiduke = value
                    Me.RaiseDataMemberChanged("hiduke")
                End If
            End Set
        End Property
        Private _hiduke As Date

        '''<summary>
        ''' hostName プロパティ
        '''</summary>
        <StringLength(1000)>
        <DataMember()>
        Public Property hostName() As String
            Get
                Return Me._hostName
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._hostName, value)) Then
                    Me.RaiseDataMemberChanging("hostName")
                    ' hostName is optional and capped at 1000 characters.
                    Me.ValidateProperty("hostName", value)
                    Me._hostName = value
                    Me.RaiseDataMemberChanged("hostName")
                End If
            End Set
        End Property
        Private _hostName As String

        '''<summary>
        ''' kubun01 プロパティ
        '''</summary>
        <Required()>
        <StringLength(50)>
        <DataMember()>
        Public Property kubun01() As String
            Get
                Return Me._kubun01
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._kubun01, value)) Then
                    Me.RaiseDataMemberChanging("kubun01")
                    ' kubun01 and kubun02 are required though not keys; this setter check only
                    ' covers values actually assigned, so a member never set is not checked here.
                    Me.ValidateProperty("kubun01", value)
                    Me._kubun01 = value
                    Me.RaiseDataMemberChanged("kubun01")
                End If
            End Set
        End Property
        Private _kubun01 As String

        '''<summary>
        ''' kubun02 プロパティ
        '''</summary>
        <Required()>
        <StringLength(50)>
        <DataMember()>
        Public Property kubun02() As String
            Get
                Return Me._kubun02
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._kubun02, value)) Then
                    Me.RaiseDataMemberChanging("kubun02")
                    Me.ValidateProperty("kubun02", value)
                    Me._kubun02 = value
                    Me.RaiseDataMemberChanged("kubun02")
                End If
            End Set
        End Property
        Private _kubun02 As String

        '''<summary>
        ''' LogID プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property LogID() As Integer
            Get
                Return Me._logID
            End Get
            Set(ByVal value As Integer)
                If (Me._logID <> value) Then
                    ' LogID is a key with no Required or Range rule, so the 0 of a new instance is
                    ' accepted.
                    Me.ValidateProperty("LogID", value)
                    Me._logID = value
                    Me.RaisePropertyChanged("LogID")
                End If
            End Set
        End Property
        Private _logID As Integer

        '''<summary>
        ''' yobi01 プロパティ
        '''</summary>
        <StringLength(100)>
        <DataMember()>
        Public Property yobi01() As String
            Get
                Return Me._yobi01
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._yobi01, value)) Then
                    Me.RaiseDataMemberChanging("yobi01")
                    ' T_Log's yobi01 is capped at 100 characters, while yobi02 allows 4000.
                    Me.ValidateProperty("yobi01", value)
                    Me._yobi01 = value
                    Me.RaiseDataMemberChanged("yobi01")
                End If
            End Set
        End Property
        Private _yobi01 As String

        '''<summary>
        ''' yobi02 プロパティ
        '''</summary>
        <StringLength(4000)>
        <DataMember()>
        Public Property yobi02() As String
            Get
                Return Me._yobi02
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._yobi02, value)) Then
                    Me.RaiseDataMemberChanging("yobi02")
                    Me.ValidateProperty("yobi02", value)
                    Me._yobi02 = value
                    Me.RaiseDataMemberChanged("yobi02")
                End If
            End Set
        End Property
        Private _yobi02 As String

#Region "Entity に必要な Entity キー・フレームワーク メソッド"

        Public Overrides Function GetIdentity() As Object
            ' Identity is the boxed LogID value itself rather than an EntityKey, so it is never
            ' Nothing, and a new log row has identity 0 until a value is assigned.
            Return Me._logID
        End Function

#End Region

    End Class

    '''<summary>
    ''' T_Riyorireki テーブル
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>
    Public NotInheritable Class T_Riyorireki
        Inherits Entity

        ''' <summary>
        ''' Row type keyed on six members: accountID, Month, riyokaishi, ShosekiID, UserID and Year.
        ''' It also holds an optional riyosyuryo date, kubun2, syuryokubun, hostName and five yobi
        ''' text members.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        ''' accountID プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <Required()>
        <StringLength(20)>
        <DataMember()>
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._accountID, value)) Then
                    ' Required with a 20-character limit, the same rule accountID has in
                    ' T_kengen_kubun and T_Kengen_Rireki.
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    Me.RaisePropertyChanged("accountID")
                End If
            End Set
        End Property
        Private _accountID As String

        '''<summary>
        ''' hostName プロパティ
        '''</summary>
        <StringLength(1000)>
        <DataMember()>
        Public Property hostName() As String
            Get
                Return Me._hostName
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._hostName, value)) Then
                    Me.RaiseDataMemberChanging("hostName")
                    Me.ValidateProperty("hostName", value)
                    Me._hostName = value
                    Me.RaiseDataMemberChanged("hostName")
                End If
            End Set
        End Property
        Private _hostName As String

        '''<summary>
        ''' kubun2 プロパティ
        '''</summary>
        <StringLength(50)>
        <DataMember()>
        Public Property kubun2() As String
            Get
                Return Me._kubun2
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._kubun2, value)) Then
                    ' kubun2 is optional and capped at 50 characters; unlike the kubun members of
                    ' T_Log it is not Required.
                    Me.RaiseDataMemberChanging("kubun2")
                    Me.ValidateProperty("kubun2", value)
                    Me._kubun2 = value
                    Me.RaiseDataMemberChanged("kubun2")
                End If
            End Set
        End Property
        Private _kubun2 As String

        '''<summary>
        ''' Month プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property Month() As Decimal
            Get
                Return Me._month
            End Get
            Set(ByVal value As Decimal)
                If (Me._month <> value) Then
                    ' Month and Year in this class carry no Range, so validation imposes no bounds
                    ' on them.
                    Me.ValidateProperty("Month", value)
                    Me._month = value
                    Me.RaisePropertyChanged("Month")
                End If
            End Set
        End Property
        Private _month As Decimal

        '''<summary>
        ''' riyokaishi プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property riyokaishi() As Date
            Get
                Return Me._riyokaishi
            End Get
            Set(ByVal value As Date)
                If (Me._riyokaishi <> value) Then
                    ' riyokaishi is a key Date and always has a value, while riyosyuryo is
                    ' nullable; no rule here compares the two.
                    Me.ValidateProperty("riyokaishi", value)
                    Me._riyokaishi = value
                    Me.RaisePropertyChanged("riyokaishi")
                End If
            End Set
        End Property
        Private _riyokaishi As Date

        '''<summary>
        ''' riyosyuryo プロパティ
        '''</summary>
        <DataMember()>
        Public Property riyosyuryo() As System.Nullable(Of Date)
            Get
                Return Me._riyosyuryo
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' Reassigning Nothing to an empty riyosyuryo raises no events, while any set value
                ' that differs in ticks counts as a change.
                If (Not Me._riyosyuryo.Equals(value)) Then
                    Me.RaiseDataMemberChanging("riyosyuryo")
                    Me.ValidateProperty("riyosyuryo", value)
                    Me._riyosyuryo = value
                    Me.RaiseDataMemberChanged("riyosyuryo")
                End If
            End Set
        End Property
        Private _riyosyuryo As System.Nullable(Of Date)

        '''<summary>
        ''' ShosekiID プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <Required()>
        <StringLength(20)>
        <DataMember()>
        Public Property ShosekiID() As String
            Get
                Return Me._shosekiID
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._shosekiID, value)) Then
                    Me.ValidateProperty("ShosekiID", value)
                    Me._shosekiID = value
                    Me.RaisePropertyChanged("ShosekiID")
                End If
            End Set
        End Property
        Private _shosekiID As String

        '''<summary>
        ''' syuryokubun プロパティ
        '''</summary>
        <StringLength(50)>
        <DataMember()>
        Public Property syuryokubun() As String
            Get
                Return Me._syuryokubun
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._syuryokubun, value)) Then
                    Me.RaiseDataMemberChanging("syuryokubun")
                    Me.ValidateProperty("syuryokubun", value)
                    Me._syuryokubun = value
                    Me.RaiseDataMemberChanged("syuryokubun")
                End If
            End Set
        End Property
        Private _syuryokubun As String

        '''<summary>
        ''' UserID プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property UserID() As Integer
            Get
                Return Me._userID
            End Get
            Set(ByVal value As Integer)
                If (Me._userID <> value) Then
                    ' UserID joins accountID in the identity, so one accountID with two UserID
                    ' values yields two separate entities.
                    Me.ValidateProperty("UserID", value)
                    Me._userID = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property
        Private _userID As Integer

        '''<summary>
        ''' Year プロパティ
        '''</summary>
        <Key()>
        <Editable(False, AllowInitialValue:=True)>
        <RoundtripOriginal()>
        <DataMember()>
        Public Property Year() As Decimal
            Get
                Return Me._year
            End Get
            Set(ByVal value As Decimal)
                If (Me._year <> value) Then
                    Me.ValidateProperty("Year", value)
                    Me._year = value
                    Me.RaisePropertyChanged("Year")
                End If
            End Set
        End Property
        Private _year As Decimal

        '''<summary>
        ''' yobi01 プロパティ
        '''</summary>
        <StringLength(100)>
        <DataMember()>
        Public Property yobi01() As String
            Get
                Return Me._yobi01
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._yobi01, value)) Then
                    Me.RaiseDataMemberChanging("yobi01")
                    Me.ValidateProperty("yobi01", value)
                    Me._yobi01 = value
                    Me.RaiseDataMemberChanged("yobi01")
                End If
            End Set
        End Property
        Private _yobi01 As String

        '''<summary>
        ''' yobi02 プロパティ
        '''</summary>
        <StringLength(100)>
        <DataMember()>
        Public Property yobi02() As String
            Get
                Return Me._yobi02
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._yobi02, value)) Then
                    Me.RaiseDataMemberChanging("yobi02")
                    Me.ValidateProperty("yobi02", value)
                    Me._yobi02 = value
                    Me.RaiseDataMemberChanged("yobi02")
                End If
            End Set
        End Property
        Private _yobi02 As String

        '''<summary>
        ''' yobi03 プロパティ
        '''</summary>
        <StringLength(100)>
        <DataMember()>
        Public Property yobi03() As String
            Get
                Return Me._yobi03
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._yobi03, value)) Then
                    Me.RaiseDataMemberChanging("yobi03")
                    Me.ValidateProperty("yobi03", value)
                    Me._yobi03 = value
                    Me.RaiseDataMemberChanged("yobi03")
                End If
            End Set
        End Property
        Private _yobi03 As String

        '''<summary>
        ''' yobi04 プロパティ
        '''</summary>
        <StringLength(4000)>
        <DataMember()>
        Public Property yobi04() As String
            Get
                Return Me._yobi04
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._yobi04, value)) Then
                    Me.RaiseDataMemberChanging("yobi04")
                    ' yobi04 and yobi05 allow up to 4000 characters, while yobi01 to yobi03 allow
                    ' only 100.
                    Me.ValidateProperty("yobi04", value)
                    Me._yobi04 = value
                    Me.RaiseDataMemberChanged("yobi04")
                End If
            End Set
        End Property
        Private _yobi04 As String

        '''<summary>
        ''' yobi05 プロパティ
        '''</summary>
        <StringLength(4000)>
        <DataMember()>
        Public Property yobi05() As String
            Get
                Return Me._yobi05
            End Get
            Set(ByVal value As String)
                If (Not String.Equals(Me._yobi05, value)) Then
                    Me.RaiseDataMemberChanging("yobi05")
                    Me.ValidateProperty("yobi05", value)
                    Me._yobi05 = value
                    Me.RaiseDataMemberChanged("yobi05")
                End If
            End Set
        End Property
        Private _yobi05 As String

#Region "Entity に必要な Entity キー・フレームワーク メソッド"

        ''' <summary>
        ''' Identity spans all six keys in the order accountID, Month, riyokaishi, ShosekiID,
        ''' UserID, Year.
        ''' </summary>
        Public Overrides Function GetIdentity() As Object
            ' As in T_Kengen_Rireki, only the two strings can be Nothing; the Decimal, Date and
            ' Integer parts always contribute a value.
            If ((Me._accountID Is Nothing) OrElse (Me._shosekiID Is Nothing)) Then
                Return Nothing
            End If
            ' Two rows with account "A", ShosekiID "S", UserID 1, Year 2020 and Month 4 but
            ' riyokaishi one second apart produce different keys, because the Date part differs in
            ' ticks.
            Return EntityKey.Create(New Object() {Me._accountID, Me._month, Me._riyokaishi, Me._shosekiID, Me._userID, Me._year})
        End Function

#End Region

    End Class

End Namespace
