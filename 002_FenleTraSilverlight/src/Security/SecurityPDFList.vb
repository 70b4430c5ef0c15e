' Keeps a registry of documents or executables opened through SecurityPDF objects and tells
' derived classes and subscribers when entries open and close. openPDF checks the file, rejects a
' second open of the same path unless it is an .exe, opens it, registers it and subscribes to its
' close event. When an entry reports closing, _closedPDFCompleted removes it from the list, calls
' the derived hooks and re-raises the event. closeAllPDF disposes the matching entries and depends
' on that removal to step through them.
Imports System.Windows
Imports System.IO
Imports System
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Automation

Namespace Security
    Public MustInherit Class SecurityPDFList
        Implements IDisposable

        ''' <summary>
        ''' Holds only entries whose open call succeeded; entries leave it only through
        ''' _closedPDFCompleted.
        ''' </summary>
        Private _ListSecurityPDF As New List(Of SecurityPDF)
        ''' <summary>
        ''' Hooks for derived classes: openedPDF runs after an entry is registered, closedPDF after
        ''' it is removed, and ALLclosedPDF once the list becomes empty.
        ''' </summary>
        Protected MustOverride Function openedPDF(ByVal sec As SecurityPDF) As Boolean
        Protected MustOverride Function closedPDF(ByVal sec As SecurityPDF) As Boolean
        Protected MustOverride Function ALLclosedPDF() As Boolean
        Public Event _openFalse(ByVal sender As Object)
        Public Event _openingPDF(ByVal sender As Object)
        Public Event _openedPDFCompleted(ByVal sec As SecurityPDF, ByVal sender As Object)
        Public Event _closedPDFCompletedList(ByVal sec As SecurityPDF, ByVal sender As Object)

        Public Function openPDF(ByVal originalFilePath As String, ByVal kubunNo As String, ByVal kubun2 As String, ByVal param As Object) As Boolean
            Dim openpdf1 As SecurityPDF

            ' Uses the COM FileSystemObject through Silverlight automation to check that the path
            ' exists.
            Using FS As Object = AutomationFactory.CreateObject("Scripting.FileSystemObject")
                If FS.FileExists(originalFilePath) = False Then
                    RaiseEvent _openFalse(param)
                    Return False
                End If
            End Using

            Dim result As IEnumerable(Of SecurityPDF) = From c In _ListSecurityPDF Where c._originalFilePath = originalFilePath
            ' Duplicates are matched by exact path string; .exe paths may be opened any number of
            ' times.
            If result.Count > 0 And Not Path.GetExtension(originalFilePath).ToLower = ".exe" Then
                MessageBox.Show("既に開かれています")
                RaiseEvent _openFalse(param)
                Return False
            End If

            RaiseEvent _openingPDF(param)
            openpdf1 = New SecurityPDF(originalFilePath, kubunNo, kubun2, param)
            ' The subscription lets the entry's own close event remove it from the list later.
            AddHandler openpdf1._closedPDFCompleted, AddressOf _closedPDFCompleted
            Dim bResult As Boolean
            ' Any extension other than .pdf or .exe leaves bResult False, so the call returns
            ' False after _openingPDF has already been raised.
            Select Case Path.GetExtension(originalFilePath).ToLower
                Case ".pdf"
                    bResult = openpdf1.openPDF()
                Case ".exe"
                    bResult = openpdf1.openExe()
            End Select

            If bResult Then
                _ListSecurityPDF.Add(openpdf1)
                openedPDF(openpdf1)
                RaiseEvent _openedPDFCompleted(openpdf1, param)
            Else
                Return False
            End If
            Return True
        End Function

        Public Function OpenPDFListState(ByVal originalFilePath As String) As Boolean
            Dim result As IEnumerable(Of SecurityPDF) = From openpdf1 In _ListSecurityPDF Where openpdf1._originalFilePath = originalFilePath
            If result.Count > 0 Then
                Return True
            End If
            Return False
        End Function

        Public Function Count_KubunNo(ByVal kubunNo As String) As Integer
            ' param is read late-bound, so every registered entry's param must expose kubun03;
            ' entries whose kubun03 is "BC" are not counted.
            Dim result As IEnumerable(Of SecurityPDF) = From c In _ListSecurityPDF Where c.kubunNo = kubunNo _
            And c.param.kubun03 <> "BC"
            Return result.Count

        End Function

        Public Function Count_Instance() As Integer
            Return _ListSecurityPDF.Count
        End Function

        Private Function _closedPDFCompleted(ByVal sec As SecurityPDF, ByVal sender As Object) As Object
            _ListSecurityPDF.Remove(sec)
            closedPDF(sec)
            ' ALLclosedPDF fires only when this removal leaves the list empty.
            If _ListSecurityPDF.Count < 1 Then
                ALLclosedPDF()
            End If

            ' Detaching here keeps a closed entry from calling back into this list again.
            RemoveHandler sec._closedPDFCompleted, AddressOf _closedPDFCompleted

            RaiseEvent _closedPDFCompletedList(sec, sender)
            Return True
        End Function

        Public Function closeAllPDF(ByVal kubunNo As String, ByVal kubun2 As String) As Boolean
            Dim i As Integer
            Dim lastIndex As Integer
            Dim result As IEnumerable(Of SecurityPDF)
            ' kubunNo takes priority over kubun2; when both are empty every entry is selected.
            If kubunNo = "" Then
                If kubun2 = "" Then
                    result = _ListSecurityPDF
                Else
                    result = From c In _ListSecurityPDF Where c.kubunNo2 = kubun2
                End If
            Else
                result = From c In _ListSecurityPDF Where c.kubunNo = kubunNo
            End If
            lastIndex = result.Count - 1
            ' Always reads element 0 because the query is re-evaluated on each access; this moves
            ' on only if disposing an entry removes it from the list, as _closedPDFCompleted does.
            ' For example, with three matches the loop runs three times.
            For i = 0 To lastIndex
                If Not result(0) Is Nothing Then
                    result(0).Dispose()
                End If
            Next
            ' Returns False when nothing matched, even though nothing failed.
            If lastIndex < 0 Then Return False
            Return True
        End Function

#Region " IDisposable Support "
        Private disposedValue As Boolean ' 重複する呼び出しを検出するには

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Only records that Dispose ran; the list and its entries are left untouched.
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
        Public Sub Dispose() Implements IDisposable.Dispose
            ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class
End Namespace
