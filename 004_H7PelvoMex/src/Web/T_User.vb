' Defines a client-side entity for a user record, transported by data contract and checked by
' DataAnnotations attributes. Each public property wraps one private field. Its setter returns
' early when the new value equals the stored one; otherwise it validates the incoming value,
' stores it and raises a notification. The two Key properties, accountID and userID, form a
' composite identity returned by GetIdentity and raise only PropertyChanged, while every other
' setter wraps the assignment in RaiseDataMemberChanging and RaiseDataMemberChanged. Validation
' comes entirely from the attributes on each property, so changing a limit means editing the
' attribute, not the setter.
Imports System.ComponentModel.DataAnnotations
Imports System.ServiceModel.DomainServices.Client
Imports System.Runtime.Serialization

Namespace Web
    
    ''' <summary>
    ''' The contract name and namespace together identify the serialized type, so they have to match
    ''' what the service sends or its data will not deserialize into this class.
    ''' </summary>
    <DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Public NotInheritable Class T_User
        Inherits Entity
        
        ''' <summary>
        ''' Backing fields are read and written only through the properties below; strings start as
        ''' Nothing and userID as 0, which GetIdentity depends on.
        ''' </summary>
        Private _accountID As String
        
        Private _bumon As String
        
        Private _busyo As String
        
        Private _dbAccount As String
        
        Private _dbPassword As String
        
        Private _emaile As String
        
        Private _status As String
        
        Private _releaseKey As String
        
        Private _uniqueKey As String
        
        Private _nickname As String
        
        Private _lastUsedDate As Global.System.Nullable(Of Date)
        
        Private _deleteFlag As Global.System.Nullable(Of Short)
        
        Private _sessionid As String
        
        Private _tourokubi As Global.System.Nullable(Of Date)
        
        Private _userID As Integer
        
        Private _spare1 As String
        
        Private _spare2 As String
        
        Private _spare3 As String
        
        Private _spare4 As String
        
        Private _spare5 As String
        
        '''<summary>
        '''Initializes a new instance of the <see cref="T_User"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Key with RoundtripOriginal makes this half of the entity key and sends its original
        ''' value back with updates. Editable with AllowInitialValue allows assignment on a new
        ''' record but marks it read-only afterwards. Required and StringLength(20) reject Nothing,
        ''' empty or whitespace-only text, and anything over 20 characters.
        ''' </summary>
        <Key(),  _
         DataMember(),  _
         Editable(false,AllowInitialValue:=true),  _
         StringLength(20),  _
         RoundtripOriginal(),  _
         Required()>  _
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set
                ' The shared String.Equals compares ordinally and treats two Nothing values as
                ' equal, so assigning the same text, or Nothing over Nothing, returns without
                ' validating or raising anything.
                If (Not (String.Equals(Me._accountID, value) = true)) Then
                    ' Validation runs on the incoming value before the field changes, so the
                    ' attribute checks see the new value while the old one is still stored.
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    ' Key setters raise plain PropertyChanged instead of the data-member pair used
                    ' by the other properties, so bindings are told of the change without the
                    ' Changing/Changed bracketing.
                    Me.RaisePropertyChanged("accountID")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property bumon() As String
            Get
                Return Me._bumon
            End Get
            Set
                If (Not (String.Equals(Me._bumon, value) = true)) Then
                    ' Changing is raised before validation and assignment and Changed after them,
                    ' so the base Entity is told of the edit both before and after the field
                    ' changes; every non-key setter below keeps this same order.
                    Me.RaiseDataMemberChanging("bumon")
                    Me.ValidateProperty("bumon", value)
                    Me._bumon = value
                    Me.RaiseDataMemberChanged("bumon")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Display supplies the label and position used by DataAnnotations-aware UI; the three
        ''' labelled properties are ordered busyo 1, Nickname 2, emaile 3.
        ''' </summary>
        <DataMember(),  _
         Display(Name:="部署名", Order:=1),  _
         StringLength(50)>  _
        Public Property busyo() As String
            Get
                Return Me._busyo
            End Get
            Set
                If (Not (String.Equals(Me._busyo, value) = true)) Then
                    Me.RaiseDataMemberChanging("busyo")
                    Me.ValidateProperty("busyo", value)
                    Me._busyo = value
                    Me.RaiseDataMemberChanged("busyo")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property dbAccount() As String
            Get
                Return Me._dbAccount
            End Get
            Set
                If (Not (String.Equals(Me._dbAccount, value) = true)) Then
                    Me.RaiseDataMemberChanging("dbAccount")
                    Me.ValidateProperty("dbAccount", value)
                    Me._dbAccount = value
                    Me.RaiseDataMemberChanged("dbAccount")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property dbPassword() As String
            Get
                Return Me._dbPassword
            End Get
            Set
                If (Not (String.Equals(Me._dbPassword, value) = true)) Then
                    Me.RaiseDataMemberChanging("dbPassword")
                    Me.ValidateProperty("dbPassword", value)
                    Me._dbPassword = value
                    Me.RaiseDataMemberChanged("dbPassword")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Display(Name:="メールアドレス", Order:=3),  _
         StringLength(50),  _
         RegularExpression("\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*", ErrorMessage:="{0}:正しいメールアドレスを入力してください")>  _
        Public Property emaile() As String
            Get
                Return Me._emaile
            End Get
            Set
                If (Not (String.Equals(Me._emaile, value) = true)) Then
                    Me.RaiseDataMemberChanging("emaile")
                    Me.ValidateProperty("emaile", value)
                    Me._emaile = value
                    Me.RaiseDataMemberChanged("emaile")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property Status() As String
            Get
                Return Me._status
            End Get
            Set
                If (Not (String.Equals(Me._status, value) = true)) Then
                    Me.RaiseDataMemberChanging("Status")
                    Me.ValidateProperty("Status", value)
                    Me._status = value
                    Me.RaiseDataMemberChanged("Status")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(200)>  _
        Public Property ReleaseKey() As String
            Get
                Return Me._releaseKey
            End Get
            Set
                If (Not (String.Equals(Me._releaseKey, value) = true)) Then
                    Me.RaiseDataMemberChanging("ReleaseKey")
                    Me.ValidateProperty("ReleaseKey", value)
                    Me._releaseKey = value
                    Me.RaiseDataMemberChanged("ReleaseKey")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(100)>  _
        Public Property UniqueKey() As String
            Get
                Return Me._uniqueKey
            End Get
            Set
                If (Not (String.Equals(Me._uniqueKey, value) = true)) Then
                    Me.RaiseDataMemberChanging("UniqueKey")
                    Me.ValidateProperty("UniqueKey", value)
                    Me._uniqueKey = value
                    Me.RaiseDataMemberChanged("UniqueKey")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         Display(Name:="ニックネーム", Order:=2),  _
         StringLength(50)>  _
        Public Property Nickname() As String
            Get
                Return Me._nickname
            End Get
            Set
                If (Not (String.Equals(Me._nickname, value) = true)) Then
                    Me.RaiseDataMemberChanging("Nickname")
                    Me.ValidateProperty("Nickname", value)
                    Me._nickname = value
                    Me.RaiseDataMemberChanged("Nickname")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property LastUsedDate() As Global.System.Nullable(Of Date)
            Get
                Return Me._lastUsedDate
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and otherwise compares the
                ' dates by ticks, so a value that differs only in DateTimeKind counts as unchanged
                ' and raises nothing.
                If (Me._lastUsedDate.Equals(value) <> true) Then
                    Me.RaiseDataMemberChanging("LastUsedDate")
                    Me.ValidateProperty("LastUsedDate", value)
                    Me._lastUsedDate = value
                    Me.RaiseDataMemberChanged("LastUsedDate")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property DeleteFlag() As Global.System.Nullable(Of Short)
            Get
                Return Me._deleteFlag
            End Get
            Set
                ' The same Nullable comparison for Short: Nothing to 0 is a change because a
                ' missing value never equals a present one, while 1 to 1 is skipped.
                If (Me._deleteFlag.Equals(value) <> true) Then
                    Me.RaiseDataMemberChanging("DeleteFlag")
                    Me.ValidateProperty("DeleteFlag", value)
                    Me._deleteFlag = value
                    Me.RaiseDataMemberChanged("DeleteFlag")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(50)>  _
        Public Property sessionid() As String
            Get
                Return Me._sessionid
            End Get
            Set
                If (Not (String.Equals(Me._sessionid, value) = true)) Then
                    Me.RaiseDataMemberChanging("sessionid")
                    Me.ValidateProperty("sessionid", value)
                    Me._sessionid = value
                    Me.RaiseDataMemberChanged("sessionid")
                End If
            End Set
        End Property
        
        <DataMember()>  _
        Public Property tourokubi() As Global.System.Nullable(Of Date)
            Get
                Return Me._tourokubi
            End Get
            Set
                If (Me._tourokubi.Equals(value) <> true) Then
                    Me.RaiseDataMemberChanging("tourokubi")
                    Me.ValidateProperty("tourokubi", value)
                    Me._tourokubi = value
                    Me.RaiseDataMemberChanged("tourokubi")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Second half of the composite key, with the same initial-only editing and round-tripping
        ''' as accountID; as an Integer it has no Required or length rule and defaults to 0.
        ''' </summary>
        <Key(),  _
         DataMember(),  _
         Editable(false,AllowInitialValue:=true),  _
         RoundtripOriginal()>  _
        Public Property userID() As Integer
            Get
                Return Me._userID
            End Get
            Set
                ' Plain integer comparison; only a different number goes on to validation and
                ' notification.
                If ((Me._userID = value)  _
                            = false) Then
                    Me.ValidateProperty("userID", value)
                    Me._userID = value
                    Me.RaisePropertyChanged("userID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Spare1 to Spare3 allow 100 characters and Spare4 and Spare5 allow 4000; on this side
        ''' these limits are checked by ValidateProperty in each setter.
        ''' </summary>
        <DataMember(),  _
         StringLength(100)>  _
        Public Property Spare1() As String
            Get
                Return Me._spare1
            End Get
            Set
                If (Not (String.Equals(Me._spare1, value) = true)) Then
                    Me.RaiseDataMemberChanging("Spare1")
                    Me.ValidateProperty("Spare1", value)
                    Me._spare1 = value
                    Me.RaiseDataMemberChanged("Spare1")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(100)>  _
        Public Property Spare2() As String
            Get
                Return Me._spare2
            End Get
            Set
                If (Not (String.Equals(Me._spare2, value) = true)) Then
                    Me.RaiseDataMemberChanging("Spare2")
                    Me.ValidateProperty("Spare2", value)
                    Me._spare2 = value
                    Me.RaiseDataMemberChanged("Spare2")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(100)>  _
        Public Property Spare3() As String
            Get
                Return Me._spare3
            End Get
            Set
                If (Not (String.Equals(Me._spare3, value) = true)) Then
                    Me.RaiseDataMemberChanging("Spare3")
                    Me.ValidateProperty("Spare3", value)
                    Me._spare3 = value
                    Me.RaiseDataMemberChanged("Spare3")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(4000)>  _
        Public Property Spare4() As String
            Get
                Return Me._spare4
            End Get
            Set
                If (Not (String.Equals(Me._spare4, value) = true)) Then
                    Me.RaiseDataMemberChanging("Spare4")
                    Me.ValidateProperty("Spare4", value)
                    Me._spare4 = value
                    Me.RaiseDataMemberChanged("Spare4")
                End If
            End Set
        End Property
        
        <DataMember(),  _
         StringLength(4000)>  _
        Public Property Spare5() As String
            Get
                Return Me._spare5
            End Get
            Set
                If (Not (String.Equals(Me._spare5, value) = true)) Then
                    Me.RaiseDataMemberChanging("Spare5")
                    Me.ValidateProperty("Spare5", value)
                    Me._spare5 = value
                    Me.RaiseDataMemberChanged("Spare5")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Builds the identity that tells entities apart from both key values, read straight from
        ''' the backing fields rather than through the properties.
        ''' </summary>
        Public Overrides Function GetIdentity() As Object
            ' While accountID is still Nothing the entity reports no identity at all, even if
            ' userID has been set, since the key is incomplete.
            If (Me._accountID Is Nothing) Then
                Return Nothing
            End If
            ' For accountID "A01" and userID 5 the key is the pair ("A01", 5); a userID that was
            ' never assigned is included as 0.
            Return EntityKey.Create(Me._accountID, Me._userID)
        End Function
    End Class
End Namespace
