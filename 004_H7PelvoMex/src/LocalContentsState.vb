''' <summary>
''' 自端末での製品の状態を表すオブジェクト
''' メニュー（LocalMenu.xml)から読み出した製品について、自端末での状態を表現する
''' </summary>
Public Class ContentsExpandState
    ''' <summary>
    ''' メニュー下のコンテンツ名。
    ''' Name属性に相当
    ''' </summary>
    Public Property ContentsName As String
    ''' <summary>
    ''' 拡大する場合、Trueをセットする
    ''' </summary>
    Public Property IsExpand As Boolean '拡大したものはTrue

End Class
''' <summary>
''' 自端末での製品の状態を表すオブジェクト
''' メニュー（LocalMenu.xml)から読み出した製品について、自端末での状態を表現する
''' </summary>
Public Class ContentsVisibleState
    ''' <summary>
    ''' メニュー下のコンテンツ区分
    ''' Kubun03などメニューの加工にしようする
    ''' </summary>
    Public Property Kubun As String
    ''' <summary>
    ''' メニューの加工に使用する、メニュー下のコンテンツ名
    ''' </summary>
    Public Property ContensName As String
    ''' <summary>
    ''' 表示するかどうか？
    ''' </summary>
    Public Property IsVisible As Boolean '表示するものはTrue

End Class

''' <summary>
''' 自端末での製品の状態を表すオブジェクト
''' メニュー（LocalMenu.xml)から読み出した製品について、自端末での状態を表現する
''' </summary>
Public Class ContentsState
    ''' <summary>
    ''' Backing field for IsInstalled; its default False cannot be told apart from a real False
    ''' without IsCheckedInstallState.
    ''' </summary>
    Private _IsInstalled As Boolean
    Public Property IsInstalled As Boolean '自端末にインストールされている場合　True　そうでなければフレース
        Get
            Return _IsInstalled
        End Get
        Set(value As Boolean)
            _IsInstalled = value

            ' Any assignment, even False, records that the install state has been determined.
            _IsCheckedInstallState = True
        End Set
    End Property
    Private _IsCheckedInstallState As Boolean = False
    ''' <summary>
    ''' Read-only with no reset, so once True it stays True for this object; callers can tell an
    ''' unchecked product from one found not installed.
    ''' </summary>
    Public ReadOnly Property IsCheckedInstallState As Boolean
        Get
            Return _IsCheckedInstallState
        End Get
    End Property

    ''' <summary>
    ''' メニュー下のコンテンツ区分
    ''' </summary>
    Public Property SeihinID As String
    ''' <summary>
    ''' メニュー下のコンテンツ区分
    ''' Kubun03などメニューの加工にしようする
    ''' </summary>
    Public Property Kubun03 As String
    Public Property Torokubi As DateTime

    Private _Is公開 As Boolean
    Public Property Is公開 As Boolean
        Get
            Return _Is公開
        End Get
        Set(value As Boolean)
            _Is公開 = value

            ' As with IsInstalled, any assignment marks the publication flag as checked, which
            ' IsChecked公開 then reports.
            _IsChecked公開 = True
        End Set
    End Property
    Private _IsChecked公開 As Boolean = False
    Public ReadOnly Property IsChecked公開 As Boolean
        Get
            Return _IsChecked公開
        End Get
    End Property

    Private _起動State As String
    ''' <summary>
    ''' The setter does not consult IsInstalled, so keeping this value meaningful only for installed
    ''' products is left to callers.
    ''' </summary>
    Public Property 起動State As String   'IsInstalledがTrueの場合のみ意味がある。
        Get
            Return _起動State
        End Get
        Set(value As String)
            _起動State = value
        End Set
    End Property

    Public Sub New()
    End Sub
End Class
