' Declares two client-side data entities for a domain-service data layer: T_Shoseki, identified by
' four key members, and T_TrialRequest, identified by one integer. Each non-key property setter
' runs the same path: it returns early when the value is unchanged, tells the base Entity a data
' member is about to change, validates against the property's attributes, stores the value, then
' reports the change. Key members skip the about-to-change notice and raise a plain
' property-changed event, and their Editable attribute accepts only an initial value. GetIdentity
' builds the identity the base Entity uses to tell instances apart.
Namespace Web
    ''' <summary>
    ''' The contract namespace plus the class name form the serialized type name, so editing either
    ''' changes the data contract this type is read and written under.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")> _
    Public NotInheritable Class T_Shoseki
        Inherits Global.System.ServiceModel.DomainServices.Client.Entity
    
        ''' <summary>
        ''' Backing fields are meant to be written only through the property setters below, because
        ''' that is where validation and change notification happen; assigning a field directly
        ''' skips both.
        ''' </summary>
        Private _biko As String
    
        ''' <summary>
        ''' Nullable, so Nothing and 0 are separate states and the setter treats a move between them
        ''' as a change.
        ''' </summary>
        Private _cyushiflug As Global.System.Nullable(Of Integer)
    
        Private _filekoshinbi As Global.System.Nullable(Of Date)
    
        Private _filename As String
    
        ''' <summary>
        ''' _gyo, _month, _shosekiID and _year together make up the key that GetIdentity returns, in
        ''' that order.
        ''' </summary>
        Private _gyo As Integer
    
        Private _hyojiKaishi As Global.System.Nullable(Of Date)
    
        Private _hyojiSyuryo As Global.System.Nullable(Of Date)
    
        Private _koushinsya As String
    
        Private _kubun01 As String
    
        Private _kubun02 As String
    
        Private _kubun03 As String
    
        Private _kubun04 As String
    
        Private _kubun05 As String
    
        ''' <summary>
        ''' Holds a Decimal even though Month only accepts values from 1 through 12; the field
        ''' starts at 0, which lies outside that range until a value is assigned.
        ''' </summary>
        Private _month As Decimal
    
        Private _name As String
    
        Private _path As String
    
        Private _setumei As String
    
        Private _shosekiID As String
    
        Private _size As Global.System.Nullable(Of Integer)
    
        Private _syanaibiko As String
    
        Private _tourokubi As Global.System.Nullable(Of Date)
    
        ''' <summary>
        ''' Starts at 0, below the 2000 minimum that Year enforces, until a value is assigned
        ''' through the property.
        ''' </summary>
        Private _year As Decimal
    
        Private _yobi01 As String
    
        Private _yobi02 As String
    
        Private _yobi03 As String
    
        Private _yobi04 As String
    
        Private _yobi05 As String
    
        'コンストラクター
        Public Sub New()
            ' Only runs the base Entity constructor, so every member keeps its default: strings
            ' and nullables are Nothing, and the Integer and Decimal key members are 0.
            MyBase.New
        End Sub
    
        ''' <summary>
        ''' At most 500 characters; a 501-character value makes ValidateProperty throw before the
        ''' field changes, while Nothing passes because StringLength does not reject null.
        ''' </summary>
        <Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(500)>  _
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property biko() As String
            Get
                Return Me._biko
            End Get
            Set
                ' The shared String.Equals accepts Nothing on either side and compares ordinally,
                ' so Nothing to Nothing is skipped, while "abc" to "ABC" counts as a change.
                If (Not (String.Equals(Me._biko, value))) Then
                    ' Comes before validation and assignment so the base Entity can begin tracking
                    ' an edit while the old value is still in the field.
                    Me.RaiseDataMemberChanging("biko")
                    ' If validation throws, the field keeps its old value and
                    ' RaiseDataMemberChanged is not reached, although the changing notice has
                    ' already been raised.
                    Me.ValidateProperty("biko", value)
                    Me._biko = value
                    ' Raised after the assignment so that listeners reading the property see the
                    ' new value.
                    Me.RaiseDataMemberChanged("biko")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cyushiflug() As Global.System.Nullable(Of Integer)
            Get
                Return Me._cyushiflug
            End Get
            Set
                ' Nullable Equals is true only when both sides lack a value or both hold equal
                ' values; setting Nothing over 0, or 0 over Nothing, passes this test and runs the
                ' full setter.
                If (Not Me._cyushiflug.Equals(value)) Then
                    Me.RaiseDataMemberChanging("cyushiflug")
                    Me.ValidateProperty("cyushiflug", value)
                    Me._cyushiflug = value
                    Me.RaiseDataMemberChanged("cyushiflug")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property filekoshinbi() As Global.System.Nullable(Of Date)
            Get
                Return Me._filekoshinbi
            End Get
            Set
                ' Date equality compares the exact instant, so a value on the same day but with a
                ' different time still counts as a change and is validated and stored.
                If (Not Me._filekoshinbi.Equals(value)) Then
                    Me.RaiseDataMemberChanging("filekoshinbi")
                    Me.ValidateProperty("filekoshinbi", value)
                    Me._filekoshinbi = value
                    Me.RaiseDataMemberChanged("filekoshinbi")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' No attribute beyond a 100-character limit, so any shorter text, an empty string
        ''' included, is accepted.
        ''' </summary>
        <Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property filename() As String
            Get
                Return Me._filename
            End Get
            Set
                If (Not (String.Equals(Me._filename, value))) Then
                    Me.RaiseDataMemberChanging("filename")
                    Me.ValidateProperty("filename", value)
                    Me._filename = value
                    Me.RaiseDataMemberChanged("filename")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' Part of the composite key: RoundtripOriginal keeps the original value available, and
        ''' Editable(false, AllowInitialValue:=true) allows an initial value but rejects later
        ''' edits.
        ''' </summary>
        <Global.System.ComponentModel.DataAnnotations.KeyAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.RoundtripOriginalAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.EditableAttribute(false, AllowInitialValue:=true),  _
         Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property gyo() As Integer
            Get
                Return Me._gyo
            End Get
            Set
                ' Written as (a = b) = false, which is the same test as a <> b; assigning the
                ' current value does nothing.
                If ((Me._gyo = value)  _
                            = false) Then
                    ' Unlike non-key setters, no RaiseDataMemberChanging comes first; the key only
                    ' validates and then raises a plain PropertyChanged.
                    Me.ValidateProperty("gyo", value)
                    Me._gyo = value
                    Me.RaisePropertyChanged("gyo")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hyojiKaishi() As Global.System.Nullable(Of Date)
            Get
                Return Me._hyojiKaishi
            End Get
            Set
                ' No attribute or check here relates this value to hyojiSyuryo, so any Date, or
                ' Nothing, passes validation.
                If (Not Me._hyojiKaishi.Equals(value)) Then
                    Me.RaiseDataMemberChanging("hyojiKaishi")
                    Me.ValidateProperty("hyojiKaishi", value)
                    Me._hyojiKaishi = value
                    Me.RaiseDataMemberChanged("hyojiKaishi")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hyojiSyuryo() As Global.System.Nullable(Of Date)
            Get
                Return Me._hyojiSyuryo
            End Get
            Set
                ' Same Nullable(Of Date) comparison as hyojiKaishi: a change of time alone is
                ' enough to raise both notifications.
                If (Not Me._hyojiSyuryo.Equals(value)) Then
                    Me.RaiseDataMemberChanging("hyojiSyuryo")
                    Me.ValidateProperty("hyojiSyuryo", value)
                    Me._hyojiSyuryo = value
                    Me.RaiseDataMemberChanged("hyojiSyuryo")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' Limited to 50 characters; Nothing and the empty string both pass, since nothing here
        ''' requires a value.
        ''' </summary>
        <Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property koushinsya() As String
            Get
                Return Me._koushinsya
            End Get
            Set
                If (Not (String.Equals(Me._koushinsya, value))) Then
                    Me.RaiseDataMemberChanging("koushinsya")
                    Me.ValidateProperty("koushinsya", value)
                    Me._koushinsya = value
                    Me.RaiseDataMemberChanged("koushinsya")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' kubun01 through kubun05 all share a 50-character limit and the same setter path; the
        ''' order in which a property lists its attributes has no effect on validation.
        ''' </summary>
        <Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property kubun01() As String
            Get
                Return Me._kubun01
            End Get
            Set
                If (Not (String.Equals(Me._kubun01, value))) Then
                    Me.RaiseDataMemberChanging("kubun01")
                    Me.ValidateProperty("kubun01", value)
                    Me._kubun01 = value
                    Me.RaiseDataMemberChanged("kubun01")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' Same 50-character rule as kubun01; the attributes are listed in a different order, which
        ''' changes nothing.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        Public Property kubun02() As String
            Get
                Return Me._kubun02
            End Get
            Set
                If (Not (String.Equals(Me._kubun02, value))) Then
                    Me.RaiseDataMemberChanging("kubun02")
                    Me.ValidateProperty("kubun02", value)
                    Me._kubun02 = value
                    Me.RaiseDataMemberChanged("kubun02")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        Public Property kubun03() As String
            Get
                Return Me._kubun03
            End Get
            Set
                If (Not (String.Equals(Me._kubun03, value))) Then
                    Me.RaiseDataMemberChanging("kubun03")
                    Me.ValidateProperty("kubun03", value)
                    Me._kubun03 = value
                    Me.RaiseDataMemberChanged("kubun03")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        Public Property kubun04() As String
            Get
                Return Me._kubun04
            End Get
            Set
                If (Not (String.Equals(Me._kubun04, value))) Then
                    Me.RaiseDataMemberChanging("kubun04")
                    Me.ValidateProperty("kubun04", value)
                    Me._kubun04 = value
                    Me.RaiseDataMemberChanged("kubun04")
                End If
            End Set
        End Property
    
        <Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property kubun05() As String
            Get
                Return Me._kubun05
            End Get
            Set
                If (Not (String.Equals(Me._kubun05, value))) Then
                    Me.RaiseDataMemberChanging("kubun05")
                    Me.ValidateProperty("kubun05", value)
                    Me._kubun05 = value
                    Me.RaiseDataMemberChanged("kubun05")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' Required can only reject Nothing, and a Decimal is never Nothing, so Range is the check
        ''' that catches 0 or 13; the Display Name fills the {0} in the error message.
        ''' </summary>
        <Global.System.ComponentModel.DataAnnotations.KeyAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.RoundtripOriginalAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.EditableAttribute(false, AllowInitialValue:=true),  _
         Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.RequiredAttribute(ErrorMessage:="{0}:必須項目です。"),  _
         Global.System.ComponentModel.DataAnnotations.RangeAttribute(1,12),  _
         Global.System.ComponentModel.DataAnnotations.DisplayAttribute(Order:=0, Name:="月号")>  _
        Public Property Month() As Decimal
            Get
                Return Me._month
            End Get
            Set
                If ((Me._month = value)  _
                            = false) Then
                    ' Validation runs before the store, so assigning 13 throws and _month keeps
                    ' its old value, for example 12.
                    Me.ValidateProperty("Month", value)
                    Me._month = value
                    Me.RaisePropertyChanged("Month")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' Required with no custom message, so a failure uses the attribute's default text;
        ''' Nothing, "" and whitespace-only strings are all rejected, and the limit is 200
        ''' characters.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(200),  _
         Global.System.ComponentModel.DataAnnotations.RequiredAttribute()>  _
        Public Property name() As String
            Get
                Return Me._name
            End Get
            Set
                If (Not (String.Equals(Me._name, value))) Then
                    Me.RaiseDataMemberChanging("name")
                    Me.ValidateProperty("name", value)
                    Me._name = value
                    Me.RaiseDataMemberChanged("name")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' Limited to 100 characters; only length is checked, not the content.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        Public Property path() As String
            Get
                Return Me._path
            End Get
            Set
                If (Not (String.Equals(Me._path, value))) Then
                    Me.RaiseDataMemberChanging("path")
                    Me.ValidateProperty("path", value)
                    Me._path = value
                    Me.RaiseDataMemberChanged("path")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' At most 500 characters, the same limit that biko has in this class.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(500)>  _
        Public Property setumei() As String
            Get
                Return Me._setumei
            End Get
            Set
                If (Not (String.Equals(Me._setumei, value))) Then
                    Me.RaiseDataMemberChanging("setumei")
                    Me.ValidateProperty("setumei", value)
                    Me._setumei = value
                    Me.RaiseDataMemberChanged("setumei")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' A key member that is also Required and capped at 20 characters, so "" or a 21-character
        ''' value throws; because it starts as Nothing, GetIdentity has to handle a missing value.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.RequiredAttribute(ErrorMessage:="{0}:必須項目です。"),  _
         Global.System.ComponentModel.DataAnnotations.KeyAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.RoundtripOriginalAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.EditableAttribute(false, AllowInitialValue:=true),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(20),  _
         Global.System.ComponentModel.DataAnnotations.DisplayAttribute(Order:=0, Name:="構造コード")>  _
        Public Property ShosekiID() As String
            Get
                Return Me._shosekiID
            End Get
            Set
                ' Uses the same null-safe String.Equals as the other string setters, but follows
                ' the key pattern with no changing notice before validation.
                If (Not (String.Equals(Me._shosekiID, value))) Then
                    Me.ValidateProperty("ShosekiID", value)
                    Me._shosekiID = value
                    Me.RaisePropertyChanged("ShosekiID")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property size() As Global.System.Nullable(Of Integer)
            Get
                Return Me._size
            End Get
            Set
                ' Nothing and 0 are different here too, so clearing a size of 0 to Nothing counts
                ' as a change and runs validation.
                If (Not Me._size.Equals(value)) Then
                    Me.RaiseDataMemberChanging("size")
                    Me.ValidateProperty("size", value)
                    Me._size = value
                    Me.RaiseDataMemberChanged("size")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' The 4000-character cap is much larger than biko's 500 in this class; the two properties
        ''' are validated separately.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(4000)>  _
        Public Property syanaibiko() As String
            Get
                Return Me._syanaibiko
            End Get
            Set
                If (Not (String.Equals(Me._syanaibiko, value))) Then
                    Me.RaiseDataMemberChanging("syanaibiko")
                    Me.ValidateProperty("syanaibiko", value)
                    Me._syanaibiko = value
                    Me.RaiseDataMemberChanged("syanaibiko")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tourokubi() As Global.System.Nullable(Of Date)
            Get
                Return Me._tourokubi
            End Get
            Set
                ' Nothing in this class assigns a value automatically; the property stays Nothing
                ' until a caller sets it.
                If (Not Me._tourokubi.Equals(value)) Then
                    Me.RaiseDataMemberChanging("tourokubi")
                    Me.ValidateProperty("tourokubi", value)
                    Me._tourokubi = value
                    Me.RaiseDataMemberChanged("tourokubi")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' Accepts only 2000 through 9999 inclusive: 1999 throws, while 2000 is accepted; as with
        ''' Month, Required cannot fail for a Decimal, so the range does the work.
        ''' </summary>
        <Global.System.ComponentModel.DataAnnotations.KeyAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.RoundtripOriginalAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.EditableAttribute(false, AllowInitialValue:=true),  _
         Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.RequiredAttribute(ErrorMessage:="{0}:必須項目です。"),  _
         Global.System.ComponentModel.DataAnnotations.RangeAttribute(2000,9999),  _
         Global.System.ComponentModel.DataAnnotations.DisplayAttribute(Order:=0, Name:="年")>  _
        Public Property Year() As Decimal
            Get
                Return Me._year
            End Get
            Set
                If ((Me._year = value)  _
                            = false) Then
                    ' Validation throws before the store, so an out-of-range year leaves _year
                    ' unchanged, including its starting value of 0.
                    Me.ValidateProperty("Year", value)
                    Me._year = value
                    Me.RaisePropertyChanged("Year")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' yobi01 to yobi03 allow 100 characters, while yobi04 and yobi05 allow 4000; each limit is
        ''' checked only when its own property is set.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        Public Property yobi01() As String
            Get
                Return Me._yobi01
            End Get
            Set
                If (Not (String.Equals(Me._yobi01, value))) Then
                    Me.RaiseDataMemberChanging("yobi01")
                    Me.ValidateProperty("yobi01", value)
                    Me._yobi01 = value
                    Me.RaiseDataMemberChanged("yobi01")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        Public Property yobi02() As String
            Get
                Return Me._yobi02
            End Get
            Set
                If (Not (String.Equals(Me._yobi02, value))) Then
                    Me.RaiseDataMemberChanging("yobi02")
                    Me.ValidateProperty("yobi02", value)
                    Me._yobi02 = value
                    Me.RaiseDataMemberChanged("yobi02")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        Public Property yobi03() As String
            Get
                Return Me._yobi03
            End Get
            Set
                If (Not (String.Equals(Me._yobi03, value))) Then
                    Me.RaiseDataMemberChanging("yobi03")
                    Me.ValidateProperty("yobi03", value)
                    Me._yobi03 = value
                    Me.RaiseDataMemberChanged("yobi03")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' Allows up to 4000 characters, unlike yobi01 to yobi03, which stop at 100.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(4000)>  _
        Public Property yobi04() As String
            Get
                Return Me._yobi04
            End Get
            Set
                If (Not (String.Equals(Me._yobi04, value))) Then
                    Me.RaiseDataMemberChanging("yobi04")
                    Me.ValidateProperty("yobi04", value)
                    Me._yobi04 = value
                    Me.RaiseDataMemberChanged("yobi04")
                End If
            End Set
        End Property
    
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(4000)>  _
        Public Property yobi05() As String
            Get
                Return Me._yobi05
            End Get
            Set
                If (Not (String.Equals(Me._yobi05, value))) Then
                    Me.RaiseDataMemberChanging("yobi05")
                    Me.ValidateProperty("yobi05", value)
                    Me._yobi05 = value
                    Me.RaiseDataMemberChanged("yobi05")
                End If
            End Set
        End Property
    
        ''' <summary>
        ''' Returns the value the base Entity uses to tell instances apart; it is built from the
        ''' four key fields and not from the other properties.
        ''' </summary>
        Public Overrides Function GetIdentity() As Object
            ' Only the string key is tested, because the other three key fields are value types
            ' that hold 0 and are never Nothing; an instance with no ShosekiID therefore has no
            ' identity.
            If ((Me._shosekiID Is Nothing)  _
                        = true) Then
                Return Nothing
            End If
            ' Key order is gyo, month, shosekiID, year; a new instance given only ShosekiID "A"
            ' gets the key (0, 0D, "A", 0D), so reordering the array changes every key this
            ' produces.
            Return Global.System.ServiceModel.DomainServices.Client.EntityKey.Create(New Object() {Me._gyo, Me._month, Me._shosekiID, Me._year})
        End Function
    End Class
    
    ''' <summary>
    ''' Uses the same contract namespace as T_Shoseki, so the two types are told apart in
    ''' serialization only by their class names.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")> _
    Public NotInheritable Class T_TrialRequest
        Inherits Global.System.ServiceModel.DomainServices.Client.Entity
        
        Private _address As String
        
        Private _address2 As String
        
        Private _biko As String
        
        Private _busyo As String
        
        Private _company As String
        
        Private _email As String
        
        Private _name As String
        
        Private _name_yomi As String
        
        ''' <summary>
        ''' A plain Date rather than a nullable one, so it can never be Nothing and starts at
        ''' Date.MinValue until set.
        ''' </summary>
        Private _requestDate As Date
        
        ''' <summary>
        ''' The only key field, and it starts at 0.
        ''' </summary>
        Private _requestID As Integer
        
        Private _requestNo As String
        
        Private _requestShosi As String
        
        Private _syanaibiko As String
        
        Private _tel As String
        
        Private _yobi01 As String
        
        Private _yobi02 As String
        
        Private _zip As String
        
        'コンストラクター
        Public Sub New()
            ' Calls only the base constructor; requestID stays 0 and requestDate stays
            ' Date.MinValue until they are assigned.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' address and address2 each allow 100 characters and are validated on their own, so
        ''' neither depends on the other being filled in.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        Public Property address() As String
            Get
                Return Me._address
            End Get
            Set
                If (Not (String.Equals(Me._address, value))) Then
                    Me.RaiseDataMemberChanging("address")
                    Me.ValidateProperty("address", value)
                    Me._address = value
                    Me.RaiseDataMemberChanged("address")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        Public Property address2() As String
            Get
                Return Me._address2
            End Get
            Set
                If (Not (String.Equals(Me._address2, value))) Then
                    Me.RaiseDataMemberChanging("address2")
                    Me.ValidateProperty("address2", value)
                    Me._address2 = value
                    Me.RaiseDataMemberChanged("address2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This class limits biko to 100 characters, while T_Shoseki's biko allows 500; the limits
        ''' belong to each class.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        Public Property biko() As String
            Get
                Return Me._biko
            End Get
            Set
                If (Not (String.Equals(Me._biko, value))) Then
                    Me.RaiseDataMemberChanging("biko")
                    Me.ValidateProperty("biko", value)
                    Me._biko = value
                    Me.RaiseDataMemberChanged("biko")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        Public Property busyo() As String
            Get
                Return Me._busyo
            End Get
            Set
                If (Not (String.Equals(Me._busyo, value))) Then
                    Me.RaiseDataMemberChanging("busyo")
                    Me.ValidateProperty("busyo", value)
                    Me._busyo = value
                    Me.RaiseDataMemberChanged("busyo")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        Public Property company() As String
            Get
                Return Me._company
            End Get
            Set
                If (Not (String.Equals(Me._company, value))) Then
                    Me.RaiseDataMemberChanging("company")
                    Me.ValidateProperty("company", value)
                    Me._company = value
                    Me.RaiseDataMemberChanged("company")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and limited to 100 characters; only presence and length are checked, so any
        ''' non-blank text up to that length passes.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100),  _
         Global.System.ComponentModel.DataAnnotations.RequiredAttribute()>  _
        Public Property email() As String
            Get
                Return Me._email
            End Get
            Set
                If (Not (String.Equals(Me._email, value))) Then
                    Me.RaiseDataMemberChanging("email")
                    Me.ValidateProperty("email", value)
                    Me._email = value
                    Me.RaiseDataMemberChanged("email")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required with a 50-character limit, while name in T_Shoseki allows 200; blank and
        ''' whitespace-only values are rejected.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50),  _
         Global.System.ComponentModel.DataAnnotations.RequiredAttribute()>  _
        Public Property name() As String
            Get
                Return Me._name
            End Get
            Set
                If (Not (String.Equals(Me._name, value))) Then
                    Me.RaiseDataMemberChanging("name")
                    Me.ValidateProperty("name", value)
                    Me._name = value
                    Me.RaiseDataMemberChanged("name")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        Public Property name_yomi() As String
            Get
                Return Me._name_yomi
            End Get
            Set
                If (Not (String.Equals(Me._name_yomi, value))) Then
                    Me.RaiseDataMemberChanging("name_yomi")
                    Me.ValidateProperty("name_yomi", value)
                    Me._name_yomi = value
                    Me.RaiseDataMemberChanged("name_yomi")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Has no Required attribute, and being a plain Date it always holds a value, Date.MinValue
        ''' if never set.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property requestDate() As Date
            Get
                Return Me._requestDate
            End Get
            Set
                ' Uses the <> operator because Date is a plain value here; no Nullable comparison
                ' is needed.
                If (Me._requestDate <> value) Then
                    Me.RaiseDataMemberChanging("requestDate")
                    Me.ValidateProperty("requestDate", value)
                    Me._requestDate = value
                    Me.RaiseDataMemberChanged("requestDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The single key; Editable(false, AllowInitialValue:=true) allows the first assignment and
        ''' rejects later edits, and RoundtripOriginal keeps the original value available.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.KeyAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.RoundtripOriginalAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.EditableAttribute(false, AllowInitialValue:=true)>  _
        Public Property requestID() As Integer
            Get
                Return Me._requestID
            End Get
            Set
                If ((Me._requestID = value)  _
                    = false) Then
                    ' Follows the key pattern: validation, store, then plain PropertyChanged, with
                    ' no changing notice first.
                    Me.ValidateProperty("requestID", value)
                    Me._requestID = value
                    Me.RaisePropertyChanged("requestID")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        Public Property requestNo() As String
            Get
                Return Me._requestNo
            End Get
            Set
                If (Not (String.Equals(Me._requestNo, value))) Then
                    Me.RaiseDataMemberChanging("requestNo")
                    Me.ValidateProperty("requestNo", value)
                    Me._requestNo = value
                    Me.RaiseDataMemberChanged("requestNo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and limited to 50 characters, so a request with this left blank fails
        ''' validation as soon as the blank value is assigned.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50),  _
         Global.System.ComponentModel.DataAnnotations.RequiredAttribute()>  _
        Public Property requestShosi() As String
            Get
                Return Me._requestShosi
            End Get
            Set
                If (Not (String.Equals(Me._requestShosi, value))) Then
                    Me.RaiseDataMemberChanging("requestShosi")
                    Me.ValidateProperty("requestShosi", value)
                    Me._requestShosi = value
                    Me.RaiseDataMemberChanged("requestShosi")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Allows 4000 characters, the same limit as syanaibiko in T_Shoseki.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(4000)>  _
        Public Property syanaibiko() As String
            Get
                Return Me._syanaibiko
            End Get
            Set
                If (Not (String.Equals(Me._syanaibiko, value))) Then
                    Me.RaiseDataMemberChanging("syanaibiko")
                    Me.ValidateProperty("syanaibiko", value)
                    Me._syanaibiko = value
                    Me.RaiseDataMemberChanged("syanaibiko")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        Public Property tel() As String
            Get
                Return Me._tel
            End Get
            Set
                ' Only length is checked, so any text up to 50 characters is accepted whatever its
                ' format.
                If (Not (String.Equals(Me._tel, value))) Then
                    Me.RaiseDataMemberChanging("tel")
                    Me.ValidateProperty("tel", value)
                    Me._tel = value
                    Me.RaiseDataMemberChanged("tel")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        Public Property yobi01() As String
            Get
                Return Me._yobi01
            End Get
            Set
                If (Not (String.Equals(Me._yobi01, value))) Then
                    Me.RaiseDataMemberChanging("yobi01")
                    Me.ValidateProperty("yobi01", value)
                    Me._yobi01 = value
                    Me.RaiseDataMemberChanged("yobi01")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(100)>  _
        Public Property yobi02() As String
            Get
                Return Me._yobi02
            End Get
            Set
                If (Not (String.Equals(Me._yobi02, value))) Then
                    Me.RaiseDataMemberChanging("yobi02")
                    Me.ValidateProperty("yobi02", value)
                    Me._yobi02 = value
                    Me.RaiseDataMemberChanged("yobi02")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Capped at 50 characters, with no format check; "" and Nothing both pass.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(),  _
         Global.System.ComponentModel.DataAnnotations.StringLengthAttribute(50)>  _
        Public Property zip() As String
            Get
                Return Me._zip
            End Get
            Set
                If (Not (String.Equals(Me._zip, value))) Then
                    Me.RaiseDataMemberChanging("zip")
                    Me.ValidateProperty("zip", value)
                    Me._zip = value
                    Me.RaiseDataMemberChanged("zip")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the boxed requestID and never Nothing, so two new instances whose requestID is
        ''' still 0 both report the identity 0.
        ''' </summary>
        Public Overrides Function GetIdentity() As Object
            Return Me._requestID
        End Function
    End Class
End Namespace
