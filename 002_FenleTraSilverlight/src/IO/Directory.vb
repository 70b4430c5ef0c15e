' Finds or creates a per-machine data folder and lists folder contents through COM automation, so
' it needs AutomationFactory to create WScript.Shell and Scripting.FileSystemObject.
' getAllUsersDataPath builds two candidate folders named after the assembly's product attribute,
' one under the all-users profile and one under the current user's AppData. It returns whichever
' exists or can be created, preferring the all-users one. GetFiles lists a folder's file names;
' the class keeps no state between calls.
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Windows
Imports System.Runtime.InteropServices.Automation

Namespace IO
    ''' <summary>
    ''' ディレクトリを操作するクラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Directory

        Public Sub New()
        End Sub
        ''' <summary>
        ''' 全ユーザーデータパスを返す
        ''' </summary>
        ''' <param name="assembly">取り出し対象のアセンブリ 通常は Me.GetType().Assembly</param>
        ''' <param name="strOption">パスに追加する文字列</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function getAllUsersDataPath(ByVal assembly As System.Reflection.Assembly, Optional ByVal strOption As String = "") As String

            Dim wshShell As Object = AutomationFactory.CreateObject("WScript.Shell")
            Dim attr As System.Reflection.AssemblyProductAttribute
            Dim oAllUsersProfile As String
            Dim oAppData As String
            Dim strUserDataPath As String
            Dim strAppDataPath As String

            '本当は「%ALLUSERSPROFILE%\Application Data」で取れるが、「%ALLUSERSPROFILE%」だけでも大丈夫と思われたため変更。2012/02/02
            oAllUsersProfile = wshShell.ExpandEnvironmentStrings("%ALLUSERSPROFILE%")

            ' For major version 5 an Application Data subfolder is appended; 6 and any other value
            ' keep the profile path unchanged.
            Select Case System.Environment.OSVersion.Version.Major
                Case 5
                    oAllUsersProfile = System.IO.Path.Combine(oAllUsersProfile, "Application Data")
                Case 6
            End Select

            '「%APPDATA%」の書式から、現在のユーザーのApplication Dataフォルダのパスを返します。
            oAppData = wshShell.ExpandEnvironmentStrings("%APPDATA%")

            ' The assembly must carry an AssemblyProductAttribute, because attr.Product is read
            ' directly and names the subfolder in both paths.
            attr = CType(System.Attribute.GetCustomAttribute(assembly, GetType(System.Reflection.AssemblyProductAttribute)), System.Reflection.AssemblyProductAttribute)

            ' strOption is appended by plain concatenation, not Path.Combine, so it must bring its
            ' own separator: product App with strOption \Data gives ...\App\Data.
            strUserDataPath = System.IO.Path.Combine(oAllUsersProfile, attr.Product) & strOption
            strAppDataPath = System.IO.Path.Combine(oAppData, attr.Product) & strOption
            Using fso As Object = AutomationFactory.CreateObject("Scripting.FileSystemObject")

                '既存チェック フォルダがあればそれを返す
                If fso.FolderExists(strUserDataPath) Then
                    ' An existing all-users folder wins over an existing AppData folder.
                    Return strUserDataPath
                ElseIf fso.FolderExists(strAppDataPath) Then

                    Return strAppDataPath
                End If

                '無ければそれを作成
                Try
                    ' Any CreateFolder failure, such as no write permission on the shared profile,
                    ' falls through to the AppData attempt.
                    fso.CreateFolder(strUserDataPath)
                    '作成したフォルダのパスを返す
                    Return strUserDataPath
                Catch ex As System.Exception
                    'ユーザーデータパスに書き込めなかったらAppDataに変更
                    Try
                        fso.CreateFolder(strAppDataPath)
                        '作成したフォルダのパスを返す
                        Return strAppDataPath
                    Catch ex2 As System.Exception
                        MessageBox.Show(strAppDataPath & "に書き込みできないため、処理を続行できません。")

                        ' An empty string is the failure result; callers must check for it before
                        ' using the path.
                        Return ""
                    End Try
                End Try
            End Using

        End Function

        ''' <summary>
        ''' 指定したフォルダの中のファイル名リストを取得します
        ''' </summary>
        ''' <param name="folPath"></param>
        ''' <returns>返り値</returns>
        ''' <remarks></remarks>
        Public Function GetFiles(ByVal folPath As String) As System.Collections.Generic.IList(Of String)
            'create object instance via AutomationFactory
            Dim fso = _
                AutomationFactory.CreateObject("Scripting.FileSystemObject")

            'create folder instance via AutomationFactory
            Dim fol As Object = fso.GetFolder(folPath)

            ' Only each file's Name is collected, not its full path, and subfolders are skipped
            ' because only the Files collection is walked.
            Dim result As New List(Of String)
            'Files コレクション内のファイルを列挙
            For Each item In fol.Files
                Dim file As String = item.Name
                result.Add(file)

            Next

            Return result
        End Function

    End Class
End Namespace
