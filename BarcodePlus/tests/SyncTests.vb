Imports Mono.Data.Sqlite
Imports BarcodePlus.My

''' <summary>
''' The scanner jobs: Synchronize (GetTables) with a Windows Mobile or a Palm scanner, and Update the
''' scanner (SendTables2). The scanner is a folder (SCANNER_WINCE_DIR, SCANNER_PALM_DIR) holding its
''' tables as SFConvertPDB makes them; the exports go to the data file location set as a user does.
''' </summary>
Public Class SyncTests

    Private Const Barcode As String = "ITEMNUMBER, QTY"
    Private Const Plus As String = "PLUS1, PLUS2"

    ''' <summary>
    ''' Runs a test on a new program with default settings whose scanner is the folder given to it:
    ''' the Windows Mobile device at its top, the Palm in it.
    ''' </summary>
    Private Shared Sub WithScanner(ByVal test As Action(Of Program, String))
        Dim device As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Environment.SetEnvironmentVariable("SCANNER_WINCE_DIR", device)
        Environment.SetEnvironmentVariable("SCANNER_PALM_DIR", IO.Path.Combine(device, "palm"))
        MySettings.Default.Reset()
        Try
            Using program As New Program
                MySettings.Default.MyPath = program.Home
                program.Form.TabControl1.SelectedTab = program.Form.Configure
                test(program, device)
            End Using
        Finally
            Environment.SetEnvironmentVariable("SCANNER_WINCE_DIR", Nothing)
            Environment.SetEnvironmentVariable("SCANNER_PALM_DIR", Nothing)
            MySettings.Default.Reset()
        End Try
    End Sub

    ''' <summary>Where the scanner keeps its tables.</summary>
    Private Shared Function Tables(ByVal device As String, ByVal palm As Boolean) As String
        Return If(palm, IO.Path.Combine(device, "palm"), IO.Path.Combine(device, "Program Files", "Barcode+"))
    End Function

    ''' <summary>
    ''' Puts the scanner's five tables, less the one named missing, in folder: A1 2, B2 5 and B2 1
    ''' scanned; P1, P2 (with the second field given), U1, U2 and U3 in the groups.
    ''' </summary>
    Private Shared Sub Scanner(ByVal program As Program, ByVal folder As String, Optional ByVal missing As String = "", Optional ByVal p2 As String = "new")
        IO.Directory.CreateDirectory(folder)
        For Each table As String In {"Barcode", "Barcode+", "User1", "User2", "User3"}
            If table = missing Then Continue For
            Dim mdb As String = IO.Path.Combine(folder, table & ".mdb")
            IO.File.Copy(IO.Path.Combine(program.DataFolder, table & ".mdb"), mdb)
            Select Case table
                Case "Barcode" : Rows(mdb, Barcode, {"A1", "2"}, {"B2", "5"}, {"B2", "1"})
                Case "Barcode+" : Rows(mdb, Plus, {"P1", "new"}, {"P2", p2})
                Case Else : Rows(mdb, Plus, {"U" & table.Last(), "new"})
            End Select
            Assert.Equal(0, program.Form.SFConvertPDB("-PCtoPDB", mdb, False))
            IO.File.Delete(mdb)
        Next
    End Sub

    ''' <summary>Desktop data before the sync: A1 9 and C3 1 scanned, P1 and P9 in the first group.</summary>
    Private Shared Sub Desktop(ByVal program As Program)
        Rows(IO.Path.Combine(program.DataFolder, "Desktop_Barcode.mdb"), Barcode, {"A1", "9"}, {"C3", "1"})
        Rows(IO.Path.Combine(program.DataFolder, "Desktop_Barcode+.mdb"), Plus, {"P1", "old"}, {"P9", "old"})
    End Sub

    Private Shared Sub Rows(ByVal mdb As String, ByVal columns As String, ByVal ParamArray values As String()())
        Using cn As New SqliteConnection("Data Source=" & mdb)
            cn.Open()
            For Each row As String() In values
                Using cmd As New SqliteCommand("INSERT INTO SFTable (" & columns & ") VALUES (?, ?)", cn)
                    cmd.Parameters.AddWithValue("a", row(0))
                    cmd.Parameters.AddWithValue("b", row(1))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>The scanned rows a scanner table file holds, read back as SFConvertPDB reads it.</summary>
    Private Shared Function Scanned(ByVal program As Program, ByVal tableFile As String) As String
        Dim folder As String = IO.Path.Combine(program.Home, "read")
        IO.Directory.CreateDirectory(folder)
        IO.File.Copy(IO.Path.Combine(program.DataFolder, "Barcode.mdb"), IO.Path.Combine(folder, "Barcode.mdb"), True)
        IO.File.Copy(tableFile, IO.Path.Combine(folder, IO.Path.GetFileName(tableFile)), True)
        Assert.Equal(0, program.Form.SFConvertPDB("-PDBtoPC", IO.Path.Combine(folder, "Barcode.mdb"), False))
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(folder, "Barcode.mdb")), cmd As New SqliteCommand("SELECT ITEMNUMBER || ',' || QTY FROM SFTable", cn)
            cn.Open()
            Dim lines As New List(Of String)
            Using reader = cmd.ExecuteReader()
                While reader.Read()
                    lines.Add(reader.GetString(0))
                End While
            End Using
            Return String.Join(" ", lines)
        End Using
    End Function

    ''' <summary>The lines of an export in the data file location, headers left out.</summary>
    Private Shared Function Export(ByVal program As Program, ByVal name As String) As String
        Return String.Join(" ", IO.File.ReadAllLines(IO.Path.Combine(program.Home, name)).Where(Function(l) Not l.StartsWith("Field 1")))
    End Function

    ''' <summary>Presses Synchronize on its tab; returns what the message boxes said.</summary>
    Private Shared Function Synchronize(ByVal program As Program) As String
        Return Answered(Sub() program.Click(program.Form.GetTables))
    End Function

    ''' <summary>Runs a job with its message boxes answered Yes or OK; returns what they said.</summary>
    Private Shared Function Answered(ByVal job As Action) As String
        Using dialogs As New Dialogs(Function(f) Dialogs.Press(f, "Yes") OrElse Dialogs.Press(f, "OK"))
            job()
            Return String.Join(" | ", dialogs.Texts)
        End Using
    End Function

    ''' <summary>The layout and title tables the scanner gets from the desktop.</summary>
    Private Shared ReadOnly Settings As String() = {"PLUSCOLS", "USER1COLS", "USER2COLS", "USER3COLS", "TITLEINFO"}

    ''' <summary>The barcodes of the desktop data, as the program reads them.</summary>
    Private Shared Function Barcodes(ByVal program As Program) As IEnumerable(Of String)
        program.Form.BarcodeAdapter1.Fill(program.Form.Barcode_Dataset1.SFTable)
        Return program.Form.Barcode_Dataset1.SFTable.Cast(Of DataRow).Select(Function(r) CStr(r("ITEMNUMBER")))
    End Function

    Private Shared Function OnScanner(ByVal folder As String, ByVal table As String) As Boolean
        Return IO.File.Exists(IO.Path.Combine(folder, "EMGM90300_" & table & ".PDB"))
    End Function

    <Fact>
    Public Sub Synchronize_a_Windows_Mobile_scanner()
        WithScanner(Sub(program, device)
                        Dim folder As String = Tables(device, False)
                        Scanner(program, folder)
                        program.Form.chkWindows.Checked = True
                        program.Form.chkTAB.Checked = True

                        Assert.Equal("", Synchronize(program))

                        program.Click(program.Form.btnBarcodeQty)
                        Dim shown As DataTable = DirectCast(program.Form.dgData.DataSource, DataTable)
                        Assert.Equal({"A1,2", "B2,6"}, shown.Rows.Cast(Of DataRow).Select(Function(r) r("ITEMNUMBER") & "," & r("QTY")))
                        Assert.Equal("A1,2 B2,6", Export(program, "Barcode-QTY.csv"))
                        Assert.Equal("P1,new,,,,,, P2,new,,,,,,", Export(program, "Standard Fields.csv"))
                        Assert.Equal("U1,new,,,,,,", Export(program, "User Defined 1.csv"))
                        Assert.Equal("U2,new,,,,,,", Export(program, "User Defined 2.csv"))
                        Assert.Equal("U3" & vbTab & "new" & New String(CChar(vbTab), 6), Export(program, "User Defined 3.txt"))
                        Assert.All(Settings, Sub(table) Assert.True(OnScanner(folder, table), table))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Synchronize_a_Palm_scanner()
        WithScanner(Sub(program, device)
                        Dim palm As String = Tables(device, True)
                        Scanner(program, palm)
                        program.Form.chkPalm.Checked = True

                        Assert.Equal("", Synchronize(program))

                        Assert.Equal("A1,2 B2,6", Export(program, "Barcode-QTY.csv"))
                        Assert.Equal("P1,new,,,,,, P2,new,,,,,,", Export(program, "Standard Fields.csv"))
                        Assert.Equal("U1,new,,,,,,", Export(program, "User Defined 1.csv"))
                        Assert.Equal("U2,new,,,,,,", Export(program, "User Defined 2.csv"))
                        Assert.Equal("U3,new,,,,,,", Export(program, "User Defined 3.csv"))
                        Assert.Equal(2, program.Form.dsGroup1.SFTable.Rows.Count)
                        Assert.All(Settings, Sub(table) Assert.True(OnScanner(palm, table), table))
                    End Sub)
    End Sub

    ''' <summary>
    ''' Update the scanner: the layout and title tables go to the device, and with upload checked the
    ''' data tables too on Windows Mobile (the Palm chain sends settings only).
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Update_the_scanner(ByVal palm As Boolean)
        WithScanner(Sub(program, device)
                        Dim folder As String = Tables(device, palm)
                        IO.Directory.CreateDirectory(If(palm, folder, device))
                        program.Form.chkPalm.Checked = palm
                        program.Form.chkUpload.Checked = True

                        Assert.Contains("Update the scanner next?", Answered(Sub() program.Click(program.Form.SendTables2)))

                        Assert.All(Settings, Sub(table) Assert.True(OnScanner(folder, table), table))
                        Assert.True(palm OrElse OnScanner(folder, "BARCODE"))
                    End Sub)
    End Sub

    ''' <summary>
    ''' The download options: Overwrite replaces the desktop data, Update replaces rows by their first
    ''' field and adds the rest, Append adds every row; Combine sums the quantities of a barcode.
    ''' </summary>
    <Theory>
    <InlineData(False, "Overwrite", True, "A1,2 B2,6", "P1,new,,,,,, P2,new,,,,,,")>
    <InlineData(False, "Update", True, "A1,2 C3,1 B2,6", "P1,new,,,,,, P9,old,,,,,, P2,new,,,,,,")>
    <InlineData(False, "Append", False, "A1,9 C3,1 A1,2 B2,5 B2,1", "P1,old,,,,,, P9,old,,,,,, P1,new,,,,,, P2,new,,,,,,")>
    <InlineData(True, "Overwrite", True, "A1,2 B2,6", "P1,new,,,,,, P2,new,,,,,,")>
    <InlineData(True, "Update", False, "A1,2 C3,1 B2,5 B2,1", "P1,new,,,,,, P9,old,,,,,, P2,new,,,,,,")>
    <InlineData(True, "Append", True, "A1,9 C3,1 A1,2 B2,6", "P1,old,,,,,, P9,old,,,,,, P1,new,,,,,, P2,new,,,,,,")>
    Public Sub The_download_option_merges_the_scanner_data(ByVal palm As Boolean, ByVal choice As String, ByVal combine As Boolean, ByVal barcodes As String, ByVal group As String)
        WithScanner(Sub(program, device)
                        Scanner(program, Tables(device, palm))
                        Desktop(program)
                        program.Form.chkPalm.Checked = palm
                        program.Form.chkOverwrite.Checked = choice = "Overwrite"
                        program.Form.chkUpdate.Checked = choice = "Update"
                        program.Form.chkAppend.Checked = choice = "Append"
                        program.Form.chkCombine.Checked = combine

                        Synchronize(program)

                        Assert.Equal(barcodes, Export(program, "Barcode-QTY.csv"))
                        Assert.Equal(group, Export(program, "Standard Fields.csv"))
                    End Sub)
    End Sub

    ''' <summary>With upload checked the scanner gets the desktop data after the merge; else it keeps its own.</summary>
    <Theory>
    <InlineData(False, False, "A1,2 B2,5 B2,1")>
    <InlineData(False, True, "A1,2 C3,1 B2,6")>
    <InlineData(True, False, "A1,2 B2,5 B2,1")>
    <InlineData(True, True, "A1,2 C3,1 B2,6")>
    Public Sub Upload_sends_the_desktop_data_to_the_scanner(ByVal palm As Boolean, ByVal upload As Boolean, ByVal expected As String)
        WithScanner(Sub(program, device)
                        Dim folder As String = Tables(device, palm)
                        Scanner(program, folder)
                        Desktop(program)
                        program.Form.chkPalm.Checked = palm
                        program.Form.chkUpdate.Checked = True
                        program.Form.chkUpload.Checked = upload

                        Synchronize(program)

                        Assert.Equal(expected, Scanned(program, IO.Path.Combine(folder, "EMGM90300_BARCODE.PDB")))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Without_a_Windows_Mobile_device_nothing_changes()
        WithScanner(Sub(program, device)
                        Desktop(program)
                        program.Form.chkWindows.Checked = True
                        program.Form.chkOverwrite.Checked = True

                        Assert.Contains("Failure to connect to the Scanner", Synchronize(program))
                        Assert.Contains("Failure to connect to the PDA.", Answered(Sub() program.Click(program.Form.SendTables2)))

                        Assert.False(IO.File.Exists(IO.Path.Combine(program.Home, "Barcode-QTY.csv")))
                        Assert.Equal({"A1", "C3"}, Barcodes(program))
                        Assert.False(IO.Directory.Exists(device))
                    End Sub)
    End Sub

    ''' <summary>A transfer table missing from the data folder stops both Palm jobs before the HotSync, with a message naming it.</summary>
    <Fact>
    Public Sub A_transfer_table_missing_from_the_data_folder_stops_the_Palm_jobs()
        WithScanner(Sub(program, device)
                        Dim palm As String = Tables(device, True)
                        IO.Directory.CreateDirectory(palm)
                        program.Form.chkPalm.Checked = True
                        IO.File.Delete(IO.Path.Combine(program.DataFolder, "User1.mdb"))
                        Dim message As String = "Cannot open " & program.Form.strUser1 & vbCrLf & "Transfer aborted."

                        Assert.Contains(message, Synchronize(program))
                        Assert.Contains(message, Answered(Sub() program.Click(program.Form.SendTables2)))

                        Assert.Empty(IO.Directory.GetFiles(palm))
                    End Sub)
    End Sub

    ''' <summary>A table missing on the scanner stops the sync before the merge: the desktop keeps its data.</summary>
    <Theory>
    <InlineData(False, "ERROR: Please make sure Barcode+ is installed and is not running on the Scanner.")>
    <InlineData(True, "Hot Synch Error")>
    Public Sub A_table_missing_on_the_scanner_stops_the_sync(ByVal palm As Boolean, ByVal message As String)
        WithScanner(Sub(program, device)
                        Scanner(program, Tables(device, palm), "User2")
                        Desktop(program)
                        program.Form.chkPalm.Checked = palm
                        program.Form.chkOverwrite.Checked = True

                        Assert.Contains(message, Synchronize(program))

                        Assert.Equal({"A1", "C3"}, Barcodes(program))
                    End Sub)
    End Sub

    ''' <summary>A scanned value too long for the desktop stops the merge before it saves: the desktop keeps its rows.</summary>
    <Theory>
    <InlineData("Overwrite")>
    <InlineData("Update")>
    <InlineData("Append")>
    Public Sub A_value_too_long_for_the_desktop_stops_the_merge(ByVal choice As String)
        WithScanner(Sub(program, device)
                        Scanner(program, Tables(device, False), p2:=New String("x"c, 51))
                        Desktop(program)
                        program.Form.chkOverwrite.Checked = choice = "Overwrite"
                        program.Form.chkUpdate.Checked = choice = "Update"
                        program.Form.chkAppend.Checked = choice = "Append"

                        Synchronize(program)

                        Assert.Equal({"A1", "C3"}, Barcodes(program))
                    End Sub)
    End Sub

    ''' <summary>
    ''' Install Barcode+ To Scanner: after its warning, each item starts its installer, which puts the
    ''' scanner program on its device; with no device folder nothing is installed.
    ''' </summary>
    <Fact>
    Public Sub Install_to_the_scanner_puts_the_scanner_program_on_each_device()
        WithScanner(Sub(program, device)
                        Dim install As Func(Of String) = Function() Answered(Sub()
                                                                                 program.Form.MenuItem2.PerformClick()
                                                                                 program.Form.MenuItem3.PerformClick()
                                                                             End Sub)
                        Dim warnings As String = install()
                        Assert.Contains("install Barcode+ to a Palm device", warnings)
                        Assert.Contains("install Barcode+ to a Win CE device", warnings)

                        ' The installers started above see no device; these see the new folders.
                        Dim connected As String = device & "-connected"
                        Environment.SetEnvironmentVariable("SCANNER_WINCE_DIR", connected)
                        Environment.SetEnvironmentVariable("SCANNER_PALM_DIR", Tables(connected, True))
                        IO.Directory.CreateDirectory(Tables(connected, True))
                        install()
                        Dim installed As String() = {IO.Path.Combine(Tables(connected, True), "Barcode+.prc"), IO.Path.Combine(Tables(connected, False), "Barcode+.exe")}
                        Dim deadline As Date = Now.AddSeconds(30)
                        While Not installed.All(AddressOf IO.File.Exists) AndAlso Now < deadline
                            Threading.Thread.Sleep(100)
                        End While

                        Assert.All(installed, Sub(file) Assert.True(IO.File.Exists(file), file))
                        Assert.False(IO.Directory.Exists(device))
                    End Sub)
    End Sub

End Class
