' Moves barcode tables between the desktop database and a handheld: a Palm device through the
' SatForms control's HotSync events, or a Windows device through the PPC routines. For Palm, a
' routine first checks that each table file can be opened, sets Synchronizing and flushes the
' command queue. The HotSyncStatus handler then advances SynchState one step per finished
' transfer: it copies the column and title tables, can fetch the five data tables, merges them
' with the desktop and can copy them back. GoPPC runs the same load, merge and save steps in one
' call. SynchState, GettingFiles, Synchronizing and the dt tables are shared between these
' methods, so GettingFiles must be set before the queue is flushed.
Imports System.Data
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    'Barcode Database files

    Public Shared Property DefInstance() As Form1
        Get
            ' A new form is built whenever none exists or the previous one was disposed, so
            ' callers always get a usable instance; m_InitializingDefInstance is True only while
            ' the constructor runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Form1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Form1)
            ' Assigning replaces the shared instance; assigning Nothing makes the next Get build a
            ' new form.
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' DirectoryInfo.Exists returns False for a missing path instead of throwing, so this is a
    ''' plain test.
    ''' </summary>
    Public Function FolderExists(ByVal FolderPath As String) As Boolean
        Dim dirInfo As New IO.DirectoryInfo(FolderPath)
        FolderExists = dirInfo.Exists
    End Function
    ''' <summary>
    ''' Same check for files; a path that names a folder gives False.
    ''' </summary>
    Public Function FileExists(ByVal FilePath As String) As Boolean
        Dim fileInf As New IO.FileInfo(FilePath)
        FileExists = fileInf.Exists
    End Function
    ''' <summary>
    ''' Makes sure the data folder exists, sets the fixed device constants and idle sync state,
    ''' points the directory list at the saved data path and then loads the remaining settings; any
    ''' failure is reported instead of stopping the form from opening.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            'If MyFilesFolder doesn't exist then create it 
            If FolderExists(MyFileFolder) = False Then
                IO.Directory.CreateDirectory(MyFileFolder)
            End If
            'With Synchronizer software, only Creator IDs beginning with
            'the letter M are supported  ("MPRX","MGME", etc.).
            CreatorID = "MGM9"
            PDAPath = "\Program Files\Barcode+"
            VersionMajor = 3 : VersionMinor = 0
            ' SynchState 1 is the idle state that the HotSync handler returns to, and
            ' Synchronizing False makes that handler ignore HotSync events until a transfer here
            ' sets it.
            SynchState = 1
            FirstTime = True
            Synchronizing = False
            spin = "stopped"
            'Save MyPath as global
            If My.Settings.MyPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\barcode+\data" Then
                ' A saved path equal to the Program Files data folder is replaced by MyFileFolder
                ' and saved, so later runs use the folder created above.
                My.Settings.MyPath = MyFileFolder
                My.Settings.Save()
            End If
            ' The directory list shows whatever path is saved, which can differ from MyFileFolder
            ' when another folder was stored.
            DirListBox1.Path = My.Settings.MyPath
            If My.Settings.Windows = True Then
                lblStatus.Text = "Ready to Synchronize Windows Device."
            Else
                lblStatus.Text = "Ready to Synchronize Palm Device."
            End If
            'Enable Hot Synch
            SatForms.Enabled = True
            FirstTime = False

            ' Load_Settings runs last, after the status text and constants are in place.
            Load_Settings()

        Catch ex As Exception
            ReportErrors("Form1", "Load", ex.Message)
        End Try

    End Sub
    Private Sub Form1_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Settings are saved on every close, whether or not a sync ran.
        Save_Settings()
    End Sub
    Private Sub GetTables_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetTables.Click
        Me.Cursor = Cursors.WaitCursor
        ' chkPalm selects the HotSync path; otherwise the Windows device path runs.
        If chkPalm.Checked Then
            GoPalm()
        Else
            GoPPC()
        End If

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub GoPalm()
        ' GettingFiles True makes the HotSync handler fetch the device data tables after it has
        ' copied the column and title tables.
        GettingFiles = True
        myGetTablesPalm()

        ' These run after myGetTablesPalm returns, including when it stopped early at a file it
        ' could not open.
        makefiles()
        Load_DataSets()

    End Sub
    Public Sub myGetTablesPalm()
        GettingFiles = True
        ' Each FileOpen/FileClose pair only proves that the file can be opened. FileCntr is set
        ' before each one so the handler can name the failing file; for example, a missing
        ' strUser2 leaves FileCntr at 3 and the message shows GetList(3).
        On Error GoTo MyError

        GetList = New String() {strBarcode, strBarcodePlus, strUser1, strUser2, strUser3}
        FileCntr = 0
        FileOpen(2, strBarcode, OpenMode.Input)
        FileClose(2)
        FileCntr = 1
        FileOpen(2, strBarcodePlus, OpenMode.Input)
        FileClose(2)
        FileCntr = 2
        FileOpen(2, strUser1, OpenMode.Input)
        FileClose(2)
        FileCntr = 3
        FileOpen(2, strUser2, OpenMode.Input)
        FileClose(2)
        FileCntr = 4
        FileOpen(2, strUser3, OpenMode.Input)
        FileClose(2)

        ' Synchronizing is True only while the queue is flushed, which is the window in which the
        ' HotSync handler acts on events.
        Synchronizing = True

        SF_FlushCommandQueue("Barcode+ Synchronization")
        Synchronizing = False
        ' The finish message depends only on chkUpload.
        If chkUpload.Checked Then
            lblStatus.Text = "Finished Sending Scanner Data"
        Else
            lblStatus.Text = "Finished Receiving Scanner Data"
        End If
        lblStatus.Refresh()

        Exit Sub
MyError:
        ' Reached on any failed open; the flush is skipped, so nothing is transferred.
        MsgBox("Cannot open " & GetList(FileCntr) & vbCrLf & "Transfer aborted.", MsgBoxStyle.Critical, "Barcode+")
    End Sub
    Public Sub mySendFilesPalm()
        ' GettingFiles False makes state 6 jump to 16, so the handler stops after the title table
        ' instead of fetching device tables.
        GettingFiles = False
        Try

            SendList = New String() {strPlusCols, strUser1Cols, strUser2Cols, strUser3Cols, strTitleInfo, strBarcodePlus, strUser1, strUser2, strUser3}
            ' As in myGetTablesPalm, the nine opens are existence checks indexed by FileCntr, and
            ' SendList is in the same order, so entry 4 is strTitleInfo. The four data files are
            ' checked too, although with GettingFiles False the handler never reaches the states
            ' that move them.
            FileCntr = 0
            FileOpen(2, strPlusCols, OpenMode.Input)
            FileClose(2)
            FileCntr = 1
            FileOpen(2, strUser1Cols, OpenMode.Input)
            FileClose(2)
            FileCntr = 2
            FileOpen(2, strUser2Cols, OpenMode.Input)
            FileClose(2)
            FileCntr = 3
            FileOpen(2, strUser3Cols, OpenMode.Input)
            FileClose(2)
            FileCntr = 4
            FileOpen(2, strTitleInfo, OpenMode.Input)
            FileClose(2)
            FileCntr = 5
            FileOpen(2, strBarcodePlus, OpenMode.Input)
            FileClose(2)
            FileCntr = 6
            FileOpen(2, strUser1, OpenMode.Input)
            FileClose(2)
            FileCntr = 7
            FileOpen(2, strUser2, OpenMode.Input)
            FileClose(2)
            FileCntr = 8
            FileOpen(2, strUser3, OpenMode.Input)
            FileClose(2)

            Synchronizing = True
            SF_FlushCommandQueue("Scanner Synchronization...")

            Synchronizing = False

        Catch ex As Exception
            MsgBox("Cannot open " & SendList(FileCntr) & vbCrLf & "Transfer aborted.", MsgBoxStyle.Critical, "Barcode+")
            ReportErrors("Main", "MySendTablesPalm", ex.Message & " " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the Palm transfer as a state machine. Each finished event (status 3) with a nonzero
    ''' param starts the next table transfer and exits, so only one transfer is in flight at a time.
    ''' With GettingFiles True the full run is: the user name event moves 1 to 2 and copies
    ''' strPlusCols; states 2 to 6 copy the three user column tables and the title info; states 6 to
    ''' 11 fetch the five data tables; state 11 merges and saves and sends strBarcode; states 12 to
    ''' 15 copy the other four back.
    ''' </summary>
    Private Sub SatForms_HotSyncStatus(ByVal eventSender As System.Object, ByVal eventArgs As AxSFrmAXLib70._DSFrmAXEvents_HotSyncStatusEvent) Handles SatForms.HotSyncStatus
        Try
            If Synchronizing = False Then
                Exit Sub
            End If
            ' Status 2 resets to 1, so a new HotSync always starts from the first step.
            If eventArgs.statusCode = 2 Then ' eStartingHotSync
                SynchState = 1
            ElseIf eventArgs.statusCode = 1 Then ' eUserNameFromPilot
                SynchState = 2
                ' The chain starts on the user name event rather than on a finished event.
                SatForms.CopyTableToPalmPilot(strPlusCols, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                Exit Sub
            ElseIf eventArgs.statusCode = 3 Then ' eHotSynchFinished
                ' A finished event with param 0 counts as a failure and resets to 1. No block
                ' matches state 1, so later finished events do nothing until a new user name
                ' event.
                If eventArgs.param = 0 Then
                    MsgBox("Hot Synch Error")
                    SynchState = 1
                    Exit Sub
                End If
                If SynchState = 2 Then
                    SynchState = 3
                    SatForms.CopyTableToPalmPilot(strUser1Cols, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 3 Then
                    SynchState = 4
                    SatForms.CopyTableToPalmPilot(strUser2Cols, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 4 Then
                    SynchState = 5
                    SatForms.CopyTableToPalmPilot(strUser3Cols, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 5 Then
                    SynchState = 6
                    SatForms.CopyTableToPalmPilot(strTitleInfo, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 6 Then
                    ' Without GettingFiles, state 16 is set with no Exit Sub, so the state 16
                    ' block below runs in this same call and ends the run.
                    If GettingFiles = True Then
                        SynchState = 7
                        SatForms.GetTableFromPalmPilot(strBarcode, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                        Exit Sub
                    Else
                        SynchState = 16
                    End If
                End If
                If SynchState = 7 Then
                    SynchState = 8
                    SatForms.GetTableFromPalmPilot(strBarcodePlus, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 8 Then
                    SynchState = 9
                    SatForms.GetTableFromPalmPilot(strUser1, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 9 Then
                    SynchState = 10
                    SatForms.GetTableFromPalmPilot(strUser2, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 10 Then
                    SynchState = 11
                    SatForms.GetTableFromPalmPilot(strUser3, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 11 Then
                    SynchState = 12
                    ' All five loads use the same query text; only the name argument tells the
                    ' tables apart.
                    dtBarcode = Load_Data_Table("SELECT * FROM SFTable", "dtBarcode")
                    dtBarcodePlus = Load_Data_Table("SELECT * FROM SFTable", "dtBarcodePlus")
                    dtUser1 = Load_Data_Table("SELECT * FROM SFTable", "dtUser1")
                    dtUser2 = Load_Data_Table("SELECT * FROM SFTable", "dtUser2")
                    dtUser3 = Load_Data_Table("SELECT * FROM SFTable", "dtUser3")

                    ' Only the first checked option runs, and here Update is tested before
                    ' Overwrite; GoPPC tests Overwrite first, so the two paths differ when both
                    ' boxes are checked.
                    If chkUpdate.Checked = True Then
                        Update_Desktop_Data()
                    ElseIf chkOverwrite.Checked = True Then
                        Overwrite_Desktop_Data()
                    ElseIf chkAppend.Checked = True Then
                        Append_Device_Data()
                    End If
                    ' Without upload the handler returns with SynchState 12 and copies nothing
                    ' back. With upload, the dt tables are refilled from the desktop datasets and
                    ' saved before strBarcode is sent.
                    If chkUpload.Checked = True Then
                        Load_DataTables()
                        Save_Data_Set(dtBarcode, True, "dtBarcode")
                        Save_Data_Set(dtBarcodePlus, True, "dtBarcodePlus")
                        Save_Data_Set(dtUser1, True, "dtUser1")
                        Save_Data_Set(dtUser2, True, "dtUser2")
                        Save_Data_Set(dtUser3, True, "dtUser3")
                    Else
                        Exit Sub
                    End If
                    SatForms.CopyTableToPalmPilot(strBarcode, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If

                If SynchState = 12 Then
                    SynchState = 13
                    SatForms.CopyTableToPalmPilot(strBarcodePlus, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 13 Then
                    SynchState = 14
                    SatForms.CopyTableToPalmPilot(strUser1, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 14 Then
                    SynchState = 15
                    SatForms.CopyTableToPalmPilot(strUser2, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 15 Then
                    ' The last copy resets SynchState to 1 at once; no block matches 1, so the
                    ' next finished event does nothing.
                    SynchState = 1
                    SatForms.CopyTableToPalmPilot(strUser3, CreatorID, "SDDI_PalmDB.dll", 0, VersionMajor, VersionMinor)
                    Exit Sub
                End If
                If SynchState = 16 Then
                    'Finished
                    SynchState = 1
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            ReportErrors("Main", "HotSynchStatusChange", ex.Message)
        End Try
    End Sub
    Private Sub GoPPC()
        Try
            ' When Complete is True after myGetTablesPPC, the run ends without merging or sending.
            myComplete = "no"
            Dim Complete As Boolean = False
            myGetTablesPPC(Complete)
            If Complete = True Then
                Exit Sub
            End If
            'Else Continue synchronization
            dtBarcode = Load_Data_Table("SELECT * FROM SFTable", "dtBarcode")
            dtBarcodePlus = Load_Data_Table("SELECT * FROM SFTable", "dtBarcodePlus")
            dtUser1 = Load_Data_Table("SELECT * FROM SFTable", "dtUser1")
            dtUser2 = Load_Data_Table("SELECT * FROM SFTable", "dtUser2")
            dtUser3 = Load_Data_Table("SELECT * FROM SFTable", "dtUser3")

            ' If several options are checked, Overwrite wins over Update here.
            If chkOverwrite.Checked = True Then
                Overwrite_Desktop_Data()
            ElseIf chkUpdate.Checked = True Then
                Update_Desktop_Data()
            ElseIf chkAppend.Checked = True Then
                Append_Device_Data()
            End If
            If chkUpload.Checked = True Then
                Load_DataTables()
                Save_Data_Set(dtBarcode, True, "dtBarcode")
                Save_Data_Set(dtBarcodePlus, True, "dtBarcodePlus")
                Save_Data_Set(dtUser1, True, "dtUser1")
                Save_Data_Set(dtUser2, True, "dtUser2")
                Save_Data_Set(dtUser3, True, "dtUser3")
            End If
            ' Unlike the Palm path, files are rebuilt and sent whether or not upload is checked;
            ' upload only decides whether the dt tables are first refilled from the desktop.
            makefiles()
            mySendTablesPPC()
        Catch ex As Exception
            ReportErrors("Main", "GoPPC", ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Refills each desktop dataset, then empties the matching dt table and merges the desktop rows
    ''' into it. The pairs are Barcode_Dataset1 with dtBarcode, dsGroup1 with dtBarcodePlus, and
    ''' dsGroup2 to dsGroup4 with dtUser1 to dtUser3.
    ''' </summary>
    Private Sub Load_DataTables()
        Try
            ' Load the DataSets from the database.

            BarcodeAdapter1.Fill(Barcode_Dataset1.SFTable)
            daGroup1.Fill(dsGroup1.SFTable)
            daGroup2.Fill(dsGroup2.SFTable)
            daGroup3.Fill(dsGroup3.SFTable)
            daGroup4.Fill(dsGroup4.SFTable)

            ' Clearing first means the dt tables afterwards hold desktop rows only, and whatever
            ' the device supplied is replaced.
            dtBarcode.Clear()
            dtBarcodePlus.Clear()
            dtUser1.Clear()
            dtUser2.Clear()
            dtUser3.Clear()

            Merge_Desktop_Data(Barcode_Dataset1, dtBarcode)
            Merge_Desktop_Data(dsGroup1, dtBarcodePlus)
            Merge_Desktop_Data(dsGroup2, dtUser1)
            Merge_Desktop_Data(dsGroup3, dtUser2)
            Merge_Desktop_Data(dsGroup4, dtUser3)

        Catch ex As Exception
            ReportErrors("Main", "Load_DatatABLEs", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the five desktop datasets, applies each device table to its paired dataset through
    ''' Update_Data, then writes every dataset back through its adapter.
    ''' </summary>
    Private Sub Update_Desktop_Data()
        Try

            'Load the dataset from the database.
            BarcodeAdapter1.Fill(Barcode_Dataset1.SFTable)
            daGroup1.Fill(dsGroup1.SFTable)
            daGroup2.Fill(dsGroup2.SFTable)
            daGroup3.Fill(dsGroup3.SFTable)
            daGroup4.Fill(dsGroup4.SFTable)

            Update_Data(Barcode_Dataset1, dtBarcode)
            Update_Data(dsGroup1, dtBarcodePlus)
            Update_Data(dsGroup2, dtUser1)
            Update_Data(dsGroup3, dtUser2)
            Update_Data(dsGroup4, dtUser3)
            ' Adapters save in the same order as the merges, so a failure in a later one leaves
            ' the earlier tables already written.
            BarcodeAdapter1.Update(Barcode_Dataset1)
            daGroup1.Update(dsGroup1)
            daGroup2.Update(dsGroup2)
            daGroup3.Update(dsGroup3)
            daGroup4.Update(dsGroup4)

        Catch ex As Exception
            ReportErrors("Main", "Update_Desktop_Data", ex.Message)
            ' Rows queued in memory and not saved are dropped, so no later save writes them.
            Load_DataSets()
        End Try
    End Sub

    ''' <summary>
    ''' Same fill, merge and save sequence as Update_Desktop_Data, except that Merge_Device_Data
    ''' does the merging, so the two options differ only in that helper.
    ''' </summary>
    Private Sub Append_Device_Data()
        Try
            BarcodeAdapter1.Fill(Barcode_Dataset1.SFTable)
            daGroup1.Fill(dsGroup1.SFTable)
            daGroup2.Fill(dsGroup2.SFTable)
            daGroup3.Fill(dsGroup3.SFTable)
            daGroup4.Fill(dsGroup4.SFTable)
            Merge_Device_Data(Barcode_Dataset1, dtBarcode)
            Merge_Device_Data(dsGroup1, dtBarcodePlus)
            Merge_Device_Data(dsGroup2, dtUser1)
            Merge_Device_Data(dsGroup3, dtUser2)
            Merge_Device_Data(dsGroup4, dtUser3)
            BarcodeAdapter1.Update(Barcode_Dataset1)
            daGroup1.Update(dsGroup1)
            daGroup2.Update(dsGroup2)
            daGroup3.Update(dsGroup3)
            daGroup4.Update(dsGroup4)


        Catch ex As Exception
            ReportErrors("Main", "Apppend_Device_Data", ex.Message)
            ' Rows appended in memory and not saved are dropped, so no later save writes them.
            Load_DataSets()
        End Try
    End Sub
End Class
