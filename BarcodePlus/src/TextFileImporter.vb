''' <summary>
''' Base of the delimited and fixed-width importers: reads a text file a line at a time and fills
''' one new row of Data per line, by the column map. A line that fails becomes one ValidationIssue
''' and the import goes on with the next line.
''' </summary>
Public MustInherit Class TextFileImporter

    Private m_Data As DataTable
    Private m_FilePath As String
    Private m_MapText As String
    Private m_FirstTen As Boolean

    ''' <summary>
    ''' Raised after each line is read, with the lines read so far and the lines to read.
    ''' </summary>
    Public Event Imported_Row(ByVal intProgress As Integer, ByVal intMax As Integer)

    ''' <summary>
    ''' MapText lists, for each data column of Data in turn, which field of a line (counted from 1)
    ''' goes into it. With firstten set only the first ten lines are read.
    ''' </summary>
    Public Sub New(ByVal Data As DataTable, ByVal FilePath As String, ByVal MapText As String, ByVal firstten As Boolean)
        m_Data = Data
        m_FilePath = FilePath
        m_MapText = MapText
        m_FirstTen = firstten
    End Sub

    Protected MustOverride Function ParseValuesFromLine(ByVal LineText As String) As String()

    Protected Overridable Sub SetColumnValue(ByVal row As DataRow, ByVal column As DataColumn, ByVal Value As Object)
        row(column) = Value
    End Sub

    ''' <summary>
    ''' The new rows stay added (no AcceptChanges), so a caller can still drop one with Delete.
    ''' </summary>
    Public Function ImportFile() As ValidationIssuesList
        Dim issues As New ValidationIssuesList
        Dim map() As String = Split(m_MapText, ",")
        Dim columns As New List(Of DataColumn)
        For Each column As DataColumn In m_Data.Columns
            ' The id column numbers the rows and is not mapped.
            If String.Compare(column.ColumnName, "id", True) <> 0 Then columns.Add(column)
        Next

        Dim lines As IEnumerable(Of String) = IO.File.ReadLines(m_FilePath)
        If m_FirstTen Then lines = lines.Take(10)
        Dim intMax As Integer = lines.Count
        Dim lineNumber As Integer = 0
        For Each LineText As String In lines
            lineNumber += 1
            Try
                Dim values() As String = ParseValuesFromLine(LineText)
                Dim row As DataRow = m_Data.NewRow
                For i As Integer = 0 To Math.Min(map.Length, columns.Count) - 1
                    Dim field As Integer = CInt(map(i))
                    If field > values.Length Then
                        Throw New ApplicationException("Line has " & values.Length & " fields, the column map names field " & field)
                    End If
                    Dim Value As String = values(field - 1)
                    If My.Settings.RemoveQuotes Then Value = Value.Replace("""", "")
                    SetColumnValue(row, columns(i), Value)
                Next
                m_Data.Rows.Add(row)
            Catch ex As Exception
                issues.Add(New ValidationIssue("Line " & lineNumber & ": " & ex.Message))
            End Try
            RaiseEvent Imported_Row(lineNumber, intMax)
        Next
        Return issues
    End Function

End Class
