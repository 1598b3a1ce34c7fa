Imports BarcodePlus.My

''' <summary>
''' The import rules that ImportForm runs through TextFileImporterFactory: the delimiter setting,
''' the column map, the RemoveQuotes setting, the first-ten preview and the faulty lines.
''' </summary>
Public Class TextFileImporterTests

    ''' <summary>
    ''' Writes text to a temporary file and imports it through the factory into a fresh SFTable;
    ''' issues gets ImportFile's result, and progress the last intMax of Imported_Row, or 0 if it
    ''' never fires.
    ''' </summary>
    Private Function Import(ByVal text As String, ByVal map As String, ByVal firstTen As Boolean, ByRef issues As ValidationIssuesList, Optional ByRef progress As Integer = 0) As ImportDataSet.SFTableDataTable
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, text)
        Dim data As New ImportDataSet.SFTableDataTable
        Dim importer As TextFileImporter = New TextFileImporterFactory().CreateTextFileImporter(path, data, map, firstTen)
        Dim rows As Integer = 0
        ' The first test expects this maximum to be the file's line count, faulty lines included.
        AddHandler importer.Imported_Row, Sub(intProgress As Integer, intMax As Integer) rows = intMax
        issues = importer.ImportFile()
        progress = rows
        IO.File.Delete(path)
        Return data
    End Function

    <Fact>
    Public Sub Delimited_lines_fill_the_mapped_columns_and_faulty_lines_become_issues()
        ' These are shared settings, so each test sets its own before importing.
        MySettings.Default.Delimiter = ","
        MySettings.Default.RemoveQuotes = False
        Dim issues As ValidationIssuesList = Nothing
        Dim progress As Integer
        Dim data = Import("a,b,c" & vbCrLf & "only" & vbCrLf & "x,y,""q""" & vbCrLf & New String("z"c, 51) & ",1", "3,1", False, issues, progress)

        Assert.Equal(2, data.Rows.Count)
        Assert.Equal("c", data(0).Plus1)
        Assert.Equal("a", data(0).PLUS2)
        Assert.True(data(0).IsPLUS3Null)
        Assert.Equal("""q""", data(1).Plus1)
        Assert.Equal(DataRowState.Added, data(0).RowState)
        Assert.Equal(2, issues.Count)
        Assert.StartsWith("Line 2", issues(0).Description)
        Assert.StartsWith("Line 4", issues(1).Description)
        Assert.Equal(4, progress)
    End Sub

    <Fact>
    Public Sub Remove_quotes_and_the_first_ten_preview()
        MySettings.Default.Delimiter = "|"
        MySettings.Default.RemoveQuotes = True
        Dim issues As ValidationIssuesList = Nothing
        ' Twelve quoted lines ended by bare line feeds.
        Dim text As String = String.Join(vbLf, Enumerable.Range(1, 12).Select(Function(i) """n" & i & """|x"))
        Dim data = Import(text, "1,2", True, issues)
        ' Reset before the asserts, so a failure cannot leave quote removal on for later tests.
        MySettings.Default.RemoveQuotes = False

        ' The preview stops after ten of the twelve lines.
        Assert.Equal(10, data.Rows.Count)
        Assert.Equal("n1", data(0).Plus1)
        Assert.True(issues.IsAllValid)
    End Sub

    <Fact>
    Public Sub An_unknown_delimiter_or_no_file_is_refused()
        MySettings.Default.Delimiter = "#"
        Assert.Throws(Of ApplicationException)(Function() New TextFileImporterFactory().CreateTextFileImporter("x.txt", New DataTable, "1", False))
        MySettings.Default.Delimiter = ","
        Assert.Throws(Of ApplicationException)(Function() New TextFileImporterFactory().CreateTextFileImporter("", New DataTable, "1", False))
    End Sub

End Class
