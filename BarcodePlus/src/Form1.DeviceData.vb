Option Strict Off
Option Explicit On
Imports System.IO
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region "     Synch PDA to Desktop"

    ''' <summary>
    ''' Merges imported device rows into the desktop database by key: ITEMNUMBER for dtBarcode,
    ''' PLUS1 for the other tables. Existing keys are updated at once through their own connection.
    ''' New keys are only queued in dsData.
    ''' </summary>
    Private Sub Update_Data(ByRef dsData As DataSet, ByRef dtImport As DataTable)
        Dim drCurrent As DataRow   'current row holding data to get id from
        Dim drNew As DataRow

        Dim strKey As String 'ITEMNUMBER or PLUS1 of the row
        Dim strQuery As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection

        Try
            For Each drCurrent In dtImport.Rows

                If dtImport.TableName = "dtBarcode" Then
                    'this will add the product if it has already been added thus just updating the qty.
                    If IsDBNull(drCurrent("ITEMNUMBER")) Then
                        ' A null key is looked up as "0", but a new row copies the original value,
                        ' so it is stored as null.
                        strKey = "0"
                    Else
                        strKey = drCurrent("ITEMNUMBER")
                    End If
                    dt = New DataTable()

                    da = New OleDbDataAdapter("SELECT * FROM SFTable WHERE ITEMNUMBER = ?", BarcodeAdapter1.Connection.ConnectionString)
                    da.SelectCommand.Parameters.AddWithValue("ITEMNUMBER", strKey)
                    cn = New OleDbConnection(BarcodeAdapter1.Connection.ConnectionString)
                    cmd = New OleDbCommand()

                    da.Fill(dt)
                    If dt.Rows.Count > 0 Then
                        'add qty to existing record
                        strQuery = "UPDATE SFTable SET QTY = ? WHERE ITEMNUMBER = ?"

                        ' QTY is replaced with the device value, not added to the desktop value.
                        ' Every desktop row with this ITEMNUMBER is changed.
                        cmd = New OleDbCommand(strQuery, cn)
                        ' OleDb binds ? parameters by position, not by name, so these calls must
                        ' stay in placeholder order: QTY first, then ITEMNUMBER.
                        cmd.Parameters.AddWithValue("QTY", drCurrent("QTY").ToString())
                        cmd.Parameters.AddWithValue("ITEMNUMBER", strKey)
                        cn.Open()
                        cmd.ExecuteNonQuery()
                        cn.Close()
                    Else
                        ' The row is only added to dsData here and reaches the database when the
                        ' caller runs the adapter Update. The lookup checks the database, not
                        ' these pending rows, so two imported rows with the same new key are both
                        ' added.
                        drNew = dsData.Tables(0).NewRow()
                        drNew("ITEMNUMBER") = drCurrent("ITEMNUMBER")
                        drNew("QTY") = drCurrent("QTY")
                        dsData.Tables(0).Rows.Add(drNew)
                    End If

                    dt.Dispose()
                    da.Dispose()
                    cn.Dispose()
                    cmd.Dispose()
                    strQuery = Nothing

                Else
                    If IsDBNull(drCurrent("PLUS1")) Then
                        strKey = "0"
                    Else
                        strKey = drCurrent("PLUS1")
                    End If

                    Dim strCN As String = ""
                    ' Only these four names map to a connection. Any other name leaves strCN
                    ' empty, the lookup throws, and the Catch ends the whole import at that row.
                    Select Case dtImport.TableName
                        Case "dtBarcodePlus"
                            strCN = daGroup1.Connection.ConnectionString
                        Case "dtUser1"
                            strCN = daGroup2.Connection.ConnectionString
                        Case "dtUser2"
                            strCN = daGroup3.Connection.ConnectionString
                        Case "dtUser3"
                            strCN = daGroup4.Connection.ConnectionString
                    End Select

                    cn = New OleDbConnection(strCN)
                    cmd = New OleDbCommand()

                    'this compares the data to existing data to be sure there will be no duplicates
                    da = New OleDbDataAdapter("SELECT * FROM SFTable WHERE PLUS1 = ?", strCN)
                    da.SelectCommand.Parameters.AddWithValue("PLUS1", strKey)
                    dt = New DataTable()
                    da.Fill(dt)

                    If dt.Rows.Count > 0 Then
                        'record already exists so update the data in this cell
                        strQuery = "UPDATE SFTable SET PLUS2 = ?, PLUS3 = ?, PLUS4 = ?, PLUS5 = ?, PLUS6 = ?, PLUS7 = ?, PLUS8 = ? " & _
                           "WHERE PLUS1 = ?"

                        cmd = New OleDbCommand(strQuery, cn)
                        ' Parameter order must match the SET list, PLUS2 to PLUS8, with PLUS1
                        ' added last for the WHERE clause.
                        For Each strCol As String In New String() {"PLUS2", "PLUS3", "PLUS4", "PLUS5", "PLUS6", "PLUS7", "PLUS8"}
                            cmd.Parameters.AddWithValue(strCol, drCurrent(strCol).ToString())
                        Next
                        cmd.Parameters.AddWithValue("PLUS1", strKey)
                        cn.Open()
                        cmd.ExecuteNonQuery()
                        cn.Close()
                    Else

                        ''record was not found so add it
                        drNew = dsData.Tables(0).NewRow()
                        drNew("PLUS1") = drCurrent("PLUS1")
                        drNew("PLUS2") = drCurrent("PLUS2")
                        drNew("PLUS3") = drCurrent("PLUS3")
                        drNew("PLUS4") = drCurrent("PLUS4")
                        drNew("PLUS5") = drCurrent("PLUS5")
                        drNew("PLUS6") = drCurrent("PLUS6")
                        drNew("PLUS7") = drCurrent("PLUS7")
                        drNew("PLUS8") = drCurrent("PLUS8")
                        dsData.Tables(0).Rows.Add(drNew)

                    End If
                    dt.Dispose()
                    da.Dispose()
                    cn.Dispose()
                    cmd.Dispose()
                    strQuery = Nothing
                    strCN = Nothing
                End If
                ' Keeps the form repainting during long imports, and lets it handle clicks between
                ' rows.
                System.Windows.Forms.Application.DoEvents()

            Next

        Catch genEx As Exception
            ' An exception stops the loop. Rows processed before it keep their updates. The
            ' exception goes on to the caller, so the new rows queued in dsData are not saved.
            Call ReportErrors("Main", "Update_Data", genEx.Message)
            If cn IsNot Nothing Then cn.Dispose()
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Appends every imported row with no duplicate check. Nothing is saved until the adapter
    ''' Update runs; a row that fails goes on to the caller, which then saves none of them.
    ''' </summary>
    Private Sub Merge_Device_Data(ByRef dsData As DataSet, ByRef dtImport As DataTable)
        Dim drCurrent As DataRow   'current row holding data to get id from
        Dim drNew As DataRow

        Try
            For Each drCurrent In dtImport.Rows
                drNew = dsData.Tables(0).NewRow()

                If dtImport.TableName = "dtBarcode" Then
                    drNew("ITEMNUMBER") = drCurrent("ITEMNUMBER")
                    drNew("QTY") = drCurrent("QTY")
                Else

                    drNew("PLUS1") = drCurrent("PLUS1")
                    drNew("PLUS2") = drCurrent("PLUS2")
                    drNew("PLUS3") = drCurrent("PLUS3")
                    drNew("PLUS4") = drCurrent("PLUS4")
                    drNew("PLUS5") = drCurrent("PLUS5")
                    drNew("PLUS6") = drCurrent("PLUS6")
                    drNew("PLUS7") = drCurrent("PLUS7")
                    drNew("PLUS8") = drCurrent("PLUS8")

                End If
                dsData.Tables(0).Rows.Add(drNew)
                System.Windows.Forms.Application.DoEvents()

            Next

        Catch genEx As Exception
            Call ReportErrors("Main", "Merge_Device_Data", genEx.Message)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Copies the other way, desktop rows into dtImport. dsData must contain a table named
    ''' "SFTable".
    ''' </summary>
    Private Sub Merge_Desktop_Data(ByRef dsData As DataSet, ByRef dtImport As DataTable)
        Dim drCurrent As DataRow   'current row holding data to get id from
        Dim drNew As DataRow
        Try
            For Each drCurrent In dsData.Tables("SFTable").Rows
                drNew = dtImport.NewRow()
                If dtImport.TableName = "dtBarcode" Then
                    drNew("ITEMNUMBER") = drCurrent("ITEMNUMBER")
                    drNew("QTY") = drCurrent("QTY")

                Else
                    drNew("PLUS1") = drCurrent("PLUS1")
                    drNew("PLUS2") = drCurrent("PLUS2")
                    drNew("PLUS3") = drCurrent("PLUS3")
                    drNew("PLUS4") = drCurrent("PLUS4")
                    drNew("PLUS5") = drCurrent("PLUS5")
                    drNew("PLUS6") = drCurrent("PLUS6")
                    drNew("PLUS7") = drCurrent("PLUS7")
                    drNew("PLUS8") = drCurrent("PLUS8")
                End If
                dtImport.Rows.Add(drNew)
                System.Windows.Forms.Application.DoEvents()
            Next


        Catch genEx As Exception
            Call ReportErrors("Main", "Merge_Desktop_Data", genEx.Message)
        End Try
    End Sub
    Private Sub Overwrite_Desktop_Data()
        'This sub overwrites the desktops data with the PDA data

        Try
            ' These steps run in order with no transaction: the device rows appended in memory,
            ' then each adapter's DeleteQuery and Update. A failure stops the sequence, and steps
            ' already run stay in the database; a device row that fails stops it before any delete.
            Merge_Device_Data(Barcode_Dataset1, dtBarcode)
            Merge_Device_Data(dsGroup1, dtBarcodePlus)
            Merge_Device_Data(dsGroup2, dtUser1)
            Merge_Device_Data(dsGroup3, dtUser2)
            Merge_Device_Data(dsGroup4, dtUser3)

            BarcodeAdapter1.DeleteQuery()
            BarcodeAdapter1.Update(Barcode_Dataset1)

            daGroup1.DeleteQuery()
            daGroup1.Update(dsGroup1)
            daGroup2.DeleteQuery()
            daGroup2.Update(dsGroup2)
            daGroup3.DeleteQuery()
            daGroup3.Update(dsGroup3)
            daGroup4.DeleteQuery()
            daGroup4.Update(dsGroup4)

            BarcodeAdapter1.Update(Barcode_Dataset1)
            daGroup1.Update(dsGroup1)
            daGroup2.Update(dsGroup2)
            daGroup3.Update(dsGroup3)
            daGroup4.Update(dsGroup4)


        Catch genEx As Exception
            Call ReportErrors("Main", "Overwrite_Desktop_Data", genEx.Message)
            ' Rows appended in memory and not saved are dropped, so no later save writes them.
            Load_DataSets()
        End Try


    End Sub

#End Region

#Region "     Updating Scanner"

    Public Sub myGetTablesPPC(ByRef Exit_Synch As Boolean)
        ' receives the data and custom settings from the Scanner

        Try
            GettingFiles = True  'sets the form so it knows that we are receiving files.

            lblStatus.Text = "Receiving Files from Scanner"
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Exit_Synch tells the caller to stop, and every failure path sets it.
            If SF_PPCInitConnection(2000) = False Then
                MsgBox("Failure to connect to the Scanner" & vbCrLf & vbCrLf & "Please make sure your Scanner is connected")
                lblStatus.Text = "Connect the Scanner then try again"
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit_Synch = True
                Exit Sub
            End If
            ' Get the files from the PDA
            If Get_TablePPC(strBarcode) = False Then GoTo ErrorHandl
            ' Each fetch ends the sync at its first failure. Tables fetched before it are already
            ' converted on the PC.
            If Get_TablePPC(strBarcodePlus) = False Then GoTo ErrorHandl
            If Get_TablePPC(strUser1) = False Then GoTo ErrorHandl
            If Get_TablePPC(strUser2) = False Then GoTo ErrorHandl
            If Get_TablePPC(strUser3) = False Then GoTo ErrorHandl
            myComplete = "yes"
            ' done getting files
            lblStatus.Text = "Received files from Scanner"
            lblStatus.Refresh()
            Sleep(1000)
            spin = "off"

        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("Error, ActiveSync needs to be installed or your device is not connected if using Vista." & vbCrLf & vbCrLf & "It's free and can be downloaded from www.microsoft.com")
            Exit_Synch = True
            Call ReportErrors("Main", "myGetTablesPPC", ex.Message)
        End Try

        ' Keeps the success and Catch paths out of the ErrorHandl cleanup, so only a failed table
        ' fetch disconnects here.
        Exit Sub
ErrorHandl:
        'receive of file failed on Scanner, just exit.
        lblStatus.Text = "Synch Aborted"
        Exit_Synch = True
        lblStatus.Refresh()
        SF_PPCDeInitConnection()
        Me.Cursor = System.Windows.Forms.Cursors.Default

        spin = "off"   ' stops spinning in xmit


    End Sub
    Private Function Get_TablePPC(ByVal strFilename As String) As Boolean
        'this function gets the needed table from the pocketpc and converts it to the pc pdb format

        System.Windows.Forms.Application.DoEvents()

        Dim iStatus As Short   ' error status on Scanner
        Dim rStatus As Integer ' error status on PC
        Dim sPDBname As String ' PDB name

        Try
            ' Example: PDAPath "\Program Files\barcode+", CreatorID "ABCD", version 1.5 and base
            ' name "barcode" give "\Program Files\barcode+\EABCD0105_BARCODE.PDB". Format "00"
            ' pads to two digits, and values above 99 make the name longer.
            sPDBname = PDAPath & "\E" & CreatorID & VB6.Format(VersionMajor, "00") & VB6.Format(VersionMinor, "00") & "_" & UCase(GetFileNameNoSuffix(GetFileName(strFilename))) & ".PDB"

            lblStatus.Text = "Receiving " & UCase(GetFileNameNoSuffix(GetFileName(strFilename))) & " from Scanner to PC"
            lblStatus.Refresh()
            ' Convert the DB table on PC to its SFTable file (in PDB format)
            rStatus = SFConvertPDB("-PCtoPDB", strFilename, False)
            ' A nonzero status from any step aborts the later steps. The device file is fetched
            ' only after the PC to PDB conversion succeeds.
            If rStatus <> 0 Then
                MsgBox("ERROR " & rStatus & " converting " & strFilename & " to " & sPDBname & " on PC")
                GoTo ErrorHandl
            End If
            System.Windows.Forms.Application.DoEvents()
            ' Get the file from the Scanner
            iStatus = SF_PPCGetFile(sPDBname, GetFilePath(strFilename), 0)
            ' The file is fetched into the folder of strFilename, and 0 means success.
            If iStatus <> 0 Then
                MsgBox("ERROR: Please make sure Barcode+ is installed and is not running on the Scanner.")
                GoTo ErrorHandl
            End If
            System.Windows.Forms.Application.DoEvents()
            ' Convert the SFTable file (in PDB format) to DB table on PC
            rStatus = SFConvertPDB("-PDBtoPC", strFilename, False)
            If rStatus <> 0 Then
                MsgBox("ERROR " & rStatus & " converting " & sPDBname & " to " & strFilename & " on PC")
                lblStatus.Text = "DB conversion error" & rStatus
                GoTo ErrorHandl
            End If
            Get_TablePPC = True    'success
        Catch ex As Exception
            Call ReportErrors("Main", "Get_TablePPC", ex.Message)
            GoTo Handler
        End Try
        Exit Function

' Both labels leave the result False, the Boolean default, so an exception also returns False.
Handler:
        Exit Function
ErrorHandl:  'error handler
        Get_TablePPC = False
    End Function

    Public Sub mySendTablesPPC()
        'this sends the data and custom settings to the PDA
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            If SF_PPCInitConnection(2000) = False Then
                MsgBox("Failure to connect to the PDA." & vbCrLf & vbCrLf & "Make sure your Scanner is connected.")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            ' Make sure the Scanner DB directory exists
            If SF_PPCDirExists(PDAPath) = False Then
                ' Create the DB directory on the Scanner first
                If SF_PPCMakeDirectory(PDAPath) = False Then
                    MsgBox("Error - could not create destination directory: " & PDAPath)
                    GoTo ErrorHandl
                End If
            End If
            ' send files to poketpc

            ' write out the settings as custom tables
            lblStatus.Text = "Updating Device Settings."
            lblStatus.Refresh()
            System.Windows.Forms.Application.DoEvents()

            ' Settings tables are converted read-only, while title info and data tables are not.
            ' The first failure skips the rest.
            If Send_TablePPC(strPlusCols, True) = False Then GoTo ErrorHandl


            If Send_TablePPC(strUser1Cols, True) = False Then GoTo ErrorHandl

            If Send_TablePPC(strUser2Cols, True) = False Then GoTo ErrorHandl

            If Send_TablePPC(strUser3Cols, True) = False Then GoTo ErrorHandl

            If Send_TablePPC(strTitleInfo, False) = False Then GoTo ErrorHandl
            lblStatus.Text = "Custom Settings Sent to Scanner"


            ' Data tables are sent only when chkUpload is checked; settings are always sent.
            If chkUpload.Checked Then
                ' send the data tables
                'send the master inv table


                If Send_TablePPC(strBarcode, False) = False Then GoTo ErrorHandl

                'send barcode plus
                If Send_TablePPC(strBarcodePlus, False) = False Then GoTo ErrorHandl

                'send user 1
                If Send_TablePPC(strUser1, False) = False Then GoTo ErrorHandl
                'send user 2
                If Send_TablePPC(strUser2, False) = False Then GoTo ErrorHandl
                'send user 3
                If Send_TablePPC(strUser3, False) = False Then GoTo ErrorHandl
                lblStatus.Text = "Data sent to Scanner"
            End If
            Sleep(1000)

            lblStatus.Text = "Sync Complete"

        Catch genEx As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("Error, ActiveSync needs to be installed or your device is not connected if using Vista." & vbCrLf & vbCrLf & "It's free and can be downloaded from www.microsoft.com")
            Call ReportErrors("Main", "mySendTablesPPC", genEx.Message)
            Exit Sub
        End Try
' This label is also reached by falling through after a successful send, so the cursor reset and
' disconnect run on success too. The Catch path exits before it and skips the disconnect.
ErrorHandl:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        SF_PPCDeInitConnection()
    End Sub
    Private Function Send_TablePPC(ByVal strFilename As String, ByVal blReadOnly As Boolean) As Boolean

        Dim iStatus As Short    ' error status on Scanner
        Dim rStatus As Integer  ' error status on PC
        Dim sPDBname As String  ' PDB name

        Try
            ' Unlike Get_TablePPC, this name has no folder. It is joined directly to MyDataFolder,
            ' so MyDataFolder must end with a separator. The device target is the fixed "\Program
            ' Files\barcode+\" folder, not PDAPath.
            sPDBname = "E" & CreatorID & VB6.Format(VersionMajor, "00") & VB6.Format(VersionMinor, "00") & "_" & UCase(GetFileNameNoSuffix(GetFileName(strFilename))) & ".PDB"
            ' Convert the file to a PDB file
            rStatus = SFConvertPDB("-PCtoPDB", strFilename, blReadOnly)
            If rStatus <> 0 Then
                MsgBox("ERROR " & rStatus & " converting " & strFilename & " to " & sPDBname & " on PC")
                GoTo ErrorHandl
            End If
            System.Windows.Forms.Application.DoEvents()
            'send this file to Scanner
            iStatus = SF_PPCSendFile(MyDataFolder & sPDBname, "\Program Files\barcode+\" & sPDBname, 0)
            System.Windows.Forms.Application.DoEvents()
            If iStatus <> 0 Then
                MsgBox("ERROR: Please make sure Barcode+ isn't running on the Scanner.")
                GoTo ErrorHandl
            End If
            Send_TablePPC = True

        Catch genEx As Exception
            Call ReportErrors("Main", "Send_TablePPC", genEx.Message)
            GoTo Handler
        End Try
        Exit Function

Handler:
        Exit Function
ErrorHandl:
        Send_TablePPC = False

    End Function
    Public Sub SendTablesToDevice()
        Try
            ' Settings are saved before the prompt, so they persist even if the user declines to
            ' update the scanner.
            Save_Settings()

            ' send files to poketpc
            Dim Result As Integer

            Result = MsgBox("Settings Saved" & vbCrLf & vbCrLf & "Update the scanner next?", MsgBoxStyle.YesNo)


            If Result = vbNo Then Exit Sub
            ' Must be cleared before sending, because GettingFiles tells the form which direction
            ' the transfer runs.
            GettingFiles = False ' set this to false to let program that we are sending files

            If chkPalm.Checked Then
                mySendFilesPalm()
            Else
                mySendTablesPPC()
            End If

        Catch genEx As Exception
            Call ReportErrors("Main", "SendTablesToDevice", genEx.Message & " __ " & genEx.StackTrace)
        End Try

    End Sub
#End Region

End Class
