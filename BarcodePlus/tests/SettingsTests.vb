Imports BarcodePlus.My

''' <summary>
''' Configure and the menus: Save Settings with the option check boxes, Change Location, the FTP
''' Settings and About dialogs, and File > Exit.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub Save_Settings_keeps_the_options_for_the_next_start()
        Using program As New Program
            program.Form.TabControl1.SelectedTab = program.Form.Configure
            program.Form.chkUpload.Checked = False
            program.Form.chkClear.Checked = True
            program.Form.chkCSV.Checked = False
            program.Form.chkTAB.Checked = True
            Dim texts = program.Answering("OK", Sub() program.Click(program.Form.SendTables))
            Assert.Equal("BarcodePlus:  Settings saved.", texts.Single())
            Assert.Equal({"True"}, program.Table("TitleInfo.mdb", "CLEARME"))
        End Using
        Using program As New Program
            Assert.False(program.Form.chkCSV.Checked)
            Assert.True(program.Form.chkTAB.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Change_Location_sets_the_data_file_folder()
        Using program As New Program
            Dim folder As String = IO.Path.Combine(program.Home, "exports")
            IO.Directory.CreateDirectory(IO.Path.Combine(folder, "March"))
            Using New Dialogs(Function(f)
                                  program.Form.FolderBrowserDialog1.SelectedPath = folder
                                  Return Dialogs.Press(f, "OK")
                              End Function)
                program.Click(program.Form.Button1)
            End Using
            Assert.Equal(folder, MySettings.Default.MyPath)
            Assert.Equal(folder, program.Form.lblConfigPath.Text)
            ' The folders from the root down to the location, then its subfolders.
            Assert.Equal({"/"}.Concat(folder.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)).Concat({"March"}), program.Form.DirListBox1.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub The_FTP_settings_are_saved_and_shown_again_and_About_shows_the_program()
        Using program As New Program
            program.Click(program.Form.Button3)
            MyProject.Forms.FTPSettings.txtFTPServer.Text = "ftp.example.com"
            MyProject.Forms.FTPSettings.txtFTPPort.Text = "21"
            Dialogs.Press(MyProject.Forms.FTPSettings, "Save FTP Settings")
            Assert.Equal("ftp.example.com", MySettings.Default.FTPServer)
            program.Click(program.Form.Button3)
            Assert.Equal("21", MyProject.Forms.FTPSettings.txtFTPPort.Text)
            MyProject.Forms.FTPSettings.Close()

            program.Form.MenuItem7.PerformClick()
            Assert.True(MyProject.Forms.AboutBox1.Visible)
            Assert.Equal("Barcode+", MyProject.Forms.AboutBox1.LabelProductName.Text)
            Assert.StartsWith("Version 3.", MyProject.Forms.AboutBox1.LabelVersion.Text)
            Dialogs.Press(MyProject.Forms.AboutBox1, "OK")
        End Using
    End Sub

    <Fact>
    Public Sub Exit_saves_the_options_and_the_layouts()
        Using program As New Program
            program.Form.TabControl1.SelectedTab = program.Form.Configure
            program.Form.chkTAB.Checked = Not MySettings.Default.Tab
            Dim tab As Boolean = program.Form.chkTAB.Checked
            program.Form.dsGroup1Cols.SFTable(0).PLUS = "Code"
            program.Form.MenuItem5.PerformClick()
            Assert.True(program.Form.IsDisposed)
            Assert.Equal(tab, MySettings.Default.Tab)
            Assert.Equal("Code", program.Table("PlusCols.mdb", "PLUS")(0))
        End Using
    End Sub

End Class
