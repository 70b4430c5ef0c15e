Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Runtime.Serialization
Imports System.ServiceModel.DomainServices.Client

Namespace Web
    
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Public NotInheritable Class T_contentsmaster
        Inherits Entity
        
        Private _category As String
        
        Private _cid As Integer
        
        Private _cid2 As String
        
        Private _dateE As Date
        
        Private _dateS As Date
        
        Private _description As String
        
        Private _kubun As String
        
        Private _link As String
        
        Private _pubdate As String
        
        Private _title As String
        
        Private _var01 As String
        
        Private _var02 As String
        
        Private _var03 As String
        
        Private _var04 As String
        
        Private _var05 As String
        
        Private _var06 As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        <Required(),  _
         DataMember(),  _
         StringLength(50)>  _
        Public Property category() As String
            Get
                Return Me._category
            End Get
            Set
                If (Not (String.Equals(Me._category, value) = true)) Then
                    Me.RaiseDataMemberChanging("category")
                    Me.ValidateProperty("category", value)
                    Me._category = value
                    Me.RaiseDataMemberChanged("category")
                End If
            End Set
        End Property
        
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         DataMember(),  _
         RoundtripOriginal()>  _
        Public Property cid() As Integer
            Get
                Return Me._cid
            End Get
            Set
                If ((Me._cid = value)  _
                            = false) Then
                    Me.ValidateProperty("cid", value)
                    Me._cid = value
                    Me.RaisePropertyChanged("cid")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(10)>  _
        Public Property cid2() As String
            Get
                Return Me._cid2
            End Get
            Set
                If (Not (String.Equals(Me._cid2, value) = true)) Then
                    Me.RaiseDataMemberChanging("cid2")
                    Me.ValidateProperty("cid2", value)
                    Me._cid2 = value
                    Me.RaiseDataMemberChanged("cid2")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Display(Name:="表示終了", Order:=4),  _
         Required(ErrorMessage:="{0}:必須項目です。")>  _
        Public Property dateE() As Date
            Get
                Return Me._dateE
            End Get
            Set
                If (Date.Compare(Me._dateE, value) <> 0) Then
                    Me.RaiseDataMemberChanging("dateE")
                    Me.ValidateProperty("dateE", value)
                    Me._dateE = value
                    Me.RaiseDataMemberChanged("dateE")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Display(Name:="表示開始", Order:=3),  _
         Required(ErrorMessage:="{0}:必須項目です。")>  _
        Public Property dateS() As Date
            Get
                Return Me._dateS
            End Get
            Set
                If (Date.Compare(Me._dateS, value) <> 0) Then
                    Me.RaiseDataMemberChanging("dateS")
                    Me.ValidateProperty("dateS", value)
                    Me._dateS = value
                    Me.RaiseDataMemberChanged("dateS")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Display(Name:="内容", Order:=1),  _
         Required(ErrorMessage:="{0}:必須項目です。")>  _
        Public Property description() As String
            Get
                Return Me._description
            End Get
            Set
                If (Not (String.Equals(Me._description, value) = true)) Then
                    Me.RaiseDataMemberChanging("description")
                    Me.ValidateProperty("description", value)
                    Me._description = value
                    Me.RaiseDataMemberChanged("description")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Required(),  _
         StringLength(50)>  _
        Public Property kubun() As String
            Get
                Return Me._kubun
            End Get
            Set
                If (Not (String.Equals(Me._kubun, value) = true)) Then
                    Me.RaiseDataMemberChanging("kubun")
                    Me.ValidateProperty("kubun", value)
                    Me._kubun = value
                    Me.RaiseDataMemberChanged("kubun")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Display(Name:="リンク", Order:=2),  _
         Required(),  _
         StringLength(50)>  _
        Public Property link() As String
            Get
                Return Me._link
            End Get
            Set
                If (Not (String.Equals(Me._link, value) = true)) Then
                    Me.RaiseDataMemberChanging("link")
                    Me.ValidateProperty("link", value)
                    Me._link = value
                    Me.RaiseDataMemberChanged("link")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Display(Name:="更新日", Order:=0),  _
         Required(ErrorMessage:="{0}:必須項目です。"),  _
         StringLength(50)>  _
        Public Property pubdate() As String
            Get
                Return Me._pubdate
            End Get
            Set
                If (Not (String.Equals(Me._pubdate, value) = true)) Then
                    Me.RaiseDataMemberChanging("pubdate")
                    Me.ValidateProperty("pubdate", value)
                    Me._pubdate = value
                    Me.RaiseDataMemberChanged("pubdate")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(255)>  _
        Public Property title() As String
            Get
                Return Me._title
            End Get
            Set
                If (Not (String.Equals(Me._title, value) = true)) Then
                    Me.RaiseDataMemberChanging("title")
                    Me.ValidateProperty("title", value)
                    Me._title = value
                    Me.RaiseDataMemberChanged("title")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Required(ErrorMessage:="{0}:必須項目です。"),  _
         StringLength(255)>  _
        Public Property var01() As String
            Get
                Return Me._var01
            End Get
            Set
                If (Not (String.Equals(Me._var01, value) = true)) Then
                    Me.RaiseDataMemberChanging("var01")
                    Me.ValidateProperty("var01", value)
                    Me._var01 = value
                    Me.RaiseDataMemberChanged("var01")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(255)>  _
        Public Property var02() As String
            Get
                Return Me._var02
            End Get
            Set
                If (Not (String.Equals(Me._var02, value) = true)) Then
                    Me.RaiseDataMemberChanging("var02")
                    Me.ValidateProperty("var02", value)
                    Me._var02 = value
                    Me.RaiseDataMemberChanged("var02")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(255)>  _
        Public Property var03() As String
            Get
                Return Me._var03
            End Get
            Set
                If (Not (String.Equals(Me._var03, value) = true)) Then
                    Me.RaiseDataMemberChanging("var03")
                    Me.ValidateProperty("var03", value)
                    Me._var03 = value
                    Me.RaiseDataMemberChanged("var03")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(255)>  _
        Public Property var04() As String
            Get
                Return Me._var04
            End Get
            Set
                If (Not (String.Equals(Me._var04, value) = true)) Then
                    Me.RaiseDataMemberChanging("var04")
                    Me.ValidateProperty("var04", value)
                    Me._var04 = value
                    Me.RaiseDataMemberChanged("var04")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(255)>  _
        Public Property var05() As String
            Get
                Return Me._var05
            End Get
            Set
                If (Not (String.Equals(Me._var05, value) = true)) Then
                    Me.RaiseDataMemberChanging("var05")
                    Me.ValidateProperty("var05", value)
                    Me._var05 = value
                    Me.RaiseDataMemberChanged("var05")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(255)>  _
        Public Property var06() As String
            Get
                Return Me._var06
            End Get
            Set
                If (Not (String.Equals(Me._var06, value) = true)) Then
                    Me.RaiseDataMemberChanging("var06")
                    Me.ValidateProperty("var06", value)
                    Me._var06 = value
                    Me.RaiseDataMemberChanged("var06")
                End If
            End Set
        End Property
        
        Public Overrides Function GetIdentity() As Object
            Return Me._cid
        End Function
    End Class
    
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Public NotInheritable Class T_contentsmasterkey
        Inherits Entity
        
        Private _cid As String
        
        Private _seihinID As String
        
        Private _seihinNo As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        <Key(),  _
         Editable(false, AllowInitialValue:=true),  _
         Required(),  _
         DataMember(),  _
         StringLength(10),  _
         RoundtripOriginal()>  _
        Public Property Cid() As String
            Get
                Return Me._cid
            End Get
            Set
                If (Not (String.Equals(Me._cid, value) = true)) Then
                    Me.ValidateProperty("Cid", value)
                    Me._cid = value
                    Me.RaisePropertyChanged("Cid")
                End If
            End Set
        End Property
        
        <Key(),  _
         DataMember(),  _
         Editable(false, AllowInitialValue:=true),  _
         Required(),  _
         RoundtripOriginal(),  _
         StringLength(50)>  _
        Public Property seihinID() As String
            Get
                Return Me._seihinID
            End Get
            Set
                If (Not (String.Equals(Me._seihinID, value) = true)) Then
                    Me.ValidateProperty("seihinID", value)
                    Me._seihinID = value
                    Me.RaisePropertyChanged("seihinID")
                End If
            End Set
        End Property
        
        <Key(),  _
         DataMember(),  _
         Editable(false, AllowInitialValue:=true),  _
         RoundtripOriginal()>  _
        Public Property seihinNo() As Integer
            Get
                Return Me._seihinNo
            End Get
            Set
                If ((Me._seihinNo = value)  _
                            = false) Then
                    Me.ValidateProperty("seihinNo", value)
                    Me._seihinNo = value
                    Me.RaisePropertyChanged("seihinNo")
                End If
            End Set
        End Property
        
        Public Overrides Function GetIdentity() As Object
            If ((Me._cid Is Nothing)  _
                        OrElse (Me._seihinID Is Nothing)) Then
                Return Nothing
            Else
                Return EntityKey.Create(Me._cid, Me._seihinID, Me._seihinNo)
            End If
        End Function
    End Class
    
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Public NotInheritable Class T_Hanyo
        Inherits Entity
        
        Private _biko As String
        
        Private _creationDate As Nullable(Of Date)
        
        Private _gyo As Integer
        
        Private _id As Integer
        
        Private _keiretu As String
        
        Private _kubun As String
        
        Private _lastEditDate As Nullable(Of Date)
        
        Private _name As String
        
        Private _name2 As String
        
        Private _name3 As String
        
        Private _name4 As String
        
        Private _name5 As String
        
        Private _suti As Decimal
        
        Private _suti2 As Decimal
        
        Private _suti3 As Decimal
        
        Public Sub New()
            MyBase.New
        End Sub
        
        <DataMember()>  _
        Public Property Biko() As String
            Get
                Return Me._biko
            End Get
            Set
                If (Not (String.Equals(Me._biko, value) = true)) Then
                    Me.RaiseDataMemberChanging("Biko")
                    Me.ValidateProperty("Biko", value)
                    Me._biko = value
                    Me.RaiseDataMemberChanged("Biko")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property CreationDate() As Nullable(Of Date)
            Get
                Return Me._creationDate
            End Get
            Set
                If (Me._creationDate.Equals(value) = false) Then
                    Me.RaiseDataMemberChanging("CreationDate")
                    Me.ValidateProperty("CreationDate", value)
                    Me._creationDate = value
                    Me.RaiseDataMemberChanged("CreationDate")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property gyo() As Integer
            Get
                Return Me._gyo
            End Get
            Set
                If ((Me._gyo = value)  _
                            = false) Then
                    Me.RaiseDataMemberChanging("gyo")
                    Me.ValidateProperty("gyo", value)
                    Me._gyo = value
                    Me.RaiseDataMemberChanged("gyo")
                End If
            End Set
        End Property
        
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         DataMember(),  _
         RoundtripOriginal()>  _
        Public Property ID() As Integer
            Get
                Return Me._id
            End Get
            Set
                If ((Me._id = value)  _
                            = false) Then
                    Me.ValidateProperty("ID", value)
                    Me._id = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Required(),  _
         StringLength(50)>  _
        Public Property keiretu() As String
            Get
                Return Me._keiretu
            End Get
            Set
                If (Not (String.Equals(Me._keiretu, value) = true)) Then
                    Me.RaiseDataMemberChanging("keiretu")
                    Me.ValidateProperty("keiretu", value)
                    Me._keiretu = value
                    Me.RaiseDataMemberChanged("keiretu")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Required(),  _
         StringLength(50)>  _
        Public Property kubun() As String
            Get
                Return Me._kubun
            End Get
            Set
                If (Not (String.Equals(Me._kubun, value) = true)) Then
                    Me.RaiseDataMemberChanging("kubun")
                    Me.ValidateProperty("kubun", value)
                    Me._kubun = value
                    Me.RaiseDataMemberChanged("kubun")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property LastEditDate() As Nullable(Of Date)
            Get
                Return Me._lastEditDate
            End Get
            Set
                If (Me._lastEditDate.Equals(value) = false) Then
                    Me.RaiseDataMemberChanging("LastEditDate")
                    Me.ValidateProperty("LastEditDate", value)
                    Me._lastEditDate = value
                    Me.RaiseDataMemberChanged("LastEditDate")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Required(),  _
         StringLength(50)>  _
        Public Property Name() As String
            Get
                Return Me._name
            End Get
            Set
                If (Not (String.Equals(Me._name, value) = true)) Then
                    Me.RaiseDataMemberChanging("Name")
                    Me.ValidateProperty("Name", value)
                    Me._name = value
                    Me.RaiseDataMemberChanged("Name")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property Name2() As String
            Get
                Return Me._name2
            End Get
            Set
                If (Not (String.Equals(Me._name2, value) = true)) Then
                    Me.RaiseDataMemberChanging("Name2")
                    Me.ValidateProperty("Name2", value)
                    Me._name2 = value
                    Me.RaiseDataMemberChanged("Name2")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property Name3() As String
            Get
                Return Me._name3
            End Get
            Set
                If (Not (String.Equals(Me._name3, value) = true)) Then
                    Me.RaiseDataMemberChanging("Name3")
                    Me.ValidateProperty("Name3", value)
                    Me._name3 = value
                    Me.RaiseDataMemberChanged("Name3")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property Name4() As String
            Get
                Return Me._name4
            End Get
            Set
                If (Not (String.Equals(Me._name4, value) = true)) Then
                    Me.RaiseDataMemberChanging("Name4")
                    Me.ValidateProperty("Name4", value)
                    Me._name4 = value
                    Me.RaiseDataMemberChanged("Name4")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property Name5() As String
            Get
                Return Me._name5
            End Get
            Set
                If (Not (String.Equals(Me._name5, value) = true)) Then
                    Me.RaiseDataMemberChanging("Name5")
                    Me.ValidateProperty("Name5", value)
                    Me._name5 = value
                    Me.RaiseDataMemberChanged("Name5")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property Suti() As Decimal
            Get
                Return Me._suti
            End Get
            Set
                If (Decimal.Compare(Me._suti, value) <> 0) Then
                    Me.RaiseDataMemberChanging("Suti")
                    Me.ValidateProperty("Suti", value)
                    Me._suti = value
                    Me.RaiseDataMemberChanged("Suti")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property Suti2() As Decimal
            Get
                Return Me._suti2
            End Get
            Set
                If (Decimal.Compare(Me._suti2, value) <> 0) Then
                    Me.RaiseDataMemberChanging("Suti2")
                    Me.ValidateProperty("Suti2", value)
                    Me._suti2 = value
                    Me.RaiseDataMemberChanged("Suti2")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property Suti3() As Decimal
            Get
                Return Me._suti3
            End Get
            Set
                If (Decimal.Compare(Me._suti3, value) <> 0) Then
                    Me.RaiseDataMemberChanging("Suti3")
                    Me.ValidateProperty("Suti3", value)
                    Me._suti3 = value
                    Me.RaiseDataMemberChanged("Suti3")
                End If
            End Set
        End Property
        
        Public Overrides Function GetIdentity() As Object
            Return Me._id
        End Function
    End Class
    
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Public NotInheritable Class T_Kengen
        Inherits Entity
        
        Private _accountID As String
        
        Private _cyushiflug As Nullable(Of Short)
        
        Private _kaishibi As Nullable(Of Date)
        
        Private _month As Decimal
        
        Private _shosekiID As String
        
        Private _syuryobi As Nullable(Of Date)
        
        Private _year As Decimal
        
        Private _yobi01 As String
        
        Private _yobi02 As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        <Key(),  _
         Editable(false, AllowInitialValue:=true),  _
         Required(),  _
         DataMember(),  _
         StringLength(20),  _
         RoundtripOriginal()>  _
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set
                If (Not (String.Equals(Me._accountID, value) = true)) Then
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    Me.RaisePropertyChanged("accountID")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Range(9, 9)>  _
        Public Property cyushiflug() As Nullable(Of Short)
            Get
                Return Me._cyushiflug
            End Get
            Set
                If (Me._cyushiflug.Equals(value) = false) Then
                    Me.RaiseDataMemberChanging("cyushiflug")
                    Me.ValidateProperty("cyushiflug", value)
                    Me._cyushiflug = value
                    Me.RaiseDataMemberChanged("cyushiflug")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property kaishibi() As Nullable(Of Date)
            Get
                Return Me._kaishibi
            End Get
            Set
                If (Me._kaishibi.Equals(value) = false) Then
                    Me.RaiseDataMemberChanging("kaishibi")
                    Me.ValidateProperty("kaishibi", value)
                    Me._kaishibi = value
                    Me.RaiseDataMemberChanged("kaishibi")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Key(),  _
         Editable(false, AllowInitialValue:=true),  _
         RoundtripOriginal()>  _
        Public Property Month() As Decimal
            Get
                Return Me._month
            End Get
            Set
                If (Decimal.Compare(Me._month, value) <> 0) Then
                    Me.ValidateProperty("Month", value)
                    Me._month = value
                    Me.RaisePropertyChanged("Month")
                End If
            End Set
        End Property
        
        <Key(),  _
         DataMember(),  _
         Editable(false, AllowInitialValue:=true),  _
         Required(),  _
         StringLength(20),  _
         RoundtripOriginal()>  _
        Public Property ShosekiID() As String
            Get
                Return Me._shosekiID
            End Get
            Set
                If (Not (String.Equals(Me._shosekiID, value) = true)) Then
                    Me.ValidateProperty("ShosekiID", value)
                    Me._shosekiID = value
                    Me.RaisePropertyChanged("ShosekiID")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property syuryobi() As Nullable(Of Date)
            Get
                Return Me._syuryobi
            End Get
            Set
                If (Me._syuryobi.Equals(value) = false) Then
                    Me.RaiseDataMemberChanging("syuryobi")
                    Me.ValidateProperty("syuryobi", value)
                    Me._syuryobi = value
                    Me.RaiseDataMemberChanged("syuryobi")
                End If
            End Set
        End Property
        
        <Key(),  _
         DataMember(),  _
         Editable(false, AllowInitialValue:=true),  _
         RoundtripOriginal()>  _
        Public Property Year() As Decimal
            Get
                Return Me._year
            End Get
            Set
                If (Decimal.Compare(Me._year, value) <> 0) Then
                    Me.ValidateProperty("Year", value)
                    Me._year = value
                    Me.RaisePropertyChanged("Year")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(100)>  _
        Public Property yobi01() As String
            Get
                Return Me._yobi01
            End Get
            Set
                If (Not (String.Equals(Me._yobi01, value) = true)) Then
                    Me.RaiseDataMemberChanging("yobi01")
                    Me.ValidateProperty("yobi01", value)
                    Me._yobi01 = value
                    Me.RaiseDataMemberChanged("yobi01")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(4000)>  _
        Public Property yobi02() As String
            Get
                Return Me._yobi02
            End Get
            Set
                If (Not (String.Equals(Me._yobi02, value) = true)) Then
                    Me.RaiseDataMemberChanging("yobi02")
                    Me.ValidateProperty("yobi02", value)
                    Me._yobi02 = value
                    Me.RaiseDataMemberChanged("yobi02")
                End If
            End Set
        End Property
        
        Public Overrides Function GetIdentity() As Object
            If ((Me._accountID Is Nothing)  _
                        OrElse (Me._shosekiID Is Nothing)) Then
                Return Nothing
            Else
                Return EntityKey.Create(Me._accountID, Me._month, Me._shosekiID, Me._year)
            End If
        End Function
    End Class
    
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Public NotInheritable Class T_kengen_INSERT_Taisyou
        Inherits Entity
        
        Private _accountID As String
        
        Private _month As Decimal
        
        Private _shosekiID As String
        
        Private _year As Decimal
        
        Public Sub New()
            MyBase.New
        End Sub
        
        <Key(),  _
         Editable(false, AllowInitialValue:=true),  _
         DataMember(),  _
         RoundtripOriginal()>  _
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set
                If (Not (String.Equals(Me._accountID, value) = true)) Then
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    Me.RaisePropertyChanged("accountID")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal()>  _
        Public Property Month() As Decimal
            Get
                Return Me._month
            End Get
            Set
                If (Decimal.Compare(Me._month, value) <> 0) Then
                    Me.ValidateProperty("Month", value)
                    Me._month = value
                    Me.RaisePropertyChanged("Month")
                End If
            End Set
        End Property
        
        <Key(),  _
         Editable(false, AllowInitialValue:=true),  _
         DataMember(),  _
         RoundtripOriginal()>  _
        Public Property ShosekiID() As String
            Get
                Return Me._shosekiID
            End Get
            Set
                If (Not (String.Equals(Me._shosekiID, value) = true)) Then
                    Me.ValidateProperty("ShosekiID", value)
                    Me._shosekiID = value
                    Me.RaisePropertyChanged("ShosekiID")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal()>  _
        Public Property Year() As Decimal
            Get
                Return Me._year
            End Get
            Set
                If (Decimal.Compare(Me._year, value) <> 0) Then
                    Me.ValidateProperty("Year", value)
                    Me._year = value
                    Me.RaisePropertyChanged("Year")
                End If
            End Set
        End Property
        
        Public Overrides Function GetIdentity() As Object
            If ((Me._accountID Is Nothing)  _
                        OrElse (Me._shosekiID Is Nothing)) Then
                Return Nothing
            Else
                Return EntityKey.Create(Me._accountID, Me._month, Me._shosekiID, Me._year)
            End If
        End Function
    End Class
End Namespace
