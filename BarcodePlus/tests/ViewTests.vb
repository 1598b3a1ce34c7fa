Imports BarcodePlus.My

''' <summary>
''' View Data: a group in the grid, Save Edits with the export files it rebuilds in the data file
''' location, and the buttons that open those files.
''' </summary>
Public Class ViewTests

    ''' <summary>Sets the data file location and the file types to create, as on Configure.</summary>
    Private Shared Function Exporting(ByVal program As Program, ByVal csv As Boolean, ByVal tab As Boolean, ByVal headers As Boolean) As String
        ' Exports go to a folder under program.Home, which becomes the data file location
        ' (MyPath).
        Dim folder As String = IO.Path.Combine(program.Home, "export")
        IO.Directory.CreateDirectory(folder)
        MySettings.Default.MyPath = folder
        program.Form.TabControl1.SelectedTab = program.Form.Configure
        program.Form.chkCSV.Checked = csv
        program.Form.chkTAB.Checked = tab
        program.Form.chkCreateHeaders.Checked = headers
        Return folder
    End Function

    <Fact>
    Public Sub A_group_is_shown_and_its_edits_saved_with_new_export_files()
        Using program As New Program
            Dim folder As String = Exporting(program, True, True, True)
            ' btnUser1 shows the User Defined 1 group, which the form keeps in dsGroup2.
            program.Click(program.Form.btnUser1)
            Assert.Same(program.Form.dsGroup2.SFTable, program.Form.dgData.DataSource)
            Assert.Equal("Field 2", program.Form.dgData.TableStyles(0).GridColumnStyles(1).HeaderText)

            Dim row As DataRow = program.Form.dsGroup2.SFTable.NewRow()
            row("PLUS1") = "A1"
            row("PLUS2") = "Apple"
            program.Form.dsGroup2.SFTable.Rows.Add(row)
            ' Save Edits; texts holds the messages it shows, each answered with OK.
            Dim texts = program.Answering("OK", Sub() program.Click(program.Form.Button7))

            Assert.Equal("BarcodePlus:  Changes saved.  New datafiles have been created", texts.Single())
            ' The new row reaches Desktop_User1.mdb, with PLUS3 left empty.
            Assert.Equal({"A1,Apple,"}, program.Table("Desktop_User1.mdb", "PLUS1, PLUS2, PLUS3"))
            ' With headers on, the CSV starts with the eight field names and the row is padded to
            ' eight fields, the unset six left empty.
            Assert.Equal({"Field 1,Field 2,Field 3,Field 4,Field 5,Field 6,Field 7,Field 8", "A1,Apple,,,,,,"}, IO.File.ReadAllLines(IO.Path.Combine(folder, "User Defined 1.csv")))
            Assert.Equal("A1" & vbTab & "Apple" & New String(CChar(vbTab), 6), IO.File.ReadAllLines(IO.Path.Combine(folder, "User Defined 1.txt"))(1))
            ' Saving leaves the same group on screen.
            Assert.Same(program.Form.dsGroup2.SFTable, program.Form.dgData.DataSource)

            ' An edit left unsaved is saved when another group is shown.
            program.Form.dsGroup2.SFTable(0).PLUS1 = "A2"
            ' Switching to the Barcode-QTY group first saves the pending edit, so one message
            ' appears and A2 replaces A1.
            texts = program.Answering("OK", Sub() program.Click(program.Form.btnBarcodeQty))
            Assert.Single(texts)
            Assert.Equal({"A2"}, program.Table("Desktop_User1.mdb", "PLUS1"))
            Assert.Same(program.Form.Barcode_Dataset1.SFTable, program.Form.dgData.DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub Edits_that_fail_to_save_stay_in_the_grid()
        Using program As New Program
            Exporting(program, False, False, False)
            program.Click(program.Form.btnUser1)
            Dim row As DataRow = program.Form.dsGroup2.SFTable.NewRow()
            row("PLUS1") = "A1"
            program.Form.dsGroup2.SFTable.Rows.Add(row)
            ' Taking the .mdb away makes the save fail, as opening a missing file is an error.
            Dim database As String = IO.Path.Combine(program.DataFolder, "Desktop_User1.mdb")
            IO.File.Move(database, database & ".away")

            Assert.Contains("Error saving.", program.Answering("OK", Sub() program.Click(program.Form.Button7)).Single())
            ' The failed save leaves the row pending rather than accepted.
            Assert.True(program.Form.dsGroup2.HasChanges())

            IO.File.Move(database & ".away", database)
            ' Once the file is back, the same pending row saves.
            program.Answering("OK", Sub() program.Click(program.Form.Button7))
            Assert.Equal({"A1"}, program.Table("Desktop_User1.mdb", "PLUS1"))
        End Using
    End Sub

    <Fact>
    Public Sub The_exports_follow_the_file_types_and_the_header_option()
        Using program As New Program
            ' CSV only, with no header line.
            Dim folder As String = Exporting(program, True, False, False)
            program.Click(program.Form.btnBarcodeQty)
            ' The values fill the first two columns in order.
            program.Form.Barcode_Dataset1.SFTable.Rows.Add("123", "4")
            program.Answering("OK", Sub() program.Click(program.Form.Button7))

            Assert.Equal({"123,4"}, IO.File.ReadAllLines(IO.Path.Combine(folder, "Barcode-QTY.csv")))
            ' Other groups' exports are rebuilt too: the empty Standard Fields group gives an
            ' empty file.
            Assert.Equal("", IO.File.ReadAllText(IO.Path.Combine(folder, "Standard Fields.csv")))
            ' TAB is unchecked, so there are no tab-separated files.
            Assert.Empty(IO.Directory.GetFiles(folder, "*.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub The_view_buttons_name_the_export_of_the_group_on_screen()
        Using program As New Program
            Dim folder As String = Exporting(program, False, True, True)
            program.Click(program.Form.btnUser2)
            ' With no file yet, each button says which file it looked for.
            Dim tab As String = program.Answering("OK", Sub() program.Click(program.Form.btnTab)).Single()
            Dim csv As String = program.Answering("OK", Sub() program.Click(program.Form.btnCSV)).Single()
            ' The message joins the location and file name with a backslash.
            Dim file As String = folder & "\User Defined 2.txt"
            Assert.Contains("[" & file & "] is not present.", tab)
            Assert.Contains("[" & folder & "\User Defined 2.csv] is not present.", csv)

            ' Save Edits writes the file the tab button opens.
            program.Answering("OK", Sub() program.Click(program.Form.Button7))
            ' The backslash becomes a slash so the check finds the file where slash is the
            ' separator.
            Assert.True(IO.File.Exists(file.Replace("\", "/")))
        End Using
    End Sub

End Class
