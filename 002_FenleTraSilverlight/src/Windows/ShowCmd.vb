Namespace Windows
    ''' <summary>
    ''' WScript.Shell.Run のウィンドウ表示形式
    ''' </summary>
    Public Enum ShowCmd
        ''' <summary>現在の位置とサイズで表示する</summary>
        Show = 5
    End Enum
End Namespace
