Imports System.ComponentModel.DataAnnotations
Imports System.Runtime.Serialization
Imports System.ServiceModel.DomainServices
Imports System.ServiceModel.DomainServices.Client
Imports System.ServiceModel.DomainServices.Client.ApplicationServices


Namespace Web
    
    '''<summary>
    '''The 'Message' entity class.
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Partial Public NotInheritable Class Message
        Inherits Entity
        
        #Region "Extensibility Method Definitions"

        '''<summary>
        '''This method is invoked from the constructor once initialization is complete and
        '''can be used for further object setup.
        '''</summary>
        Partial Private Sub OnCreated()
        End Sub
        
        Partial Private Sub Onm_TextChanging(value As String)
        End Sub
        
        Partial Private Sub Onm_TextChanged()
        End Sub
        
        Partial Private Sub OnTextChanging(value As String)
        End Sub
        
        Partial Private Sub OnTextChanged()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="Message"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
            Me.OnCreated
        End Sub
        
        Private _m_Text As String
        
        '''<summary>
        '''Gets or sets the 'm_Text' property value.
        '''</summary>
        <DataMember()>  _
        Public Property m_Text() As String
            Get
                Return Me._m_Text
            End Get
            Set
                If Not String.Equals(Me._m_Text, value) Then
                    Me.RaiseDataMemberChanging("m_Text")
                    Me.ValidateProperty("m_Text", value)
                    Me._m_Text = value
                    Me.RaiseDataMemberChanged("m_Text")
                    Me.Onm_TextChanged
                End If
            End Set
        End Property
        
        Private _text As String
        
        '''<summary>
        '''Gets or sets the 'Text' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property Text() As String
            Get
                Return Me._text
            End Get
            Set
                If Not String.Equals(Me._text, value) Then
                    Me.ValidateProperty("Text", value)
                    Me._text = value
                    Me.RaisePropertyChanged("Text")
                    Me.OnTextChanged
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes a value from the key properties that uniquely identifies this entity instance.
        '''</summary>
        '''<returns>An object instance that uniquely identifies this entity instance.</returns>
        Public Overrides Function GetIdentity() As Object
            Return Me._text
        End Function
    End Class
    
    '''<summary>
    '''The 'Numeric' entity class.
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Partial Public NotInheritable Class Numeric
        Inherits Entity
        
        #Region "Extensibility Method Definitions"

        '''<summary>
        '''This method is invoked from the constructor once initialization is complete and
        '''can be used for further object setup.
        '''</summary>
        Partial Private Sub OnCreated()
        End Sub
        
        Partial Private Sub OnFirstChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnFirstChanged()
        End Sub
        
        Partial Private Sub OnSecondChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnSecondChanged()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="Numeric"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
            Me.OnCreated
        End Sub
        
        Private _first As Integer
        
        '''<summary>
        '''Gets or sets the 'First' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property First() As Integer
            Get
                Return Me._first
            End Get
            Set
                If (Me._first <> value) Then
                    Me.ValidateProperty("First", value)
                    Me._first = value
                    Me.RaisePropertyChanged("First")
                    Me.OnFirstChanged
                End If
            End Set
        End Property
        
        Private _second As Integer
        
        '''<summary>
        '''Gets or sets the 'Second' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Second() As Integer
            Get
                Return Me._second
            End Get
            Set
                If (Me._second <> value) Then
                    Me.RaiseDataMemberChanging("Second")
                    Me.ValidateProperty("Second", value)
                    Me._second = value
                    Me.RaiseDataMemberChanged("Second")
                    Me.OnSecondChanged
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes a value from the key properties that uniquely identifies this entity instance.
        '''</summary>
        '''<returns>An object instance that uniquely identifies this entity instance.</returns>
        Public Overrides Function GetIdentity() As Object
            Return Me._first
        End Function
    End Class
    
    '''<summary>
    '''The 'OfflineSettei' entity class.
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Partial Public NotInheritable Class OfflineSettei
        Inherits Entity
        
        #Region "Extensibility Method Definitions"

        '''<summary>
        '''This method is invoked from the constructor once initialization is complete and
        '''can be used for further object setup.
        '''</summary>
        Partial Private Sub OnCreated()
        End Sub
        
        Partial Private Sub OnLineNumberChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnLineNumberChanged()
        End Sub
        
        Partial Private Sub OnkensuuChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnkensuuChanged()
        End Sub
        
        Partial Private Sub OnkubunChanging(value As String)
        End Sub
        
        Partial Private Sub OnkubunChanged()
        End Sub
        
        Partial Private Sub OnkubunCodeChanging(value As String)
        End Sub
        
        Partial Private Sub OnkubunCodeChanged()
        End Sub
        
        Partial Private Sub OnUsageChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnUsageChanged()
        End Sub
        
        Partial Private Sub OnRemainingChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnRemainingChanged()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="OfflineSettei"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
            Me.OnCreated
        End Sub
        
        Private _lineNumber As Integer
        
        '''<summary>
        '''Gets or sets the 'LineNumber' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property LineNumber() As Integer
            Get
                Return Me._lineNumber
            End Get
            Set
                If (Me._lineNumber <> value) Then
                    Me.ValidateProperty("LineNumber", value)
                    Me._lineNumber = value
                    Me.RaisePropertyChanged("LineNumber")
                    Me.OnLineNumberChanged
                End If
            End Set
        End Property
        
        Private _kensuu As Integer
        
        '''<summary>
        '''Gets or sets the 'kensuu' property value.
        '''</summary>
        <DataMember()>  _
        Public Property kensuu() As Integer
            Get
                Return Me._kensuu
            End Get
            Set
                If (Me._kensuu <> value) Then
                    Me.RaiseDataMemberChanging("kensuu")
                    Me.ValidateProperty("kensuu", value)
                    Me._kensuu = value
                    Me.RaiseDataMemberChanged("kensuu")
                    Me.OnkensuuChanged
                End If
            End Set
        End Property
        
        Private _kubun As String
        
        '''<summary>
        '''Gets or sets the 'kubun' property value.
        '''</summary>
        <DataMember()>  _
        Public Property kubun() As String
            Get
                Return Me._kubun
            End Get
            Set
                If Not String.Equals(Me._kubun, value) Then
                    Me.RaiseDataMemberChanging("kubun")
                    Me.ValidateProperty("kubun", value)
                    Me._kubun = value
                    Me.RaiseDataMemberChanged("kubun")
                    Me.OnkubunChanged
                End If
            End Set
        End Property
        
        Private _kubunCode As String
        
        '''<summary>
        '''Gets or sets the 'kubunCode' property value.
        '''</summary>
        <DataMember()>  _
        Public Property kubunCode() As String
            Get
                Return Me._kubunCode
            End Get
            Set
                If Not String.Equals(Me._kubunCode, value) Then
                    Me.RaiseDataMemberChanging("kubunCode")
                    Me.ValidateProperty("kubunCode", value)
                    Me._kubunCode = value
                    Me.RaiseDataMemberChanged("kubunCode")
                    Me.OnkubunCodeChanged
                End If
            End Set
        End Property
        
        Private _usage As Integer
        
        '''<summary>
        '''Gets or sets the 'Usage' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Usage() As Integer
            Get
                Return Me._usage
            End Get
            Set
                If (Me._usage <> value) Then
                    Me.RaiseDataMemberChanging("Usage")
                    Me.ValidateProperty("Usage", value)
                    Me._usage = value
                    Me.RaiseDataMemberChanged("Usage")
                    Me.OnUsageChanged
                End If
            End Set
        End Property
        
        Private _remaining As Integer
        
        '''<summary>
        '''Gets or sets the 'Remaining' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Remaining() As Integer
            Get
                Return Me._remaining
            End Get
            Set
                If (Me._remaining <> value) Then
                    Me.RaiseDataMemberChanging("Remaining")
                    Me.ValidateProperty("Remaining", value)
                    Me._remaining = value
                    Me.RaiseDataMemberChanged("Remaining")
                    Me.OnRemainingChanged
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes a value from the key properties that uniquely identifies this entity instance.
        '''</summary>
        '''<returns>An object instance that uniquely identifies this entity instance.</returns>
        Public Overrides Function GetIdentity() As Object
            Return Me._lineNumber
        End Function
    End Class
    
    '''<summary>
    '''The 'Person' entity class.
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Partial Public NotInheritable Class Person
        Inherits Entity
        
        #Region "Extensibility Method Definitions"

        '''<summary>
        '''This method is invoked from the constructor once initialization is complete and
        '''can be used for further object setup.
        '''</summary>
        Partial Private Sub OnCreated()
        End Sub
        
        Partial Private Sub OnIDChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnIDChanged()
        End Sub
        
        Partial Private Sub OnNameChanging(value As String)
        End Sub
        
        Partial Private Sub OnNameChanged()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="Person"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
            Me.OnCreated
        End Sub
        
        Private _id As Integer
        
        '''<summary>
        '''Gets or sets the 'ID' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property ID() As Integer
            Get
                Return Me._id
            End Get
            Set
                If (Me._id <> value) Then
                    Me.ValidateProperty("ID", value)
                    Me._id = value
                    Me.RaisePropertyChanged("ID")
                    Me.OnIDChanged
                End If
            End Set
        End Property
        
        Private _name As String
        
        '''<summary>
        '''Gets or sets the 'Name' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Name() As String
            Get
                Return Me._name
            End Get
            Set
                If Not String.Equals(Me._name, value) Then
                    Me.RaiseDataMemberChanging("Name")
                    Me.ValidateProperty("Name", value)
                    Me._name = value
                    Me.RaiseDataMemberChanged("Name")
                    Me.OnNameChanged
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes a value from the key properties that uniquely identifies this entity instance.
        '''</summary>
        '''<returns>An object instance that uniquely identifies this entity instance.</returns>
        Public Overrides Function GetIdentity() As Object
            Return Me._id
        End Function
    End Class
    
    '''<summary>
    '''The 'ReturnMessage' entity class.
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Partial Public NotInheritable Class ReturnMessage
        Inherits Entity
        
        #Region "Extensibility Method Definitions"

        '''<summary>
        '''This method is invoked from the constructor once initialization is complete and
        '''can be used for further object setup.
        '''</summary>
        Partial Private Sub OnCreated()
        End Sub
        
        Partial Private Sub OnIDChanging(value As String)
        End Sub
        
        Partial Private Sub OnIDChanged()
        End Sub
        
        Partial Private Sub OnMessageChanging(value As String)
        End Sub
        
        Partial Private Sub OnMessageChanged()
        End Sub
        
        Partial Private Sub OnNameChanging(value As String)
        End Sub
        
        Partial Private Sub OnNameChanged()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="ReturnMessage"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
            Me.OnCreated
        End Sub
        
        Private _id As String
        
        '''<summary>
        '''Gets or sets the 'ID' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property ID() As String
            Get
                Return Me._id
            End Get
            Set
                If Not String.Equals(Me._id, value) Then
                    Me.ValidateProperty("ID", value)
                    Me._id = value
                    Me.RaisePropertyChanged("ID")
                    Me.OnIDChanged
                End If
            End Set
        End Property
        
        Private _message As String
        
        '''<summary>
        '''Gets or sets the 'Message' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Message() As String
            Get
                Return Me._message
            End Get
            Set
                If Not String.Equals(Me._message, value) Then
                    Me.RaiseDataMemberChanging("Message")
                    Me.ValidateProperty("Message", value)
                    Me._message = value
                    Me.RaiseDataMemberChanged("Message")
                    Me.OnMessageChanged
                End If
            End Set
        End Property
        
        Private _name As String
        
        '''<summary>
        '''Gets or sets the 'Name' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Name() As String
            Get
                Return Me._name
            End Get
            Set
                If Not String.Equals(Me._name, value) Then
                    Me.RaiseDataMemberChanging("Name")
                    Me.ValidateProperty("Name", value)
                    Me._name = value
                    Me.RaiseDataMemberChanged("Name")
                    Me.OnNameChanged
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes a value from the key properties that uniquely identifies this entity instance.
        '''</summary>
        '''<returns>An object instance that uniquely identifies this entity instance.</returns>
        Public Overrides Function GetIdentity() As Object
            Return Me._id
        End Function
    End Class
    
    '''<summary>
    '''The 'RiyouJyoukyou' entity class.
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Partial Public NotInheritable Class RiyouJyoukyou
        Inherits Entity
        
        #Region "Extensibility Method Definitions"

        '''<summary>
        '''This method is invoked from the constructor once initialization is complete and
        '''can be used for further object setup.
        '''</summary>
        Partial Private Sub OnCreated()
        End Sub
        
        Partial Private Sub OnaccountIDChanging(value As String)
        End Sub
        
        Partial Private Sub OnaccountIDChanged()
        End Sub
        
        Partial Private Sub OnbusyoChanging(value As String)
        End Sub
        
        Partial Private Sub OnbusyoChanged()
        End Sub
        
        Partial Private Sub OnKeikaTimeChanging(value As String)
        End Sub
        
        Partial Private Sub OnKeikaTimeChanged()
        End Sub
        
        Partial Private Sub OnkoyukeyChanging(value As String)
        End Sub
        
        Partial Private Sub OnkoyukeyChanged()
        End Sub
        
        Partial Private Sub OnNameChanging(value As String)
        End Sub
        
        Partial Private Sub OnNameChanged()
        End Sub
        
        Partial Private Sub OnNoChanging(value As Long)
        End Sub
        
        Partial Private Sub OnNoChanged()
        End Sub
        
        Partial Private Sub OnRiyoujyoutaiChanging(value As String)
        End Sub
        
        Partial Private Sub OnRiyoujyoutaiChanged()
        End Sub
        
        Partial Private Sub OnsaisyuriyoubiChanging(value As Global.System.Nullable(Of Global.System.DateTime))
        End Sub
        
        Partial Private Sub OnsaisyuriyoubiChanged()
        End Sub
        
        Partial Private Sub OnSyosiKubunChanging(value As String)
        End Sub
        
        Partial Private Sub OnSyosiKubunChanged()
        End Sub
        
        Partial Private Sub OnSyosiKubunCodeChanging(value As String)
        End Sub
        
        Partial Private Sub OnSyosiKubunCodeChanged()
        End Sub
        
        Partial Private Sub OnuserIDChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnuserIDChanged()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="RiyouJyoukyou"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
            Me.OnCreated
        End Sub
        
        Private _accountID As String
        
        '''<summary>
        '''Gets or sets the 'accountID' property value.
        '''</summary>
        <DataMember()>  _
        Public Property accountID() As String
            Get
                Return Me._accountID
            End Get
            Set
                If Not String.Equals(Me._accountID, value) Then
                    Me.RaiseDataMemberChanging("accountID")
                    Me.ValidateProperty("accountID", value)
                    Me._accountID = value
                    Me.RaiseDataMemberChanged("accountID")
                    Me.OnaccountIDChanged
                End If
            End Set
        End Property
        
        Private _busyo As String
        
        '''<summary>
        '''Gets or sets the 'busyo' property value.
        '''</summary>
        <DataMember()>  _
        Public Property busyo() As String
            Get
                Return Me._busyo
            End Get
            Set
                If Not String.Equals(Me._busyo, value) Then
                    Me.RaiseDataMemberChanging("busyo")
                    Me.ValidateProperty("busyo", value)
                    Me._busyo = value
                    Me.RaiseDataMemberChanged("busyo")
                    Me.OnbusyoChanged
                End If
            End Set
        End Property
        
        Private _keikaTime As String
        
        '''<summary>
        '''Gets or sets the 'KeikaTime' property value.
        '''</summary>
        <DataMember()>  _
        Public Property KeikaTime() As String
            Get
                Return Me._keikaTime
            End Get
            Set
                If Not String.Equals(Me._keikaTime, value) Then
                    Me.RaiseDataMemberChanging("KeikaTime")
                    Me.ValidateProperty("KeikaTime", value)
                    Me._keikaTime = value
                    Me.RaiseDataMemberChanged("KeikaTime")
                    Me.OnKeikaTimeChanged
                End If
            End Set
        End Property
        
        Private _koyukey As String
        
        '''<summary>
        '''Gets or sets the 'koyukey' property value.
        '''</summary>
        <DataMember()>  _
        Public Property koyukey() As String
            Get
                Return Me._koyukey
            End Get
            Set
                If Not String.Equals(Me._koyukey, value) Then
                    Me.RaiseDataMemberChanging("koyukey")
                    Me.ValidateProperty("koyukey", value)
                    Me._koyukey = value
                    Me.RaiseDataMemberChanged("koyukey")
                    Me.OnkoyukeyChanged
                End If
            End Set
        End Property
        
        Private _name As String
        
        '''<summary>
        '''Gets or sets the 'Name' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Name() As String
            Get
                Return Me._name
            End Get
            Set
                If Not String.Equals(Me._name, value) Then
                    Me.RaiseDataMemberChanging("Name")
                    Me.ValidateProperty("Name", value)
                    Me._name = value
                    Me.RaiseDataMemberChanged("Name")
                    Me.OnNameChanged
                End If
            End Set
        End Property
        
        Private _no As Long
        
        '''<summary>
        '''Gets or sets the 'No' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property No() As Long
            Get
                Return Me._no
            End Get
            Set
                If (Me._no <> value) Then
                    Me.ValidateProperty("No", value)
                    Me._no = value
                    Me.RaisePropertyChanged("No")
                    Me.OnNoChanged
                End If
            End Set
        End Property
        
        Private _riyoujyoutai As String
        
        '''<summary>
        '''Gets or sets the 'Riyoujyoutai' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Riyoujyoutai() As String
            Get
                Return Me._riyoujyoutai
            End Get
            Set
                If Not String.Equals(Me._riyoujyoutai, value) Then
                    Me.RaiseDataMemberChanging("Riyoujyoutai")
                    Me.ValidateProperty("Riyoujyoutai", value)
                    Me._riyoujyoutai = value
                    Me.RaiseDataMemberChanged("Riyoujyoutai")
                    Me.OnRiyoujyoutaiChanged
                End If
            End Set
        End Property
        
        Private _saisyuriyoubi As Global.System.Nullable(Of Global.System.DateTime)
        
        '''<summary>
        '''Gets or sets the 'saisyuriyoubi' property value.
        '''</summary>
        <DataMember()>  _
        Public Property saisyuriyoubi() As Global.System.Nullable(Of Global.System.DateTime)
            Get
                Return Me._saisyuriyoubi
            End Get
            Set
                If Not (Me._saisyuriyoubi.Equals(value)) Then
                    Me.RaiseDataMemberChanging("saisyuriyoubi")
                    Me.ValidateProperty("saisyuriyoubi", value)
                    Me._saisyuriyoubi = value
                    Me.RaiseDataMemberChanged("saisyuriyoubi")
                    Me.OnsaisyuriyoubiChanged
                End If
            End Set
        End Property
        
        Private _syosiKubun As String
        
        '''<summary>
        '''Gets or sets the 'SyosiKubun' property value.
        '''</summary>
        <DataMember()>  _
        Public Property SyosiKubun() As String
            Get
                Return Me._syosiKubun
            End Get
            Set
                If Not String.Equals(Me._syosiKubun, value) Then
                    Me.RaiseDataMemberChanging("SyosiKubun")
                    Me.ValidateProperty("SyosiKubun", value)
                    Me._syosiKubun = value
                    Me.RaiseDataMemberChanged("SyosiKubun")
                    Me.OnSyosiKubunChanged
                End If
            End Set
        End Property
        
        Private _syosiKubunCode As String
        
        '''<summary>
        '''Gets or sets the 'SyosiKubunCode' property value.
        '''</summary>
        <DataMember()>  _
        Public Property SyosiKubunCode() As String
            Get
                Return Me._syosiKubunCode
            End Get
            Set
                If Not String.Equals(Me._syosiKubunCode, value) Then
                    Me.RaiseDataMemberChanging("SyosiKubunCode")
                    Me.ValidateProperty("SyosiKubunCode", value)
                    Me._syosiKubunCode = value
                    Me.RaiseDataMemberChanged("SyosiKubunCode")
                    Me.OnSyosiKubunCodeChanged
                End If
            End Set
        End Property
        
        Private _userID As Integer
        
        '''<summary>
        '''Gets or sets the 'userID' property value.
        '''</summary>
        <DataMember()>  _
        Public Property userID() As Integer
            Get
                Return Me._userID
            End Get
            Set
                If (Me._userID <> value) Then
                    Me.RaiseDataMemberChanging("userID")
                    Me.ValidateProperty("userID", value)
                    Me._userID = value
                    Me.RaiseDataMemberChanged("userID")
                    Me.OnuserIDChanged
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes a value from the key properties that uniquely identifies this entity instance.
        '''</summary>
        '''<returns>An object instance that uniquely identifies this entity instance.</returns>
        Public Overrides Function GetIdentity() As Object
            Return Me._no
        End Function
    End Class
    
    '''<summary>
    '''The 'RiyouJyoukyouCount' entity class.
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Partial Public NotInheritable Class RiyouJyoukyouCount
        Inherits Entity
        
        #Region "Extensibility Method Definitions"

        '''<summary>
        '''This method is invoked from the constructor once initialization is complete and
        '''can be used for further object setup.
        '''</summary>
        Partial Private Sub OnCreated()
        End Sub
        
        Partial Private Sub OnkensuuChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnkensuuChanged()
        End Sub
        
        Partial Private Sub OnkubunChanging(value As String)
        End Sub
        
        Partial Private Sub OnkubunChanged()
        End Sub
        
        Partial Private Sub Onkubun2Changing(value As String)
        End Sub
        
        Partial Private Sub Onkubun2Changed()
        End Sub
        
        Partial Private Sub OnKubunCodeChanging(value As String)
        End Sub
        
        Partial Private Sub OnKubunCodeChanged()
        End Sub
        
        Partial Private Sub OnnarabiKubunChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnnarabiKubunChanged()
        End Sub
        
        Partial Private Sub OnnarabiKubun2Changing(value As Integer)
        End Sub
        
        Partial Private Sub OnnarabiKubun2Changed()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="RiyouJyoukyouCount"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
            Me.OnCreated
        End Sub
        
        Private _kensuu As Integer
        
        '''<summary>
        '''Gets or sets the 'kensuu' property value.
        '''</summary>
        <DataMember()>  _
        Public Property kensuu() As Integer
            Get
                Return Me._kensuu
            End Get
            Set
                If (Me._kensuu <> value) Then
                    Me.RaiseDataMemberChanging("kensuu")
                    Me.ValidateProperty("kensuu", value)
                    Me._kensuu = value
                    Me.RaiseDataMemberChanged("kensuu")
                    Me.OnkensuuChanged
                End If
            End Set
        End Property
        
        Private _kubun As String
        
        '''<summary>
        '''Gets or sets the 'kubun' property value.
        '''</summary>
        <DataMember()>  _
        Public Property kubun() As String
            Get
                Return Me._kubun
            End Get
            Set
                If Not String.Equals(Me._kubun, value) Then
                    Me.RaiseDataMemberChanging("kubun")
                    Me.ValidateProperty("kubun", value)
                    Me._kubun = value
                    Me.RaiseDataMemberChanged("kubun")
                    Me.OnkubunChanged
                End If
            End Set
        End Property
        
        Private _kubun2 As String
        
        '''<summary>
        '''Gets or sets the 'kubun2' property value.
        '''</summary>
        <DataMember()>  _
        Public Property kubun2() As String
            Get
                Return Me._kubun2
            End Get
            Set
                If Not String.Equals(Me._kubun2, value) Then
                    Me.RaiseDataMemberChanging("kubun2")
                    Me.ValidateProperty("kubun2", value)
                    Me._kubun2 = value
                    Me.RaiseDataMemberChanged("kubun2")
                    Me.Onkubun2Changed
                End If
            End Set
        End Property
        
        Private _kubunCode As String
        
        '''<summary>
        '''Gets or sets the 'KubunCode' property value.
        '''</summary>
        <DataMember()>  _
        Public Property KubunCode() As String
            Get
                Return Me._kubunCode
            End Get
            Set
                If Not String.Equals(Me._kubunCode, value) Then
                    Me.RaiseDataMemberChanging("KubunCode")
                    Me.ValidateProperty("KubunCode", value)
                    Me._kubunCode = value
                    Me.RaiseDataMemberChanged("KubunCode")
                    Me.OnKubunCodeChanged
                End If
            End Set
        End Property
        
        Private _narabiKubun As Integer
        
        '''<summary>
        '''Gets or sets the 'narabiKubun' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property narabiKubun() As Integer
            Get
                Return Me._narabiKubun
            End Get
            Set
                If (Me._narabiKubun <> value) Then
                    Me.ValidateProperty("narabiKubun", value)
                    Me._narabiKubun = value
                    Me.RaisePropertyChanged("narabiKubun")
                    Me.OnnarabiKubunChanged
                End If
            End Set
        End Property
        
        Private _narabiKubun2 As Integer
        
        '''<summary>
        '''Gets or sets the 'narabiKubun2' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property narabiKubun2() As Integer
            Get
                Return Me._narabiKubun2
            End Get
            Set
                If (Me._narabiKubun2 <> value) Then
                    Me.ValidateProperty("narabiKubun2", value)
                    Me._narabiKubun2 = value
                    Me.RaisePropertyChanged("narabiKubun2")
                    Me.OnnarabiKubun2Changed
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes a value from the key properties that uniquely identifies this entity instance.
        '''</summary>
        '''<returns>An object instance that uniquely identifies this entity instance.</returns>
        Public Overrides Function GetIdentity() As Object
            Return EntityKey.Create(Me._narabiKubun, Me._narabiKubun2)
        End Function
    End Class
    
    '''<summary>
    '''The 'Settei' entity class.
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Partial Public NotInheritable Class Settei
        Inherits Entity
        
        #Region "Extensibility Method Definitions"

        '''<summary>
        '''This method is invoked from the constructor once initialization is complete and
        '''can be used for further object setup.
        '''</summary>
        Partial Private Sub OnCreated()
        End Sub
        
        Partial Private Sub OnPDFDataURIChanging(value As String)
        End Sub
        
        Partial Private Sub OnPDFDataURIChanged()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="Settei"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
            Me.OnCreated
        End Sub
        
        Private _pdfDataURI As String
        
        '''<summary>
        '''Gets or sets the 'PDFDataURI' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property PDFDataURI() As String
            Get
                Return Me._pdfDataURI
            End Get
            Set
                If Not String.Equals(Me._pdfDataURI, value) Then
                    Me.ValidateProperty("PDFDataURI", value)
                    Me._pdfDataURI = value
                    Me.RaisePropertyChanged("PDFDataURI")
                    Me.OnPDFDataURIChanged
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes a value from the key properties that uniquely identifies this entity instance.
        '''</summary>
        '''<returns>An object instance that uniquely identifies this entity instance.</returns>
        Public Overrides Function GetIdentity() As Object
            Return Me._pdfDataURI
        End Function
    End Class
    
    '''<summary>
    '''The 'ShosekiList' entity class.
    '''</summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/H7_PelvoMex.Web")>  _
    Partial Public NotInheritable Class ShosekiList
        Inherits Entity
        
        #Region "Extensibility Method Definitions"

        '''<summary>
        '''This method is invoked from the constructor once initialization is complete and
        '''can be used for further object setup.
        '''</summary>
        Partial Private Sub OnCreated()
        End Sub
        
        Partial Private Sub OnangoKeyChanging(value As String)
        End Sub
        
        Partial Private Sub OnangoKeyChanged()
        End Sub
        
        Partial Private Sub OnbikoChanging(value As String)
        End Sub
        
        Partial Private Sub OnbikoChanged()
        End Sub
        
        Partial Private Sub OncyushiChanging(value As String)
        End Sub
        
        Partial Private Sub OncyushiChanged()
        End Sub
        
        Partial Private Sub OnDownloadURLChanging(value As String)
        End Sub
        
        Partial Private Sub OnDownloadURLChanged()
        End Sub
        
        Partial Private Sub OnexePathChanging(value As String)
        End Sub
        
        Partial Private Sub OnexePathChanged()
        End Sub
        
        Partial Private Sub OnfilenameChanging(value As String)
        End Sub
        
        Partial Private Sub OnfilenameChanged()
        End Sub
        
        Partial Private Sub OnflagChanging(value As Boolean)
        End Sub
        
        Partial Private Sub OnflagChanged()
        End Sub
        
        Partial Private Sub OngyoChanging(value As Integer)
        End Sub
        
        Partial Private Sub OngyoChanged()
        End Sub
        
        Partial Private Sub OnkeiyakujyoutaiChanging(value As String)
        End Sub
        
        Partial Private Sub OnkeiyakujyoutaiChanged()
        End Sub
        
        Partial Private Sub Onkubun03Changing(value As String)
        End Sub
        
        Partial Private Sub Onkubun03Changed()
        End Sub
        
        Partial Private Sub OnLevel1_CodeChanging(value As String)
        End Sub
        
        Partial Private Sub OnLevel1_CodeChanged()
        End Sub
        
        Partial Private Sub OnLevel1_gyoChanging(value As Integer)
        End Sub
        
        Partial Private Sub OnLevel1_gyoChanged()
        End Sub
        
        Partial Private Sub OnLevel1_TitleChanging(value As String)
        End Sub
        
        Partial Private Sub OnLevel1_TitleChanged()
        End Sub
        
        Partial Private Sub OnmonthChanging(value As Decimal)
        End Sub
        
        Partial Private Sub OnmonthChanged()
        End Sub
        
        Partial Private Sub OnpathChanging(value As String)
        End Sub
        
        Partial Private Sub OnpathChanged()
        End Sub
        
        Partial Private Sub OnsetumeiChanging(value As String)
        End Sub
        
        Partial Private Sub OnsetumeiChanged()
        End Sub
        
        Partial Private Sub OnshosekiIDChanging(value As String)
        End Sub
        
        Partial Private Sub OnshosekiIDChanged()
        End Sub
        
        Partial Private Sub OnshosekiNameChanging(value As String)
        End Sub
        
        Partial Private Sub OnshosekiNameChanged()
        End Sub
        
        Partial Private Sub OntourokubiChanging(value As Date)
        End Sub
        
        Partial Private Sub OntourokubiChanged()
        End Sub
        
        Partial Private Sub OnyearChanging(value As Decimal)
        End Sub
        
        Partial Private Sub OnyearChanged()
        End Sub
        
        #End Region
        
        '''<summary>
        '''Initializes a new instance of the <see cref="ShosekiList"/> class.
        '''</summary>
        Public Sub New()
            MyBase.New
            Me.OnCreated
        End Sub
        
        Private _angoKey As String
        
        '''<summary>
        '''Gets or sets the 'angoKey' property value.
        '''</summary>
        <DataMember()>  _
        Public Property angoKey() As String
            Get
                Return Me._angoKey
            End Get
            Set
                If Not String.Equals(Me._angoKey, value) Then
                    Me.RaiseDataMemberChanging("angoKey")
                    Me.ValidateProperty("angoKey", value)
                    Me._angoKey = value
                    Me.RaiseDataMemberChanged("angoKey")
                    Me.OnangoKeyChanged
                End If
            End Set
        End Property
        
        Private _biko As String
        
        '''<summary>
        '''Gets or sets the 'biko' property value.
        '''</summary>
        <DataMember()>  _
        Public Property biko() As String
            Get
                Return Me._biko
            End Get
            Set
                If Not String.Equals(Me._biko, value) Then
                    Me.RaiseDataMemberChanging("biko")
                    Me.ValidateProperty("biko", value)
                    Me._biko = value
                    Me.RaiseDataMemberChanged("biko")
                    Me.OnbikoChanged
                End If
            End Set
        End Property
        
        Private _cyushi As String
        
        '''<summary>
        '''Gets or sets the 'cyushi' property value.
        '''</summary>
        <DataMember()>  _
        Public Property cyushi() As String
            Get
                Return Me._cyushi
            End Get
            Set
                If Not String.Equals(Me._cyushi, value) Then
                    Me.RaiseDataMemberChanging("cyushi")
                    Me.ValidateProperty("cyushi", value)
                    Me._cyushi = value
                    Me.RaiseDataMemberChanged("cyushi")
                    Me.OncyushiChanged
                End If
            End Set
        End Property
        
        Private _downloadURL As String
        
        '''<summary>
        '''Gets or sets the 'DownloadURL' property value.
        '''</summary>
        <DataMember()>  _
        Public Property DownloadURL() As String
            Get
                Return Me._downloadURL
            End Get
            Set
                If Not String.Equals(Me._downloadURL, value) Then
                    Me.RaiseDataMemberChanging("DownloadURL")
                    Me.ValidateProperty("DownloadURL", value)
                    Me._downloadURL = value
                    Me.RaiseDataMemberChanged("DownloadURL")
                    Me.OnDownloadURLChanged
                End If
            End Set
        End Property
        
        Private _exePath As String
        
        '''<summary>
        '''Gets or sets the 'exePath' property value.
        '''</summary>
        <DataMember()>  _
        Public Property exePath() As String
            Get
                Return Me._exePath
            End Get
            Set
                If Not String.Equals(Me._exePath, value) Then
                    Me.RaiseDataMemberChanging("exePath")
                    Me.ValidateProperty("exePath", value)
                    Me._exePath = value
                    Me.RaiseDataMemberChanged("exePath")
                    Me.OnexePathChanged
                End If
            End Set
        End Property
        
        Private _filename As String
        
        '''<summary>
        '''Gets or sets the 'filename' property value.
        '''</summary>
        <DataMember()>  _
        Public Property filename() As String
            Get
                Return Me._filename
            End Get
            Set
                If Not String.Equals(Me._filename, value) Then
                    Me.RaiseDataMemberChanging("filename")
                    Me.ValidateProperty("filename", value)
                    Me._filename = value
                    Me.RaiseDataMemberChanged("filename")
                    Me.OnfilenameChanged
                End If
            End Set
        End Property
        
        Private _flag As Boolean
        
        '''<summary>
        '''Gets or sets the 'flag' property value.
        '''</summary>
        <DataMember()>  _
        Public Property flag() As Boolean
            Get
                Return Me._flag
            End Get
            Set
                If (Me._flag <> value) Then
                    Me.RaiseDataMemberChanging("flag")
                    Me.ValidateProperty("flag", value)
                    Me._flag = value
                    Me.RaiseDataMemberChanged("flag")
                    Me.OnflagChanged
                End If
            End Set
        End Property
        
        Private _gyo As Integer
        
        '''<summary>
        '''Gets or sets the 'gyo' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property gyo() As Integer
            Get
                Return Me._gyo
            End Get
            Set
                If (Me._gyo <> value) Then
                    Me.ValidateProperty("gyo", value)
                    Me._gyo = value
                    Me.RaisePropertyChanged("gyo")
                    Me.OngyoChanged
                End If
            End Set
        End Property
        
        Private _keiyakujyoutai As String
        
        '''<summary>
        '''Gets or sets the 'keiyakujyoutai' property value.
        '''</summary>
        <DataMember()>  _
        Public Property keiyakujyoutai() As String
            Get
                Return Me._keiyakujyoutai
            End Get
            Set
                If Not String.Equals(Me._keiyakujyoutai, value) Then
                    Me.RaiseDataMemberChanging("keiyakujyoutai")
                    Me.ValidateProperty("keiyakujyoutai", value)
                    Me._keiyakujyoutai = value
                    Me.RaiseDataMemberChanged("keiyakujyoutai")
                    Me.OnkeiyakujyoutaiChanged
                End If
            End Set
        End Property
        
        Private _kubun03 As String
        
        '''<summary>
        '''Gets or sets the 'kubun03' property value.
        '''</summary>
        <DataMember()>  _
        Public Property kubun03() As String
            Get
                Return Me._kubun03
            End Get
            Set
                If Not String.Equals(Me._kubun03, value) Then
                    Me.RaiseDataMemberChanging("kubun03")
                    Me.ValidateProperty("kubun03", value)
                    Me._kubun03 = value
                    Me.RaiseDataMemberChanged("kubun03")
                    Me.Onkubun03Changed
                End If
            End Set
        End Property
        
        Private _level1_Code As String
        
        '''<summary>
        '''Gets or sets the 'Level1_Code' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property Level1_Code() As String
            Get
                Return Me._level1_Code
            End Get
            Set
                If Not String.Equals(Me._level1_Code, value) Then
                    Me.ValidateProperty("Level1_Code", value)
                    Me._level1_Code = value
                    Me.RaisePropertyChanged("Level1_Code")
                    Me.OnLevel1_CodeChanged
                End If
            End Set
        End Property
        
        Private _level1_gyo As Integer
        
        '''<summary>
        '''Gets or sets the 'Level1_gyo' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Level1_gyo() As Integer
            Get
                Return Me._level1_gyo
            End Get
            Set
                If (Me._level1_gyo <> value) Then
                    Me.RaiseDataMemberChanging("Level1_gyo")
                    Me.ValidateProperty("Level1_gyo", value)
                    Me._level1_gyo = value
                    Me.RaiseDataMemberChanged("Level1_gyo")
                    Me.OnLevel1_gyoChanged
                End If
            End Set
        End Property
        
        Private _level1_Title As String
        
        '''<summary>
        '''Gets or sets the 'Level1_Title' property value.
        '''</summary>
        <DataMember()>  _
        Public Property Level1_Title() As String
            Get
                Return Me._level1_Title
            End Get
            Set
                If Not String.Equals(Me._level1_Title, value) Then
                    Me.RaiseDataMemberChanging("Level1_Title")
                    Me.ValidateProperty("Level1_Title", value)
                    Me._level1_Title = value
                    Me.RaiseDataMemberChanged("Level1_Title")
                    Me.OnLevel1_TitleChanged
                End If
            End Set
        End Property
        
        Private _month As Decimal
        
        '''<summary>
        '''Gets or sets the 'month' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property month() As Decimal
            Get
                Return Me._month
            End Get
            Set
                If (Me._month <> value) Then
                    Me.ValidateProperty("month", value)
                    Me._month = value
                    Me.RaisePropertyChanged("month")
                    Me.OnmonthChanged
                End If
            End Set
        End Property
        
        Private _path As String
        
        '''<summary>
        '''Gets or sets the 'path' property value.
        '''</summary>
        <DataMember()>  _
        Public Property path() As String
            Get
                Return Me._path
            End Get
            Set
                If Not String.Equals(Me._path, value) Then
                    Me.RaiseDataMemberChanging("path")
                    Me.ValidateProperty("path", value)
                    Me._path = value
                    Me.RaiseDataMemberChanged("path")
                    Me.OnpathChanged
                End If
            End Set
        End Property
        
        Private _setumei As String
        
        '''<summary>
        '''Gets or sets the 'setumei' property value.
        '''</summary>
        <DataMember()>  _
        Public Property setumei() As String
            Get
                Return Me._setumei
            End Get
            Set
                If Not String.Equals(Me._setumei, value) Then
                    Me.RaiseDataMemberChanging("setumei")
                    Me.ValidateProperty("setumei", value)
                    Me._setumei = value
                    Me.RaiseDataMemberChanged("setumei")
                    Me.OnsetumeiChanged
                End If
            End Set
        End Property
        
        Private _shosekiID As String
        
        '''<summary>
        '''Gets or sets the 'shosekiID' property value.
        '''</summary>
        <DataMember()>  _
        Public Property shosekiID() As String
            Get
                Return Me._shosekiID
            End Get
            Set
                If Not String.Equals(Me._shosekiID, value) Then
                    Me.RaiseDataMemberChanging("shosekiID")
                    Me.ValidateProperty("shosekiID", value)
                    Me._shosekiID = value
                    Me.RaiseDataMemberChanged("shosekiID")
                    Me.OnshosekiIDChanged
                End If
            End Set
        End Property
        
        Private _shosekiName As String
        
        '''<summary>
        '''Gets or sets the 'shosekiName' property value.
        '''</summary>
        <DataMember()>  _
        Public Property shosekiName() As String
            Get
                Return Me._shosekiName
            End Get
            Set
                If Not String.Equals(Me._shosekiName, value) Then
                    Me.RaiseDataMemberChanging("shosekiName")
                    Me.ValidateProperty("shosekiName", value)
                    Me._shosekiName = value
                    Me.RaiseDataMemberChanged("shosekiName")
                    Me.OnshosekiNameChanged
                End If
            End Set
        End Property
        
        Private _tourokubi As Date
        
        '''<summary>
        '''Gets or sets the 'tourokubi' property value.
        '''</summary>
        <DataMember()>  _
        Public Property tourokubi() As Date
            Get
                Return Me._tourokubi
            End Get
            Set
                If (Me._tourokubi <> value) Then
                    Me.RaiseDataMemberChanging("tourokubi")
                    Me.ValidateProperty("tourokubi", value)
                    Me._tourokubi = value
                    Me.RaiseDataMemberChanged("tourokubi")
                    Me.OntourokubiChanged
                End If
            End Set
        End Property
        
        Private _year As Decimal
        
        '''<summary>
        '''Gets or sets the 'year' property value.
        '''</summary>
        <Editable(false, AllowInitialValue:=true),  _
         Key(),  _
         RoundtripOriginal(),  _
         DataMember()>  _
        Public Property year() As Decimal
            Get
                Return Me._year
            End Get
            Set
                If (Me._year <> value) Then
                    Me.ValidateProperty("year", value)
                    Me._year = value
                    Me.RaisePropertyChanged("year")
                    Me.OnyearChanged
                End If
            End Set
        End Property
        
        '''<summary>
        '''Computes a value from the key properties that uniquely identifies this entity instance.
        '''</summary>
        '''<returns>An object instance that uniquely identifies this entity instance.</returns>
        Public Overrides Function GetIdentity() As Object
            If (Me._level1_Code Is Nothing) Then
                Return Nothing
            End If
            Return EntityKey.Create(Me._gyo, Me._level1_Code, Me._month, Me._year)
        End Function
    End Class
End Namespace
