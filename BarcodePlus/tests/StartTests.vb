Public Class StartTests

    ''' <summary>
    ''' A data folder without version.txt, as a copy broken off leaves it, is seeded again: the
    ''' files it lacks are copied.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub The_first_start_seeds_the_data_folder_and_opens_the_window(ByVal interrupted As Boolean)
        Dim home As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim bin As String = AppDomain.CurrentDomain.BaseDirectory
        Dim data As String = IO.Path.Combine(home, ".config", "Raltetec Software", "Barcode+")
        If interrupted Then
            IO.Directory.CreateDirectory(data)
            IO.File.Copy(IO.Path.Combine(bin, "Database", "TitleInfo.mdb"), IO.Path.Combine(data, "TitleInfo.mdb"))
        End If
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(bin, "BarcodePlus.exe") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
        Dim errorLog As String = IO.Path.Combine(home, "Barcode+ Data", "Error.log")
        Using process As Process = Process.Start(start)
            ' Form1_Load ends by logging that the default data file location is not on this machine.
            Dim waited As Integer = 0
            While Not IO.File.Exists(errorLog) AndAlso waited < 60000
                Threading.Thread.Sleep(200)
                waited += 200
            End While
            Threading.Thread.Sleep(1000)
            process.Kill()
        End Using
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(bin, "Database"))
            Assert.True(IO.File.Exists(IO.Path.Combine(data, IO.Path.GetFileName(file))), file)
        Next
        Dim logged As String() = IO.File.ReadAllLines(errorLog)
        Assert.Single(logged)
        Assert.StartsWith("Error Message: Path not found: c:\barcode+\data", logged(0))
    End Sub

    <Fact>
    Public Sub The_window_shows_the_saved_titles_and_layouts()
        Using program As New Program
            Assert.Equal("Standard Fields", program.Form.Plus.Text)
            Assert.Equal("User Defined 1 Import", program.Form.ImportGroup2.Text)
            Assert.Equal(8, program.Form.dsGroup2Cols.SFTable.Rows.Count)
            Assert.Equal(4, program.Form.TabControl1.TabCount)
        End Using
    End Sub

End Class
