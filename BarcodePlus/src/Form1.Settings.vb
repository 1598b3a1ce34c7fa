' Loads and saves the scanner setup and switches the shared data grid between the barcode/quantity
' table and the group tables. The group and field titles and their duplicate flags live in row 0
' of dsTitle1. Column layouts live in the dsGroupNCols datasets. Export and import options go to
' My.Settings. The send and save buttons gate Save_Settings on pending layout changes before
' writing the app options. The view buttons save pending grid edits first, then refill a table,
' bind it to dgData and build a DataGridTableStyle from the layout rows. Option Strict Off lets
' database Objects be assigned, compared and multiplied without explicit casts.
Option Strict Off
Option Explicit On

Imports System.Math
Imports ADODB
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Data.OleDb

Imports System.IO.Ports

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the input with every occurrence of fifteen characters removed: brackets, both
    ''' slashes, = + &lt; &gt; : ; double quote, comma, * | and ^. Other characters are kept in
    ''' order, so "A[1]/B=2" becomes "A1B2".
    ''' </summary>
    Private Function RemoveFunkyChars(ByVal strFunky As String) As String

        strFunky = Replace(strFunky, "[", "")
        strFunky = Replace(strFunky, "]", "")
        strFunky = Replace(strFunky, "/", "")
        strFunky = Replace(strFunky, "\", "")
        strFunky = Replace(strFunky, "=", "")
        strFunky = Replace(strFunky, "+", "")
        strFunky = Replace(strFunky, "<", "")
        strFunky = Replace(strFunky, ">", "")
        strFunky = Replace(strFunky, ":", "")
        strFunky = Replace(strFunky, ";", "")
        strFunky = Replace(strFunky, """", "")
        strFunky = Replace(strFunky, ",", "")
        strFunky = Replace(strFunky, "*", "")
        strFunky = Replace(strFunky, "|", "")
        strFunky = Replace(strFunky, "^", "")
        RemoveFunkyChars = strFunky

    End Function
	
    ''' <summary>
    ''' Refills the barcode table and the four group tables in that order. One exception stops the
    ''' remaining fills, and the tables already filled keep their new rows.
    ''' </summary>
    Private Sub Load_DataSets()

        Try

            ' With ClearBeforeFill set, each Fill replaces the table's rows instead of merging the
            ' database rows into existing ones.
            BarcodeAdapter1.ClearBeforeFill = True
            daGroup1.ClearBeforeFill = True
            daGroup2.ClearBeforeFill = True
            daGroup3.ClearBeforeFill = True
            daGroup4.ClearBeforeFill = True

            BarcodeAdapter1.Fill(Barcode_Dataset1.SFTable)
            daGroup1.Fill(dsGroup1.SFTable)
            daGroup2.Fill(dsGroup2.SFTable)
            daGroup3.Fill(dsGroup3.SFTable)
            daGroup4.Fill(dsGroup4.SFTable)

            dgData.Refresh()

        Catch ex As Exception
            ' The user gets a fixed message while the exception text goes only to ReportErrors.
            MsgBox("There has been a database access error in load_datasets. Please contact support.")
            ReportErrors("Main", "Load_Datasets", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works in two phases. First it writes the four column-layout datasets, then it writes the
    ''' titles, duplicate flags and clear flag into row 0 of the title table. A failure in the first
    ''' phase skips the second entirely and is not passed to ReportErrors.
    ''' </summary>
    Public Sub Save_Settings()

        Try

            ' The updates run one after another, so if a later group fails, the earlier groups'
            ' layouts are already stored.
            daGroup1Cols.Update(dsGroup1Cols.SFTable)
            daGroup2Cols.Update(dsGroup2Cols.SFTable)
            daGroup3Cols.Update(dsGroup3Cols.SFTable)
            daGroup4Cols.Update(dsGroup4Cols.SFTable)

        Catch ex As Exception
            MsgBox("Error saving scanner layout. Widths must be 0 or greater. ", MsgBoxStyle.Critical, "Barcode+")
            Exit Sub
        End Try

        Try

            ' The title row is re-read from the database before editing. The form's current values
            ' are then written over whatever it holds. The table must have at least one row, or
            ' Rows(0) throws and the title error message is shown.
            daTitle1.Fill(dsTitle1.SFTable)

            With dsTitle1.SFTable.Rows(0)
                .BeginEdit()
                ' Titles are trimmed before storing, but the buttons and import labels below use
                ' the untrimmed text. With Plus set to " Parts ", the database gets "Parts" and
                ' the import label becomes " Parts  Import".
                .Item("Plus") = Trim(Plus.Text)
                .Item("USER1") = Trim(User1.Text)
                .Item("USER2") = Trim(User2.Text)
                .Item("USER3") = Trim(User3.Text)

                .Item("USER1DUPS") = chkUser1.Checked
                .Item("USER2DUPS") = chkUser2.Checked
                .Item("USER3DUPS") = chkUser3.Checked
                .Item("PLUSDUPS") = chkPlus.Checked

                .Item("CLEARME") = chkClear.Checked

                .EndEdit()
            End With

            ' The buttons and import labels are relabelled only after the database update
            ' succeeds, so a rejected title leaves the old captions in place.
            daTitle1.Update(dsTitle1)

            btnBarcodePlus.Text = Plus.Text
            btnUser1.Text = User1.Text
            btnUser2.Text = User2.Text
            btnUser3.Text = User3.Text

            ImportGroup1.Text = Plus.Text & " Import"
            ImportGroup2.Text = User1.Text & " Import"
            ImportGroup3.Text = User2.Text & " Import"
            ImportGroup4.Text = User3.Text & " Import"


        Catch ex As Exception
			MsgBox("Error Saving Settings" & vbNewLine & vbNewLine & "Titles and Names can only be 50 characters in length" & vbNewLine & vbNewLine & "Titles cannot have the ' character in them", MsgBoxStyle.Critical, "Barcode+")
            ReportErrors("Main", "Save_Settings", ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Copies row 0 of the title table into the title boxes and checkboxes, then mirrors the titles
    ''' onto the view buttons and import group labels. Each field is converted implicitly, so a null
    ''' field cannot be converted to text or Boolean. The first failing field stops the rest and
    ''' leaves those controls unchanged.
    ''' </summary>
    Public Sub Load_Settings()
        Try

            daTitle1.Fill(dsTitle1.SFTable)

            Plus.Text = dsTitle1.SFTable.Rows(0).Item("Plus")
            User1.Text = dsTitle1.SFTable.Rows(0).Item("USER1")
            User2.Text = dsTitle1.SFTable.Rows(0).Item("USER2")
            User3.Text = dsTitle1.SFTable.Rows(0).Item("USER3")

            chkUser1.Checked = dsTitle1.SFTable.Rows(0).Item("USER1DUPS")
            chkUser2.Checked = dsTitle1.SFTable.Rows(0).Item("USER2DUPS")
            chkUser3.Checked = dsTitle1.SFTable.Rows(0).Item("USER3DUPS")
            chkPlus.Checked = dsTitle1.SFTable.Rows(0).Item("PLUSDUPS")

            chkClear.Checked = dsTitle1.SFTable.Rows(0).Item("CLEARME")

			btnBarcodePlus.Text = Plus.Text
            btnUser1.Text = User1.Text
            btnUser2.Text = User2.Text
            btnUser3.Text = User3.Text

            ImportGroup1.Text = Plus.Text & " Import"
            ImportGroup2.Text = User1.Text & " Import"
            ImportGroup3.Text = User2.Text & " Import"
            ImportGroup4.Text = User3.Text & " Import"

        Catch ex As Exception
            MsgBox("Error Loading Settings " & ex.Message, MsgBoxStyle.Critical, "Barcode+")
            ReportErrors("Main", "Load_Settings", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Saves everything and then sends the tables. Save_Settings and save_app_settings catch their
    ''' own exceptions, so SendTablesToDevice still runs after a failed save.
    ''' </summary>
    Public Sub SendTables2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendTables2.Click
        Try
            If Check_For_Column_Changes() Then Save_Settings()

            save_app_settings()
            ' Returns the tab control to its first page before the send starts.
            TabControl1.SelectedIndex = 0

            SendTablesToDevice()

        Catch ex As Exception
            ' Only ReportErrors learns of a failure here, with the stack trace appended; no
            ' message box is shown.
            ReportErrors("Main", "SendTables2", ex.Message & " " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Saves without sending, writing app options before layouts, the reverse of SendTables2_Click.
    ''' The confirmation appears even when a save reported an error, because both saves handle their
    ''' own exceptions.
    ''' </summary>
    Public Sub SendTables_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendTables.Click
        save_app_settings()
        If Check_For_Column_Changes() Then Save_Settings()

        MsgBox("Settings saved.")

    End Sub

    ''' <summary>
    ''' Stores the export, import and desktop options in the user's application settings, then also
    ''' writes the clear-scanner flag to the title row. Save_Settings writes that flag from the same
    ''' checkbox.
    ''' </summary>
    Private Sub save_app_settings()

        My.Settings.Windows = chkWindows.Checked
        My.Settings.Palm = chkPalm.Checked
        My.Settings.CSV = chkCSV.Checked
        My.Settings.Tab = chkTAB.Checked
        My.Settings.CreateHeaders = chkCreateHeaders.Checked
        My.Settings.Overwrite = chkOverwrite.Checked
        My.Settings.UploadGroups = chkUpload.Checked


        My.Settings.ImportOverwrite = chkImportOverwrite.Checked
        My.Settings.RemoveHeaders = chkRemoveHeaders.Checked
        My.Settings.Delimiter = cmboDelimiter.Text
        My.Settings.RemoveQuotes = chkRemoveQuotes.Checked
        My.Settings.ImportMap = txtImportMap.Text

        My.Settings.MergeQtys = chkCombine.Checked
        My.Settings.ClearScanner = chkClear.Checked
        My.Settings.AppendDesktop = chkAppend.Checked

        ' My.Settings is saved before the database write, so a failed title-row update still
        ' leaves the local options stored.
        My.Settings.Save()

        Try

            daTitle1.Fill(dsTitle1.SFTable)

            With dsTitle1.SFTable.Rows(0)
                .BeginEdit()
                .Item("CLEARME") = chkClear.Checked
                .EndEdit()
            End With

            daTitle1.Update(dsTitle1)

        Catch ex As Exception
			' The message reuses the title-length wording even though this block writes only the
			' clear flag.
			MsgBox("Error Saving Settings" & vbNewLine & vbNewLine & "Titles and Names can only be 50 characters in length" & vbNewLine & vbNewLine & "Titles cannot have the ' character in them", MsgBoxStyle.Critical, "Barcode+")
            ReportErrors("Main", "Save_app_Settings", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True as soon as the barcode dataset or any of the four group datasets has pending
    ''' edits. The view buttons use it to decide whether edits must be saved before a refill.
    ''' </summary>
    Private Function Check_For_Changes() As Boolean

        If Barcode_Dataset1.HasChanges Then
            Return True
        ElseIf dsGroup1.HasChanges Then
            Return True
        ElseIf dsGroup2.HasChanges Then
            Return True
        ElseIf dsGroup3.HasChanges Then
            Return True
        ElseIf dsGroup4.HasChanges Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns True when any of the four column-layout datasets has pending edits. Both send
    ''' buttons use it as the gate for Save_Settings, which writes the title row as well as the
    ''' layouts.
    ''' </summary>
    Private Function Check_For_Column_Changes() As Boolean

        If dsGroup1Cols.HasChanges Then
            Return True
        ElseIf dsGroup2Cols.HasChanges Then
            Return True
        ElseIf dsGroup3Cols.HasChanges Then
            Return True
        ElseIf dsGroup4Cols.HasChanges Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub btnBarcodeQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeQty.Click

        ' LoadBarcodeGrid catches its own exceptions, so a failed load does not leave the wait
        ' cursor on.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' LoadBarcodeGrid refills with ClearBeforeFill, so pending edits are saved first or they
        ' would be discarded. If they cannot be saved, the grid keeps them.
        If Not Check_For_Changes() OrElse Save_Edits() Then LoadBarcodeGrid()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Shows the barcode/quantity table in dgData with two fixed columns and highlights its button.
    ''' A table style with explicit column styles makes the grid show only those columns, so any
    ''' other fields in the table stay hidden.
    ''' </summary>
    Private Sub LoadBarcodeGrid()

        Dim gridcolumn As DataGridTextBoxColumn
        Dim gridcolumn2 As DataGridTextBoxColumn

        Try
            GroupBox4.Text = "View Barcode, Qty Data"

            ' Bisque marks the active view and Gainsboro the others; each view routine repaints
            ' all five buttons this way.
            btnBarcodePlus.BackColor = System.Drawing.Color.Gainsboro
            btnBarcodeQty.BackColor = System.Drawing.Color.Bisque
            btnUser1.BackColor = System.Drawing.Color.Gainsboro
            btnUser2.BackColor = System.Drawing.Color.Gainsboro
            btnUser3.BackColor = System.Drawing.Color.Gainsboro

            dgData.CaptionVisible = True

            BarcodeAdapter1.ClearBeforeFill = True

            BarcodeAdapter1.Fill(Barcode_Dataset1.SFTable)
            dgData.DataSource = Barcode_Dataset1.SFTable
            dgData.Refresh()
            dgData.CaptionText = "Barcode, Qty"

            ' myGroup records which table the shared grid now shows.
            myGroup = "Barcode"

            Dim ts As New DataGridTableStyle
            ' The style is applied only when MappingName matches the bound DataTable's name, which
            ' is SFTable for every dataset here.
            ts.MappingName = "SFTable"

            gridcolumn = New DataGridTextBoxColumn
            gridcolumn.MappingName = "ITEMNUMBER"

            gridcolumn.HeaderText = "Barcode"
            gridcolumn.Width = 250
            gridcolumn.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn)

            gridcolumn2 = New DataGridTextBoxColumn
            gridcolumn2.MappingName = "QTY"

            gridcolumn2.HeaderText = "QTY"
            gridcolumn2.Width = 50
            gridcolumn2.NullText = ""
            gridcolumn2.Alignment = HorizontalAlignment.Center

            ts.GridColumnStyles.Add(gridcolumn2)

            ts.AlternatingBackColor = System.Drawing.Color.WhiteSmoke

            ' The grid rejects two styles with the same mapping name, so the previous view's style
            ' is cleared before the new one is added.
            dgData.TableStyles.Clear()
            dgData.TableStyles.Add(ts)


        Catch ex As Exception

            ReportErrors("Main", "LoadBarcodeGrid", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Switches the grid to the first group's table. It saves pending edits first and refills the
    ''' table. Headers and widths come from the in-memory layout rows in dsGroup1Cols, which may
    ''' include unsaved layout edits.
    ''' </summary>
    Private Sub btnBarcodePlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodePlus.Click

        Dim gridcolumn1 As DataGridTextBoxColumn
        Dim gridcolumn2 As DataGridTextBoxColumn
        Dim gridcolumn3 As DataGridTextBoxColumn
        Dim gridcolumn4 As DataGridTextBoxColumn
        Dim gridcolumn5 As DataGridTextBoxColumn
        Dim gridcolumn6 As DataGridTextBoxColumn
        Dim gridcolumn7 As DataGridTextBoxColumn
        Dim gridcolumn8 As DataGridTextBoxColumn


        Try

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Fill below clears the table first, so unsaved edits must be written before it or
            ' they are lost. If they cannot be saved, the grid keeps them.
            If Check_For_Changes() AndAlso Not Save_Edits() Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            ' The group box caption uses the trimmed title, while the grid caption below uses it
            ' as typed.
            GroupBox4.Text = "View " & Trim(Plus.Text) & " Data Files"

            btnBarcodePlus.BackColor = System.Drawing.Color.Bisque
            btnBarcodeQty.BackColor = System.Drawing.Color.Gainsboro
            btnUser1.BackColor = System.Drawing.Color.Gainsboro
            btnUser2.BackColor = System.Drawing.Color.Gainsboro
            btnUser3.BackColor = System.Drawing.Color.Gainsboro

            daGroup1.ClearBeforeFill = True
            daGroup1.Fill(dsGroup1.SFTable)
            dgData.DataSource = Me.dsGroup1.SFTable
            dgData.Refresh()
            dgData.CaptionText = Plus.Text


            myGroup = "Group1"

            ' Both arrays are indexed directly by each layout row's ID, so IDs must lie between 0
            ' and 9. Only slots 1 to 8 reach the grid. An ID outside the range throws and is
            ' caught below, leaving the grid bound but unstyled.
            Dim col(9) As String
            Dim ColumnWidth(9) As String

            For Each r As DataRow In dsGroup1Cols.SFTable

                col(CInt(r.Item("ID"))) = CType(r.Item("PLUS"), String)
                ' Testing the string length first catches a null WIDTH before the numeric
                ' comparison runs. A null or zero width becomes 100 pixels; otherwise the stored
                ' width is scaled by ten, so 12 gives 120.
                If (r.Item("WIDTH").ToString.Length = 0 OrElse r.Item("WIDTH") = 0) Then
                    ColumnWidth(CInt(r.Item("ID"))) = 100
                Else
                    ColumnWidth(CInt(r.Item("ID"))) = r.Item("WIDTH") * 10
                End If

            Next

            Dim ts As New DataGridTableStyle
            ts.MappingName = "SFTable"

            gridcolumn1 = New DataGridTextBoxColumn
            ' PLUS1 through PLUS8 are fixed data columns, and each takes the header and width of
            ' the layout row whose ID matches its number.
            gridcolumn1.MappingName = "PLUS1"
            gridcolumn1.HeaderText = col(1)
            gridcolumn1.NullText = ""
            gridcolumn1.Width = ColumnWidth(1)

            ts.GridColumnStyles.Add(gridcolumn1)

            gridcolumn2 = New DataGridTextBoxColumn
            gridcolumn2.MappingName = "PLUS2"
            gridcolumn2.HeaderText = col(2)
            gridcolumn2.Width = ColumnWidth(2)
            gridcolumn2.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn2)

            gridcolumn3 = New DataGridTextBoxColumn
            gridcolumn3.MappingName = "PLUS3"
            gridcolumn3.HeaderText = col(3)
            gridcolumn3.Width = ColumnWidth(3)
            gridcolumn3.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn3)

            gridcolumn4 = New DataGridTextBoxColumn
            gridcolumn4.MappingName = "PLUS4"
            gridcolumn4.HeaderText = col(4)
            gridcolumn4.Width = ColumnWidth(4)
            gridcolumn4.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn4)

            gridcolumn5 = New DataGridTextBoxColumn
            gridcolumn5.MappingName = "PLUS5"
            gridcolumn5.HeaderText = col(5)
            gridcolumn5.Width = ColumnWidth(5)
            gridcolumn5.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn5)

            gridcolumn6 = New DataGridTextBoxColumn
            gridcolumn6.MappingName = "PLUS6"
            gridcolumn6.HeaderText = col(6)
            gridcolumn6.Width = ColumnWidth(6)
            gridcolumn6.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn6)

            gridcolumn7 = New DataGridTextBoxColumn
            gridcolumn7.MappingName = "PLUS7"
            gridcolumn7.HeaderText = col(7)
            gridcolumn7.Width = ColumnWidth(7)
            gridcolumn7.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn7)

            gridcolumn8 = New DataGridTextBoxColumn
            gridcolumn8.MappingName = "PLUS8"
            gridcolumn8.HeaderText = col(8)
            gridcolumn8.Width = ColumnWidth(8)
            gridcolumn8.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn8)

            ts.AlternatingBackColor = System.Drawing.Color.WhiteSmoke

            dgData.TableStyles.Clear()
            dgData.TableStyles.Add(ts)

            ' The cursor is reset in every exit path: after the save check, here on success, and
            ' in the handler.
            Me.Cursor = System.Windows.Forms.Cursors.Default

        Catch ex As Exception

            ReportErrors("Main", "btnBarcodeplusclick", ex.Message)
            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the first group's view, but for the second group's data and layout tables. The
    ''' captions come from User1, so the User1 title belongs to Group2, and so on for the later user
    ''' titles.
    ''' </summary>
    Private Sub btnUser1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser1.Click

        Dim gridcolumn1 As DataGridTextBoxColumn
        Dim gridcolumn2 As DataGridTextBoxColumn
        Dim gridcolumn3 As DataGridTextBoxColumn
        Dim gridcolumn4 As DataGridTextBoxColumn
        Dim gridcolumn5 As DataGridTextBoxColumn
        Dim gridcolumn6 As DataGridTextBoxColumn
        Dim gridcolumn7 As DataGridTextBoxColumn
        Dim gridcolumn8 As DataGridTextBoxColumn

        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Fill below clears the table first, so unsaved edits must be written before it or
            ' they are lost. If they cannot be saved, the grid keeps them.
            If Check_For_Changes() AndAlso Not Save_Edits() Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            GroupBox4.Text = "View " & Trim(User1.Text) & " Data Files"

            btnBarcodePlus.BackColor = System.Drawing.Color.Gainsboro
            btnBarcodeQty.BackColor = System.Drawing.Color.Gainsboro
            btnUser1.BackColor = System.Drawing.Color.Bisque
            btnUser2.BackColor = System.Drawing.Color.Gainsboro
            btnUser3.BackColor = System.Drawing.Color.Gainsboro

            ' Refilling discards the grid's unsaved rows, which is why the save check above must
            ' pass first.
            daGroup2.ClearBeforeFill = True
            daGroup2.Fill(dsGroup2.SFTable)
            dgData.DataSource = Me.dsGroup2.SFTable
            dgData.Refresh()
            dgData.CaptionText = User1.Text

            myGroup = "Group2"

            Dim col(9) As String
            Dim ColumnWidth(9) As String

            ' Layout rows for this view come from dsGroup2Cols and follow the same ID indexing and
            ' width scaling as the first group's view.
            For Each r As DataRow In dsGroup2Cols.SFTable

                col(CInt(r.Item("ID"))) = CType(r.Item("PLUS"), String)
                If (r.Item("WIDTH").ToString.Length = 0 OrElse r.Item("WIDTH") = 0) Then
                    ColumnWidth(CInt(r.Item("ID"))) = 100
                Else
                    ColumnWidth(CInt(r.Item("ID"))) = r.Item("WIDTH") * 10
                End If

            Next

            Dim ts As New DataGridTableStyle
            ts.MappingName = "SFTable"

            gridcolumn1 = New DataGridTextBoxColumn
            gridcolumn1.MappingName = "PLUS1"
            gridcolumn1.HeaderText = col(1)
            gridcolumn1.Width = ColumnWidth(1)
            gridcolumn1.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn1)

            gridcolumn2 = New DataGridTextBoxColumn
            gridcolumn2.MappingName = "PLUS2"
            gridcolumn2.HeaderText = col(2)
            gridcolumn2.Width = ColumnWidth(2)
            gridcolumn2.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn2)

            gridcolumn3 = New DataGridTextBoxColumn
            gridcolumn3.MappingName = "PLUS3"
            gridcolumn3.HeaderText = col(3)
            gridcolumn3.Width = ColumnWidth(3)
            gridcolumn3.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn3)

            gridcolumn4 = New DataGridTextBoxColumn
            gridcolumn4.MappingName = "PLUS4"
            gridcolumn4.HeaderText = col(4)
            gridcolumn4.Width = ColumnWidth(4)
            gridcolumn4.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn4)

            gridcolumn5 = New DataGridTextBoxColumn
            gridcolumn5.MappingName = "PLUS5"
            gridcolumn5.HeaderText = col(5)
            gridcolumn5.Width = ColumnWidth(5)
            gridcolumn5.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn5)

            gridcolumn6 = New DataGridTextBoxColumn
            gridcolumn6.MappingName = "PLUS6"
            gridcolumn6.HeaderText = col(6)
            gridcolumn6.Width = ColumnWidth(6)
            gridcolumn6.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn6)

            gridcolumn7 = New DataGridTextBoxColumn
            gridcolumn7.MappingName = "PLUS7"
            gridcolumn7.HeaderText = col(7)
            gridcolumn7.Width = ColumnWidth(7)
            gridcolumn7.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn7)

            gridcolumn8 = New DataGridTextBoxColumn
            gridcolumn8.MappingName = "PLUS8"
            gridcolumn8.HeaderText = col(8)
            gridcolumn8.Width = ColumnWidth(8)
            gridcolumn8.NullText = ""

            ts.GridColumnStyles.Add(gridcolumn8)

            ts.AlternatingBackColor = System.Drawing.Color.WhiteSmoke

            dgData.TableStyles.Clear()
            dgData.TableStyles.Add(ts)

            ' Success path resets the cursor; the handler below does the same after reporting a
            ' failure.
            Me.Cursor = System.Windows.Forms.Cursors.Default

        Catch ex As Exception

            ReportErrors("Main", "btnUser1Click", ex.Message)
            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try

    End Sub

End Class
