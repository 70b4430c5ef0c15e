' Replacement for the H7_PelvoMex web server's database: one XML file per table in the folder that the
' environment variable H7_PELVOMEX_WEB_STORE names. A file holds <rows> with one <row> per record, its
' columns as attributes (dates as yyyy-MM-ddTHH:mm:ss), for example T_Log.xml:
'   <rows><row LogID="1" hiduke="2026-12-01T09:00:00" kubun01="login" kubun02="" biko="" hostName="pc1" /></rows>
Imports System.Reflection
Imports System.Xml.Linq

Friend Module Store

    Private Function FilePath(ByVal table As String) As String
        Dim folder As String = Environment.GetEnvironmentVariable("H7_PELVOMEX_WEB_STORE")
        If String.IsNullOrEmpty(folder) Then Throw New InvalidOperationException("The store is not set: H7_PELVOMEX_WEB_STORE names no folder.")
        Return IO.Path.Combine(folder, table & ".xml")
    End Function

    ''' <summary>The table's rows; a table with no file has none.</summary>
    Friend Function Read(Of T As New)(ByVal table As String) As List(Of T)
        Dim rows As New List(Of T)
        If Not IO.File.Exists(FilePath(table)) Then Return rows
        For Each element As XElement In XDocument.Load(FilePath(table)).Root.Elements("row")
            Dim row As New T
            For Each attribute As XAttribute In element.Attributes()
                Dim p As PropertyInfo = GetType(T).GetProperty(attribute.Name.LocalName)
                If p Is Nothing Then Continue For
                Dim type As Type = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
                Dim value As Object = If(attribute.Value = "" AndAlso type IsNot GetType(String), Nothing, Convert.ChangeType(attribute.Value, type, Globalization.CultureInfo.InvariantCulture))
                p.SetValue(row, value, Nothing)
            Next
            rows.Add(row)
        Next
        Return rows
    End Function

    Friend Sub Write(Of T)(ByVal table As String, ByVal rows As IEnumerable(Of T))
        Dim root As New XElement("rows")
        For Each row As T In rows
            Dim element As New XElement("row")
            For Each p As PropertyInfo In GetType(T).GetProperties()
                Dim value As Object = p.GetValue(row, Nothing)
                If value Is Nothing Then Continue For
                element.SetAttributeValue(p.Name, If(TypeOf value Is Date, CDate(value).ToString("yyyy-MM-ddTHH:mm:ss"), Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)))
            Next
            root.Add(element)
        Next
        root.Save(FilePath(table))
    End Sub

    ''' <summary>True when the filter is empty or the value contains it.</summary>
    Friend Function Matches(ByVal value As String, ByVal filter As String) As Boolean
        Return String.IsNullOrEmpty(filter) OrElse (value IsNot Nothing AndAlso value.Contains(filter))
    End Function

    ''' <summary>True when the date lies between the two days given as text (either may be empty), both included.</summary>
    Friend Function InDays(ByVal value As Date, ByVal fromDay As String, ByVal toDay As String) As Boolean
        If Not String.IsNullOrEmpty(fromDay) AndAlso value < Date.Parse(fromDay).Date Then Return False
        If Not String.IsNullOrEmpty(toDay) AndAlso value >= Date.Parse(toDay).Date.AddDays(1) Then Return False
        Return True
    End Function
End Module
