' Imports delimited data into one of four record groups, and holds the form's menu, title and
' option handlers. An ImportGroupN click passes the group's title label and number to Import_Data.
' Import_Data shows ImportForm to fill a detached SFTableDataTable, copies its rows into that
' group's dataset through Merge_Data, writes them with the group's adapter and reloads all
' datasets. On success the click stores the group in myGroup and runs that group's button handler,
' and TabControl1_SelectedIndexChanged later uses myGroup to show the same group again.
' OnImportRowChanged is attached only for the length of one import, and the check box handlers
' keep pairs of options consistent.
Imports System.Runtime.InteropServices

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' The files of the application (DLLs, PRCs...) use separate Data folder on upgrade


    Private Structure MENUINFO
        ''' <summary>
        ''' VB structures are laid out sequentially, so the fields must keep this order and these
        ''' sizes to match the Win32 MENUINFO layout; hbrBack is IntPtr so it follows the pointer
        ''' size of the process.
        ''' </summary>
        Public cbSize As Integer
        Public fMask As Integer
        Public dwStyle As Integer
        Public cyMax As Integer
        Public hbrBack As IntPtr
        Public dwContextHelpID As Integer
        Public dwMenuData As Integer
        Public Sub New(ByVal owner As Control)
            ' Win32 structures of this kind carry their own byte size in cbSize. Taking it from
            ' Marshal.SizeOf keeps it correct if the field list changes.
            cbSize = Marshal.SizeOf(GetType(MENUINFO))
        End Sub

    End Structure

    ''' <summary>
    ''' Returns the name before the last dot. For "a.b.pdb" the dots at 2 and 4 leave StartPos = 5,
    ''' so Mid takes 3 characters, giving "a.b". A name with no dot is returned whole.
    ''' </summary>
    Private Function GetFileNameNoSuffix(ByRef FileName As String) As String
        Dim Result As String
        Dim StartPos As Integer
        Dim DotPos As Integer
        Result = ""
        StartPos = 1
        DotPos = 1
        ' DotPos starts at 1 only so the loop runs at least once. Each pass searches from just
        ' past the previous dot, so StartPos ends one past the last dot.
        Do While DotPos > 0
            DotPos = InStr(StartPos, FileName, ".")
            If DotPos = 0 Then
                ' StartPos - 2 is the position just before the last dot, so Mid keeps everything
                ' up to it; StartPos still being 1 means no dot was ever found.
                Result = If(StartPos = 1, FileName, Mid(FileName, 1, StartPos - 2))
            Else
                StartPos = DotPos + 1
            End If
        Loop
        GetFileNameNoSuffix = Result
    End Function

    ''' <summary>
    ''' Returns ExecCmd's exit code, -1 if the converter could not be started, or 0 if building the
    ''' command itself threw, since the function value is then never assigned.
    ''' </summary>
    Public Function SFConvertPDB(ByRef strConvertType As String, ByRef strDBFilename As String, ByRef blReadOnly As Boolean) As Integer
        '   This function is specific to barcode+

        Dim strCmd As String


        Try
            ' With strConvertType T and file C:\My Data\a.pdb this gives T -filename "C:\My
            ' Data\a.pdb" -creatorid … ; the quotes keep a path with spaces as one argument.
            strCmd = strConvertType & " -filename """ & strDBFilename & """ -creatorid " & CreatorID & " -versionmajor " & VersionMajor & " -versionminor " & VersionMinor
            If blReadOnly Then strCmd = strCmd & " -CreateFlag 2"

            SFConvertPDB = ExecCmd(strCmd)

        Catch ex As Exception
            ReportErrors("Main", "SFConvertPDB", ex.Message)

        End Try


    End Function

    ''' <summary>
    ''' Runs SFConvertPDB.exe from MyDataFolder and blocks until it exits. MyDataFolder is joined
    ''' without a separator, so it must already end with one.
    ''' </summary>
    Public Function ExecCmd(ByRef cmdline As String) As Integer

        Dim myProcess As Process
        Dim intExitCode As Integer

        ' -1 stays the result whenever Process.Start or the wait throws, so callers can tell a
        ' launch failure from a real exit code.
        intExitCode = -1

        Try
            myProcess = Process.Start(MyDataFolder & "SFConvertPDB.exe", cmdline)
            ' WaitForExit blocks the UI thread, so the form does not repaint while the converter
            ' runs.
            myProcess.WaitForExit()
            intExitCode = myProcess.ExitCode
            ' ExitCode has to be read before Close, because Close releases the process information
            ' and ExitCode would then throw.
            myProcess.Close()

        Catch ex As Exception
            ReportErrors("Main", "ExecCmd", ex.Message)
            Return intExitCode

        End Try

        Return intExitCode

    End Function

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' About Barcode+

        Try

            ' Show is modeless, so the About box and the main form stay usable together.
            AboutBox1.Show()

        Catch ex As Exception

            ReportErrors("Main", "MenuItem7", ex.Message)

        End Try

    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        ' Manual

        Try
            ' Starting a .pdf depends on the shell finding an application registered for the
            ' extension; when none is found the catch tells the user to install a reader.
            System.Diagnostics.Process.Start(MyDataFolder & "Barcode+Manual.pdf")


        Catch ex As Exception
            MsgBox("Cannot load PDF manual" & vbCrLf & vbCrLf & "You need the free Adobe Acrobat Reader")
            ReportErrors("Main", "", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Renames the title of group 2. InputBox returns an empty string both for Cancel and for empty
    ''' input, so either case keeps the old title and skips Save_Settings.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Change group title

        Dim newTitle As String

        newTitle = InputBox("Enter new Title", "Enter new Title for this group")
        If newTitle <> "" Then
            User1.Text = newTitle
            Save_Settings()
        End If


    End Sub

    ''' <summary>
    ''' Renames the Plus title, which ImportGroup1_Click passes to Import_Data as the name of group
    ''' 1.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Change group title

        Dim newTitle As String

        newTitle = InputBox("Enter new Title", "Enter new Title for this group")
        If newTitle <> "" Then
            Plus.Text = newTitle
            Save_Settings()
        End If

    End Sub

    ''' <summary>
    ''' Renames the User2 title, which ImportGroup3_Click passes as the name of group 3.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Change group title

        Dim newTitle As String

        newTitle = InputBox("Enter new Title", "Enter new Title for this group")
        If newTitle <> "" Then
            User2.Text = newTitle
            Save_Settings()
        End If

    End Sub

    ''' <summary>
    ''' Renames the User3 title, which ImportGroup4_Click passes as the name of group 4.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Change group title

        Dim newTitle As String

        newTitle = InputBox("Enter new Title", "Enter new Title for this group")
        If newTitle <> "" Then
            User3.Text = newTitle
            Save_Settings()
        End If

    End Sub

    ''' <summary>
    ''' Checking upload clears chkClear. The chkClear handler this fires acts only when chkClear is
    ''' checked, so the change does not bounce back.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUpload.CheckedChanged
        If chkUpload.Checked Then
            chkClear.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Copies only columns PLUS1 to PLUS8 by name into new rows of the first table; any other
    ''' columns of the target keep their defaults. A missing column throws inside the loop, and the
    ''' rows already added stay in dsData.
    ''' </summary>
    Private Sub Merge_Data(ByRef dsData As DataSet, ByRef dtImport As DataTable)
        Dim i As Integer
        Dim drImport As DataRow
        Dim newRow As DataRow

        Try
            i = 0

            ' Each row is set to i and then raised by one more in OnImportRowChanged when Rows.Add fires
            ' RowChanged, so the last of 5 rows ends at 5, the Maximum the caller set.
            For Each drImport In dtImport.Rows

                ProgressBar1.Value = i
                i += 1

                ' NewRow only builds a detached row with the target's schema; the row joins the
                ' table at Rows.Add.
                newRow = dsData.Tables(0).NewRow

                newRow("PLUS1") = drImport("PLUS1")
                newRow("PLUS2") = drImport("PLUS2")
                newRow("PLUS3") = drImport("PLUS3")
                newRow("PLUS4") = drImport("PLUS4")
                newRow("PLUS5") = drImport("PLUS5")
                newRow("PLUS6") = drImport("PLUS6")
                newRow("PLUS7") = drImport("PLUS7")
                newRow("PLUS8") = drImport("PLUS8")

                ' The added rows have RowState Added, which is what lets the caller's adapter
                ' Update write them.
                dsData.Tables(0).Rows.Add(newRow)

                ' DoEvents lets the bar repaint during a long import, but it also lets other
                ' queued clicks and events run in the middle of the merge.
                Application.DoEvents()

            Next

            ' Resetting to 0 leaves the bar empty for the next operation even after a partial run.
            ProgressBar1.Value = 0

        Catch ex As Exception
            ReportErrors("Main", "Merge_Data", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Being Shared, it reaches the bar through Form1's default instance rather than through an
    ''' instance reference.
    ''' </summary>
    Private Shared Sub OnImportRowChanged(ByVal sender As Object, ByVal args As DataRowChangeEventArgs)

        ' A ProgressBar throws if Value passes Maximum, so the Maximum set by Import_Data must
        ' equal the number of rows added.
        Form1.ProgressBar1.Value += 1
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Returns True only when the dialog asked to save and the group was written; it returns False
    ''' on cancel, and also after a caught exception, since no value is assigned there.
    ''' </summary>
    Private Function Import_Data(ByVal GroupName As String, ByVal GroupID As Integer) As Boolean

        Dim ImportDialog As New ImportForm
        ' The dialog fills this empty table, and it stays separate from the group datasets until
        ' Merge_Data copies it in.
        Dim dataImport As New ImportDataSet.SFTableDataTable

        Try
            ImportDialog.ImportGroupID = GroupID
            ImportDialog.ImportGroupName = GroupName

            ImportDialog.ImportDataSet = dataImport

            ' ShowDialog(Me) is modal with this form as owner, so nothing below runs until the
            ' dialog closes.
            ImportDialog.ShowDialog(Me)
            ' A form shown with ShowDialog is only hidden on closing; SaveData stays readable.
            ImportDialog.Dispose()
            ' The dialog keeps its options in the settings. Configure shows the same options and
            ' save_app_settings reads them back from there, so they are shown again here: Mono's
            ' bindings do not follow a setting changed elsewhere, and chkRemoveQuotes has none.
            chkImportOverwrite.Checked = My.Settings.ImportOverwrite
            chkRemoveHeaders.Checked = My.Settings.RemoveHeaders
            cmboDelimiter.Text = My.Settings.Delimiter
            chkRemoveQuotes.Checked = My.Settings.RemoveQuotes
            txtImportMap.Text = My.Settings.ImportMap

            ' SaveData is read after Dispose; the comment above explains why the value is still
            ' available.
            If ImportDialog.SaveData = True Then


                Select Case GroupID
                    Case 1

                        AddHandler dsGroup1.SFTable.RowChanged, AddressOf OnImportRowChanged
                        ' One step per imported row matches the counting traced in Merge_Data.
                        ProgressBar1.Maximum = dataImport.Rows.Count
                        ' Only group 1 unbinds the grid while rows are added, so the grid does not
                        ' react to each new row; it is bound again after the update.
                        dgData.DataSource = Nothing

                        ' Clear removes rows without marking them deleted, so Update alone would
                        ' not remove stored rows. DeleteQuery is run first, and the merged rows
                        ' are then the only ones Update inserts.
                        If My.Settings.ImportOverwrite Then
                            daGroup1.DeleteQuery()
                            dsGroup1.Clear()
                            Merge_Data(dsGroup1, dataImport)                    'perform merge
                            daGroup1.Update(dsGroup1.SFTable)                          'perform update
                        Else
                            ' Without overwrite the imported rows are appended to those already
                            ' loaded.
                            Merge_Data(dsGroup1, dataImport)                    'perform merge
                            daGroup1.Update(dsGroup1.SFTable)                          'perform update
                        End If

                        ' The handler must be detached, otherwise later edits to this table would
                        ' keep moving the bar and could pass its Maximum.
                        RemoveHandler dsGroup1.SFTable.RowChanged, AddressOf OnImportRowChanged
                        ProgressBar1.Value = 0
                        ' Binding the whole dataset back shows the updated group 1 rows.
                        dgData.DataSource = dsGroup1

                    Case 2

                        ' Groups 2 to 4 keep the grid bound during the import, unlike group 1.
                        AddHandler dsGroup2.SFTable.RowChanged, AddressOf OnImportRowChanged
                        ProgressBar1.Maximum = dataImport.Rows.Count

                        If My.Settings.ImportOverwrite Then
                            daGroup2.DeleteQuery()
                            dsGroup2.Clear()
                            Merge_Data(dsGroup2, dataImport)                    'perform merge
                            daGroup2.Update(dsGroup2.SFTable)                          'perform update
                        Else
                            Merge_Data(dsGroup2, dataImport)                    'perform merge
                            daGroup2.Update(dsGroup2.SFTable)                          'perform update
                        End If

                        RemoveHandler dsGroup2.SFTable.RowChanged, AddressOf OnImportRowChanged
                        ProgressBar1.Value = 0

                    Case 3

                        AddHandler dsGroup3.SFTable.RowChanged, AddressOf OnImportRowChanged
                        ProgressBar1.Maximum = dataImport.Rows.Count

                        If My.Settings.ImportOverwrite Then
                            daGroup3.DeleteQuery()
                            dsGroup3.Clear()
                            Merge_Data(dsGroup3, dataImport)                    'perform merge
                            daGroup3.Update(dsGroup3.SFTable)                          'perform update
                        Else
                            Merge_Data(dsGroup3, dataImport)                    'perform merge
                            daGroup3.Update(dsGroup3.SFTable)                          'perform update
                        End If

                        RemoveHandler dsGroup3.SFTable.RowChanged, AddressOf OnImportRowChanged
                        ProgressBar1.Value = 0

                    Case 4

                        AddHandler dsGroup4.SFTable.RowChanged, AddressOf OnImportRowChanged
                        ProgressBar1.Maximum = dataImport.Rows.Count

                        If My.Settings.ImportOverwrite Then
                            daGroup4.DeleteQuery()
                            dsGroup4.Clear()
                            Merge_Data(dsGroup4, dataImport)                    'perform merge
                            daGroup4.Update(dsGroup4.SFTable)                          'perform update
                        Else
                            Merge_Data(dsGroup4, dataImport)                    'perform merge
                            daGroup4.Update(dsGroup4.SFTable)                          'perform update
                        End If

                        RemoveHandler dsGroup4.SFTable.RowChanged, AddressOf OnImportRowChanged
                        ProgressBar1.Value = 0

                End Select

                'Reassert resfresh (load dataset)
                Load_DataSets()

                ' Load_DataSets has already reloaded every group from storage, so the caller sees
                ' the saved rows.
                Return True

            Else
                Return False
            End If

        Catch ex As Exception
            ReportErrors("Main", "Import_Data", ex.Message)
            ' A failed merge or update is undone as a finished one ends: the row counter is
            ' detached, the rows not saved are dropped, and the view that group 1 unbound is
            ' shown again.
            RemoveHandler dsGroup1.SFTable.RowChanged, AddressOf OnImportRowChanged
            RemoveHandler dsGroup2.SFTable.RowChanged, AddressOf OnImportRowChanged
            RemoveHandler dsGroup3.SFTable.RowChanged, AddressOf OnImportRowChanged
            RemoveHandler dsGroup4.SFTable.RowChanged, AddressOf OnImportRowChanged
            ProgressBar1.Value = 0
            Load_DataSets()
            If GroupID = 1 Then TabControl1_SelectedIndexChanged(Me, EventArgs.Empty)
        End Try

    End Function

    ''' <summary>
    ''' After a successful import, myGroup records the group so the tab handler can show it again,
    ''' and that group's button handler displays it now.
    ''' </summary>
    Private Sub ImportGroup1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportGroup1.Click

        If Import_Data(Plus.Text, 1) = True Then

            myGroup = "Group1"
            btnBarcodePlus_Click(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Group 2 is titled by User1 and is shown through btnUser1_Click.
    ''' </summary>
    Private Sub ImportGroup2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportGroup2.Click
        If Import_Data(User1.Text, 2) = True Then

            myGroup = "Group2"
            btnUser1_Click(sender, e)

        End If
    End Sub

    ''' <summary>
    ''' Group 3 is titled by User2 and is shown through btnUser2_Click.
    ''' </summary>
    Private Sub ImportGroup3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportGroup3.Click
        If Import_Data(User2.Text, 3) = True Then

            myGroup = "Group3"
            btnUser2_Click(sender, e)

        End If
    End Sub

    ''' <summary>
    ''' Group 4 is titled by User3 and is shown through btnUser3_Click.
    ''' </summary>
    Private Sub ImportGroup4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportGroup4.Click
        If Import_Data(User3.Text, 4) = True Then

            myGroup = "Group4"
            btnUser3_Click(sender, e)

        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Catch user click on tab

        Try
            ' The status text names whichever device option is checked; the two boxes are kept
            ' mutually exclusive below.
            If chkPalm.Checked Then
                lblStatus.Text = "Ready to Synchronize Palm Device."
            Else
                lblStatus.Text = "Ready to Synchronize Windows Device."
            End If

            ' Each call loads fresh copies of the Off images for the three sync buttons, which
            ' resets any other state they showed.
            SendTables2.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Images/Synch_Small_Off.gif")
            SendTables.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Images/Synch_Small_Off.gif")
            GetTables.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Images/Synch_Large_Off.gif")

            ' Only the tab at index 1 re-shows a group. An unset or unknown myGroup falls through
            ' to the quantity view.
            If TabControl1.SelectedIndex = 1 Then
                Select Case myGroup
                    Case "Group1"
                        btnBarcodePlus_Click(sender, e)
                    Case "Group2"
                        btnUser1_Click(sender, e)
                    Case "Group3"
                        btnUser2_Click(sender, e)
                    Case "Group4"
                        btnUser3_Click(sender, e)
                    Case Else
                        btnBarcodeQty_Click(sender, e)
                End Select
            End If

        Catch ex As System.Exception
            ReportErrors("Main", "SelectedIndesChanged", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps exactly one of Windows and Palm checked. Setting chkPalm fires its handler, which
    ''' assigns chkWindows the value it already has, so no further event follows.
    ''' </summary>
    Private Sub chkWindows_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWindows.CheckedChanged
        ' Windows default

        If chkWindows.Checked Then
            chkPalm.Checked = False
        Else
            chkPalm.Checked = True
        End If
    End Sub

    Private Sub chkPalm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPalm.CheckedChanged
        ' Palm default

        If chkPalm.Checked Then
            chkWindows.Checked = False
        Else
            chkWindows.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Only a change of selection is saved. Text typed into the box without a new selection does
    ''' not raise this event.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmboDelimiter.SelectedIndexChanged
        My.Settings.Delimiter = cmboDelimiter.Text
    End Sub

    Private Sub TextBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtImportMap.Validating
        Dim i As Integer
        Dim s As String = ""
        Dim sArray() As String
        Try

            ' Split on an empty text still returns one empty entry, so the count check below
            ' passes and the empty check catches it.
            sArray = Split(txtImportMap.Text, ",")

            ' An upper bound above 7 means nine or more entries, for example 1,2,3,4,5,6,7,8,9.
            If sArray.GetUpperBound(0) > 7 Then
                MsgBox("Column Selection inlcudes too many columns. Limit is 8.")
                txtImportMap.Focus()
                e.Cancel = True
                Exit Sub
            End If

            ' Empty or 0 is replaced by 1 without cancelling, so focus may still leave the box.
            If txtImportMap.Text.Length = 0 Or txtImportMap.Text = "0" Then
                MsgBox("Column Selection must include at least one column.")
                txtImportMap.Text = "1"
                txtImportMap.Focus()
                Exit Sub
            End If

            For i = 0 To sArray.GetUpperBound(0)
                ' IsNumeric fails on an empty entry, so 1,,2 and a trailing comma are both
                ' rejected here.
                If Not IsNumeric(sArray(i)) Then
                    MsgBox("Column Selection must be numeric, seperated by commas." & vbCrLf & "Example: 1,2,4,6 or 4,1,2,13.")
                    txtImportMap.Focus()
                    e.Cancel = True
                    Exit Sub
                End If
            Next

            ' Rebuilds the text with commas between the entries and none after the last; for
            ' example 4,1,2,13 comes back unchanged.
            For i = 0 To sArray.GetUpperBound(0)

                If Len(sArray(i)) = 0 Then
                    sArray(i) = ""
                ElseIf i = sArray.GetUpperBound(0) Or sArray(i) = "" Then
                    s = s & sArray(i)
                Else
                    s = s & sArray(i) & ","
                End If
            Next

            txtImportMap.Text = s

        Catch ex As Exception
            ReportErrors("Main", "TextBox1_validating", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrite, update and append act as three exclusive options. Clearing the other two fires
    ''' their handlers, but those act only when checked, so unchecking all three is still possible.
    ''' </summary>
    Private Sub chkOverwrite_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOverwrite.CheckedChanged
        If chkOverwrite.Checked Then
            chkUpdate.Checked = False           'Update will not work with overwrite.
            chkAppend.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Checking update clears the other two options.
    ''' </summary>
    Private Sub chkUpdate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUpdate.CheckedChanged
        If chkUpdate.Checked Then               'Overwrite will not work with Update
            chkOverwrite.Checked = False
            chkAppend.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Checking append clears overwrite and update.
    ''' </summary>
    Private Sub chkAppend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAppend.CheckedChanged
        If chkAppend.Checked Then
            chkOverwrite.Checked = False
            chkUpdate.Checked = False
        End If
    End Sub

    Private Sub MenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Start the install process to a palm

        Try
            MsgBox("This action will install Barcode+ to a Palm device.  All Barcode+ data on the device will be overwritten!")

            ' The target is a shortcut, so the shell resolves the .lnk to the installer it points
            ' at.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Palm Install Files\Install Palm Files.exe.lnk")

        Catch ex As Exception
            ReportErrors("Main", " MenuItem2_Click_1", ex.Message)

        End Try

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        Try
            MsgBox("This action will install Barcode+ to a Win CE device.  All Barcode+ data on the device will be overwritten!")

            ' Runs the Windows CE setup program from the folder under the startup path.
            System.Diagnostics.Process.Start(Application.StartupPath & "\CE Install Files\Barcode+ PPC Setup.exe")

        Catch ex As Exception
            ReportErrors("Main", " MenuItem3_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the state where clear and upload are both checked is refused. Unchecking upload fires
    ''' its handler, which does nothing when upload is unchecked.
    ''' </summary>
    Private Sub chkClear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClear.CheckedChanged
        'Upload will not work if we clear the Windows device first

        If chkClear.Checked AndAlso chkUpload.Checked Then
            MsgBox("Warning, all data on the device will be cleared.  Upload is disabled.")
            chkUpload.Checked = False
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' FTP Settings

        FTPSettings.Show()

    End Sub

End Class
