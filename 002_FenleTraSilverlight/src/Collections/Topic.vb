Namespace Collections
  ''' <summary>
  ''' Holds one ObservableCollection of Topic, created with the instance, so a bound view sees items
  ''' that are added or removed without the collection being replaced.
  ''' </summary>
  Public Class TopicTest
    Public Topics As New System.Collections.ObjectModel.ObservableCollection(Of Topic)
  End Class


  ''' <summary>
  ''' Node of a topic tree with string Code, Title and Parent, an integer Rating, and a ChildTopics
  ''' collection for the next level down; each constructor below fills these in a different way.
  ''' </summary>
  Public Class Topic

    Public Property Code() As String
      Get
        Return m_Code
      End Get
      Set(ByVal value As String)
        m_Code = value
      End Set
    End Property
    Private m_Code As String

    Public Property Title() As String
      Get
        Return m_Title
      End Get
      Set(ByVal value As String)
        m_Title = value
      End Set
    End Property
    Private m_Title As String

    Public Property Parent() As String
      Get
        Return m_Parent
      End Get
      Set(ByVal value As String)
        m_Parent = value
      End Set
    End Property
    Private m_Parent As String

    Public Property Rating() As Integer
      Get
        Return m_Rating
      End Get
      Set(ByVal value As Integer)
        m_Rating = value
      End Set
    End Property
    Private m_Rating As Integer

    ''' <summary>
    ''' None of the constructors below set ParentParent, so it stays Nothing until a caller assigns
    ''' it.
    ''' </summary>
    Public Property ParentParent() As String
      Get
        Return m_ParentParent
      End Get
      Set(ByVal value As String)
        m_ParentParent = value
      End Set
    End Property
    Private m_ParentParent As String

    Public Property ChildTopics() As System.Collections.ObjectModel.ObservableCollection(Of Topic)
      Get
        Return childTopicsValue
      End Get
      Set(ByVal value As System.Collections.ObjectModel.ObservableCollection(Of Topic))
        childTopicsValue = value
      End Set
    End Property
    ''' <summary>
    ''' Created eagerly so that the child-building constructor and callers can Add to ChildTopics
    ''' without setting it first; the setter can still swap in another collection or Nothing.
    ''' </summary>
    Private childTopicsValue As New System.Collections.ObjectModel.ObservableCollection(Of Topic)()

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Builds a leaf topic: Rating keeps its default of 0 and ChildTopics stays empty.
    ''' </summary>
    Public Sub New(ByVal strCode As String, ByVal strTitle As String, ByVal strParent As String)
      Code = strCode
      Title = strTitle
      Parent = strParent
    End Sub

    ''' <summary>
    ''' Builds a topic with one level of children from any enumerable of strings; Parent is set to
    ''' the topic's own Code, and each child gets that Code as its Parent.
    ''' </summary>
    Public Sub New(ByVal strCode As String, ByVal strTitle As String, ByVal intRating As Integer, ByVal objChildTopics As Object)
      Code = strCode
      Title = strTitle
      Parent = Code
      Rating = intRating
      ' objChildTopics must be an IEnumerable whose items convert to String; Nothing makes For
      ' Each throw, and an item that cannot convert makes the CType below fail.
      For Each child As Object In CType(objChildTopics, System.Collections.IEnumerable)
        ' Each string serves as both Code and Title of a leaf child; e.g. items "A" and "B" under
        ' Code "X" give children (A, A, parent X) and (B, B, parent X), each with Rating 0.
        ChildTopics.Add(New Topic(CType(child, String), CType(child, String), Code))
      Next
    End Sub

  End Class

  ''' <summary>
  ''' Tree node built from a flat list of rows linked by _ParentID, where _Line orders siblings and
  ''' _Level holds the depth; the constructor that takes Data does the linking.
  ''' </summary>
  Public Class TreeViewModel

    Public Property _ID As Integer
      Get
        Return __ID
      End Get
      Set(ByVal value As Integer)
        __ID = value
      End Set
    End Property
    Private __ID As Integer

    Public Property _ParentID As Integer
      Get
        Return __ParentID
      End Get
      Set(ByVal value As Integer)
        __ParentID = value
      End Set
    End Property
    Private __ParentID As Integer

    Public Property _Line As Integer
      Get
        Return __Line
      End Get
      Set(ByVal value As Integer)
        __Line = value
      End Set
    End Property
    Private __Line As Integer

    Public Property _Level As Integer
      Get
        Return __Level
      End Get
      Set(ByVal value As Integer)
        __Level = value
      End Set
    End Property
    Private __Level As Integer

    Public Property _Expand As Boolean
      Get
        Return __Expand
      End Get
      Set(ByVal value As Boolean)
        __Expand = value
      End Set
    End Property
    Private __Expand As Boolean

    Public Property _Text As String
      Get
        Return __Text
      End Get
      Set(ByVal value As String)
        __Text = value
      End Set
    End Property
    Private __Text As String

    Public Property _Item As Object
      Get
        Return __Item
      End Get
      Set(ByVal value As Object)
        __Item = value
      End Set
    End Property
    Private __Item As Object

    ''' <summary>
    ''' Flat constructor: copies the values and leaves Children empty, which suits the rows passed
    ''' as Data to the recursive constructor.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal ParentID As Integer, ByVal Line As Integer, ByVal Level As Integer, ByVal Expand As Boolean, ByVal Text As String, ByVal Item As Object)
      _ID = ID
      _ParentID = ParentID
      _Line = Line
      _Level = Level
      _Expand = Expand
      _Text = Text
      _Item = Item
    End Sub

    Public Property Children() As System.Collections.ObjectModel.ObservableCollection(Of TreeViewModel)
      Get
        Return _Children
      End Get
      Set(ByVal value As System.Collections.ObjectModel.ObservableCollection(Of TreeViewModel))
        _Children = value
      End Set
    End Property
    ''' <summary>
    ''' Created eagerly so that the recursive constructor can Add children straight away.
    ''' </summary>
    Private _Children As New System.Collections.ObjectModel.ObservableCollection(Of TreeViewModel)

    ''' <summary>
    ''' Builds the whole subtree below this node by recursion: each call scans all of Data for rows
    ''' whose _ParentID equals ID, sorted by _Line, and builds each one as a child with the same
    ''' Data, so the children of each row are found in that row's own call.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal ParentID As Integer, ByVal Line As Integer, ByVal Level As Integer, ByVal Expand As Boolean, ByVal Text As String, ByVal Item As Object, ByVal Data As IEnumerable(Of TreeViewModel))
      _ID = ID
      _ParentID = ParentID
      _Line = Line
      _Level = Level
      _Expand = Expand
      _Text = Text
      _Item = Item
      For Each _TreeViewModel As TreeViewModel In From _x As TreeViewModel In Data Where _x._ParentID = ID Order By _x._Line
        ' The child's Level is this node's _Level + 1, not the row's stored _Level, so depth
        ' depends only on where the tree is rooted.
        Children.Add(New TreeViewModel(_TreeViewModel._ID, _TreeViewModel._ParentID, _TreeViewModel._Line, _Level + 1, _TreeViewModel._Expand, _TreeViewModel._Text, _TreeViewModel._Item, Data))
      Next
    End Sub

  End Class


  ''' <summary>
  ''' Row model that carries a value with its text and type code, an optional control, a text-box
  ''' width, and separate visibility settings for text-box, date-picker, check-box and combo-box
  ''' editors.
  ''' </summary>
  Public Class DataGridModel

    Public Property _ID As Integer
      Get
        Return __ID
      End Get
      Set(ByVal value As Integer)
        __ID = value
      End Set
    End Property
    Private __ID As Integer

    Public Property _Text As String
      Get
        Return __Text
      End Get
      Set(ByVal value As String)
        __Text = value
      End Set
    End Property
    Private __Text As String

    Public Property _Control As System.Windows.Controls.Control
      Get
        Return __Control
      End Get
      Set(ByVal value As System.Windows.Controls.Control)
        __Control = value
      End Set
    End Property
    Private __Control As System.Windows.Controls.Control

    ''' <summary>
    ''' Visibility.Visible is the zero value of the enum, so all four visibility properties start as
    ''' Visible until a caller sets them.
    ''' </summary>
    Public Property _TextBox_Visibility As System.Windows.Visibility
      Get
        Return __TextBox_Visibility
      End Get
      Set(ByVal value As System.Windows.Visibility)
        __TextBox_Visibility = value
      End Set
    End Property
    Private __TextBox_Visibility As System.Windows.Visibility

    Public Property _DatePicker_Visibility As System.Windows.Visibility
      Get
        Return __DatePicker_Visibility
      End Get
      Set(ByVal value As System.Windows.Visibility)
        __DatePicker_Visibility = value
      End Set
    End Property
    Private __DatePicker_Visibility As System.Windows.Visibility

    Public Property _CheckBox_Visibility As System.Windows.Visibility
      Get
        Return __CheckBox_Visibility
      End Get
      Set(ByVal value As System.Windows.Visibility)
        __CheckBox_Visibility = value
      End Set
    End Property
    Private __CheckBox_Visibility As System.Windows.Visibility

    Public Property _ComboBox_Visibility As System.Windows.Visibility
      Get
        Return __ComboBox_Visibility
      End Get
      Set(ByVal value As System.Windows.Visibility)
        __ComboBox_Visibility = value
      End Set
    End Property
    Private __ComboBox_Visibility As System.Windows.Visibility

    Public Property _TextBox_Width As Integer
      Get
        Return __TextBox_Width
      End Get
      Set(ByVal value As Integer)
        __TextBox_Width = value
      End Set
    End Property
    Private __TextBox_Width As Integer

    Public Property _ControlSetting As String
      Get
        Return __ControlSetting
      End Get
      Set(ByVal value As String)
        __ControlSetting = value
      End Set
    End Property
    Private __ControlSetting As String

    ''' <summary>
    ''' Starts as TypeCode.Empty until it is assigned.
    ''' </summary>
    Public Property _TypeCode As System.TypeCode
      Get
        Return __TypeCode
      End Get
      Set(ByVal value As System.TypeCode)
        __TypeCode = value
      End Set
    End Property
    Private __TypeCode As System.TypeCode

    ''' <summary>
    ''' Holds the value as Object; nothing in this class ties its runtime type to _TypeCode.
    ''' </summary>
    Public Property _Data As Object
      Get
        Return __Data
      End Get
      Set(ByVal value As Object)
        __Data = value
      End Set
    End Property
    Private __Data As Object

  End Class

End Namespace
