''' <summary>
''' The Data Group Settings tab: a group's title (Change Title) and its column layout grid, saved
''' into TitleInfo.mdb and the group's Cols database.
''' </summary>
Public Class GroupSettingsTests

    <Fact>
    Public Sub Change_Title_renames_the_group_everywhere_it_is_shown()
        Using program As New Program
            Using Dialogs.Script("Products|OK")
                program.Click(program.Form.Button2)
            End Using
            Assert.Equal("Products", program.Form.User1.Text)
            Assert.Equal("Products", program.Form.btnUser1.Text)
            Assert.Equal("Products Import", program.Form.ImportGroup2.Text)
            Assert.Equal({"Products"}, program.Table("TitleInfo.mdb", "USER1"))

            ' Cancel keeps the title; a title over 50 characters is refused by the save.
            Using Dialogs.Script("Cancel")
                program.Click(program.Form.Button4)
            End Using
            Dim texts As List(Of String)
            Using dialogs = BarcodePlus.Dialogs.Script(New String("x"c, 51) & "|OK", "OK")
                program.Click(program.Form.Button11)
                texts = dialogs.Texts
            End Using
            Assert.Contains("50 characters", texts.Last())
            Assert.Equal({"Standard Fields,User Defined 2"}, program.Table("TitleInfo.mdb", "PLUS, USER2"))
            Assert.Equal("Standard Fields Import", program.Form.ImportGroup1.Text)
            ' Closing the window tries that save again, and warns again.
            Assert.Contains("50 characters", program.Answering("OK", AddressOf program.Form.Close).Single())
        End Using
    End Sub

    <Fact>
    Public Sub The_layout_grid_edits_are_saved_and_shape_the_view()
        Using program As New Program
            program.Form.TabControl1.SelectedTab = program.Form.Group
            ' The Required box of the second field, as a click on it selects it.
            program.Form.dgUser2.CurrentCell = New DataGridCell(1, 2)
            With program.Form.dsGroup3Cols.SFTable(1)
                .PLUS = "Price"
                .WIDTH = 7
                .REQUIRED = True
            End With
            ' A width left blank is saved as null, and the view shows that column 100 pixels wide.
            program.Form.dsGroup3Cols.SFTable(2).SetWIDTHNull()
            program.Answering("OK", Sub() program.Click(program.Form.SendTables))

            Assert.Equal("Price,7,True", program.Table("User2Cols.mdb", "PLUS, WIDTH, REQUIRED")(1))
            program.Click(program.Form.btnUser2)
            Dim column As DataGridColumnStyle = program.Form.dgData.TableStyles(0).GridColumnStyles(1)
            Assert.Equal("Price", column.HeaderText)
            Assert.Equal(70, column.Width)
            Assert.Equal(100, program.Form.dgData.TableStyles(0).GridColumnStyles(2).Width)
        End Using
    End Sub

End Class
