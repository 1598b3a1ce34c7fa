' Partial code for the main form that shows the scanner data groups in one shared DataGrid, saves
' grid edits back through the data adapters, and opens the exported text and CSV files. The
' myGroup field records which group is on screen. The group handlers set it, and the reload, Tab
' and CSV buttons read it to choose a handler or a file name. Pending edits are always saved
' before a group's table is refilled, because the refill replaces the rows in the grid. The spin
' field is shared by the hover handlers and Timer2. It starts, stops and steps an animation on the
' three sync buttons.
Option Strict Off
Option Explicit On
Imports System.Data.Sql
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the third data group (dsGroup3), headed by the User2 caption. It refills the group
    ''' table, binds it to dgData, then builds a table style whose column headers and widths come
    ''' from the rows of dsGroup3Cols. On any exception, the error is reported and the wait cursor
    ''' is cleared.
    ''' </summary>
    Private Sub btnUser2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser2.Click

        Dim gridcolumn1 As DataGridTextBoxColumn
        Dim gridcolumn2 As DataGridTextBoxColumn
        Dim gridcolumn8 As DataGridTextBoxColumn
        Dim gridcolumn4 As DataGridTextBoxColumn
        Dim gridcolumn5 As DataGridTextBoxColumn
        Dim gridcolumn3 As DataGridTextBoxColumn
        Dim gridcolumn6 As DataGridTextBoxColumn
        Dim gridcolumn7 As DataGridTextBoxColumn
        Dim ColumnInfo() As String
        Dim ColumnWidth() As String
        Dim dr As DataRow
        Dim TableStyle As DataGridTableStyle
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Pending edits to the current group are saved before this group's data replaces the
            ' grid's DataSource. If they cannot be saved, the grid stays as it is.
            If Check_For_Changes() AndAlso Not Save_Edits() Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            GroupBox4.Text = "View " & Trim(User2.Text) & " Data Files"
            btnBarcodePlus.BackColor = System.Drawing.Color.Gainsboro
            btnBarcodeQty.BackColor = System.Drawing.Color.Gainsboro
            btnUser1.BackColor = System.Drawing.Color.Gainsboro
            btnUser2.BackColor = System.Drawing.Color.Bisque
            btnUser3.BackColor = System.Drawing.Color.Gainsboro
            ' With ClearBeforeFill set, the fill replaces the table's rows rather than appending
            ' to them. Any unsaved change is therefore lost here, which is why the save check
            ' comes first.
            daGroup3.ClearBeforeFill = True
            daGroup3.Fill(dsGroup3.SFTable)
            dgData.DataSource = dsGroup3.SFTable
            dgData.Refresh()
            dgData.CaptionText = User2.Text
            ' Button7, btnTab and btnCSV read this value to reload the same group or open its
            ' files.
            myGroup = "Group3"
            ' New String(9) gives indexes 0 to 9, and each row's ID is used directly as the index.
            ' An ID outside 0 to 9 throws, which lands in the Catch. Only indexes 1 to 8 are read
            ' below.
            ColumnInfo = New String(9) {}
            ColumnWidth = New String(9) {}
            For Each dr In dsGroup3Cols.SFTable
                ColumnInfo(dr("ID")) = dr("PLUS")
                ' An empty WIDTH gets the default of 100, and so does a DBNull one, since
                ' DBNull.ToString is empty. OrElse skips the numeric compare in that case. Any
                ' other width is scaled by ten: WIDTH 12 gives 120, and WIDTH 0 also falls back to
                ' 100.
                If dr("WIDTH").ToString.Length = 0 OrElse dr("WIDTH") = 0 Then
                    ColumnWidth(dr("ID")) = 100
                Else
                    ColumnWidth(dr("ID")) = dr("WIDTH") * 10
                End If
            Next
            TableStyle = New DataGridTableStyle
            ' A DataGrid applies a table style only when its MappingName matches the name of the
            ' bound table, so this has to match the SFTable being shown.
            TableStyle.MappingName = "SFTable"
            gridcolumn1 = New DataGridTextBoxColumn
            gridcolumn1.MappingName = "PLUS1"
            gridcolumn1.HeaderText = ColumnInfo(1)
            ' ColumnWidth holds strings. Option Strict Off lets the string convert to the Integer
            ' width at run time.
            gridcolumn1.Width = ColumnWidth(1)
            ' Cells holding DBNull show blank instead of the grid's default null text.
            gridcolumn1.NullText = ""
            ' Columns show in the order they are added, PLUS1 through PLUS8.
            TableStyle.GridColumnStyles.Add(gridcolumn1)
            gridcolumn2 = New DataGridTextBoxColumn
            gridcolumn2.MappingName = "PLUS2"
            gridcolumn2.HeaderText = ColumnInfo(2)
            gridcolumn2.Width = ColumnWidth(2)
            gridcolumn2.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn2)
            gridcolumn3 = New DataGridTextBoxColumn
            gridcolumn3.MappingName = "PLUS3"
            gridcolumn3.HeaderText = ColumnInfo(3)
            gridcolumn3.Width = ColumnWidth(3)
            gridcolumn3.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn3)
            gridcolumn4 = New DataGridTextBoxColumn
            gridcolumn4.MappingName = "PLUS4"
            gridcolumn4.HeaderText = ColumnInfo(4)
            gridcolumn4.Width = ColumnWidth(4)
            gridcolumn4.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn4)
            gridcolumn5 = New DataGridTextBoxColumn
            gridcolumn5.MappingName = "PLUS5"
            gridcolumn5.HeaderText = ColumnInfo(5)
            gridcolumn5.Width = ColumnWidth(5)
            gridcolumn5.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn5)
            gridcolumn6 = New DataGridTextBoxColumn
            gridcolumn6.MappingName = "PLUS6"
            gridcolumn6.HeaderText = ColumnInfo(6)
            gridcolumn6.Width = ColumnWidth(6)
            gridcolumn6.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn6)
            gridcolumn7 = New DataGridTextBoxColumn
            gridcolumn7.MappingName = "PLUS7"
            gridcolumn7.HeaderText = ColumnInfo(7)
            gridcolumn7.Width = ColumnWidth(7)
            gridcolumn7.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn7)
            gridcolumn8 = New DataGridTextBoxColumn
            gridcolumn8.MappingName = "PLUS8"
            gridcolumn8.HeaderText = ColumnInfo(8)
            gridcolumn8.Width = ColumnWidth(8)
            gridcolumn8.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn8)
            ' Odd rows are shaded so long lists are easier to read.
            TableStyle.AlternatingBackColor = Color.WhiteSmoke
            ' The previous group's style has the same MappingName. It is cleared first so the new
            ' style is the one that applies.
            Me.dgData.TableStyles.Clear()
            Me.dgData.TableStyles.Add(TableStyle)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            ' The cursor is reset here as well, so a failure does not leave the wait cursor
            ' showing.
            ReportErrors("Main", "btnUser2Click", ex.Message)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shows the fourth data group (dsGroup4), headed by the User3 caption, by the same steps as
    ''' btnUser2_Click. Column headers and widths come from dsGroup4Cols, and myGroup becomes
    ''' Group4.
    ''' </summary>
    Private Sub btnUser3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser3.Click

        Dim gridcolumn1 As DataGridTextBoxColumn
        Dim gridcolumn2 As DataGridTextBoxColumn
        Dim gridcolumn8 As DataGridTextBoxColumn
        Dim gridcolumn4 As DataGridTextBoxColumn
        Dim gridcolumn5 As DataGridTextBoxColumn
        Dim gridcolumn3 As DataGridTextBoxColumn
        Dim gridcolumn6 As DataGridTextBoxColumn
        Dim gridcolumn7 As DataGridTextBoxColumn
        Dim ColumnInfo() As String
        Dim ColumnWidth() As String
        Dim dr As DataRow
        Dim TableStyle As DataGridTableStyle
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Edits are saved before the refill below. If saving fails, the handler leaves the
            ' grid and myGroup unchanged.
            If Check_For_Changes() AndAlso Not Save_Edits() Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            GroupBox4.Text = "View " & Trim(User3.Text) & " Data Files"
            btnBarcodePlus.BackColor = System.Drawing.Color.Gainsboro
            btnBarcodeQty.BackColor = System.Drawing.Color.Gainsboro
            btnUser1.BackColor = System.Drawing.Color.Gainsboro
            btnUser2.BackColor = System.Drawing.Color.Gainsboro
            btnUser3.BackColor = System.Drawing.Color.Bisque
            daGroup4.ClearBeforeFill = True
            daGroup4.Fill(dsGroup4.SFTable)
            dgData.DataSource = dsGroup4.SFTable
            dgData.Refresh()
            dgData.CaptionText = User3.Text
            ' Marks Group4 as the group on screen, for the reload and file buttons.
            myGroup = "Group4"
            ColumnInfo = New String(9) {}
            ColumnWidth = New String(9) {}
            For Each dr In dsGroup4Cols.SFTable
                ColumnInfo(dr("ID")) = dr("PLUS")
                ' As in the Group3 handler, an empty, null or zero width becomes 100, and any
                ' other width is multiplied by ten, for example 8 becomes 80.
                If dr("WIDTH").ToString.Length = 0 OrElse dr("WIDTH") = 0 Then
                    ColumnWidth(dr("ID")) = 100
                Else
                    ColumnWidth(dr("ID")) = dr("WIDTH") * 10
                End If
            Next
            TableStyle = New DataGridTableStyle
            TableStyle.MappingName = "SFTable"
            gridcolumn1 = New DataGridTextBoxColumn
            gridcolumn1.MappingName = "PLUS1"
            gridcolumn1.HeaderText = ColumnInfo(1)
            gridcolumn1.Width = ColumnWidth(1)
            gridcolumn1.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn1)
            gridcolumn2 = New DataGridTextBoxColumn
            gridcolumn2.MappingName = "PLUS2"
            gridcolumn2.HeaderText = ColumnInfo(2)
            gridcolumn2.Width = ColumnWidth(2)
            gridcolumn2.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn2)
            gridcolumn3 = New DataGridTextBoxColumn
            gridcolumn3.MappingName = "PLUS3"
            gridcolumn3.HeaderText = ColumnInfo(3)
            gridcolumn3.Width = ColumnWidth(3)
            gridcolumn3.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn3)
            gridcolumn4 = New DataGridTextBoxColumn
            gridcolumn4.MappingName = "PLUS4"
            gridcolumn4.HeaderText = ColumnInfo(4)
            gridcolumn4.Width = ColumnWidth(4)
            gridcolumn4.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn4)
            gridcolumn5 = New DataGridTextBoxColumn
            gridcolumn5.MappingName = "PLUS5"
            gridcolumn5.HeaderText = ColumnInfo(5)
            gridcolumn5.Width = ColumnWidth(5)
            gridcolumn5.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn5)
            gridcolumn6 = New DataGridTextBoxColumn
            gridcolumn6.MappingName = "PLUS6"
            gridcolumn6.HeaderText = ColumnInfo(6)
            gridcolumn6.Width = ColumnWidth(6)
            gridcolumn6.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn6)
            gridcolumn7 = New DataGridTextBoxColumn
            gridcolumn7.MappingName = "PLUS7"
            gridcolumn7.HeaderText = ColumnInfo(7)
            gridcolumn7.Width = ColumnWidth(7)
            gridcolumn7.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn7)
            gridcolumn8 = New DataGridTextBoxColumn
            gridcolumn8.MappingName = "PLUS8"
            gridcolumn8.HeaderText = ColumnInfo(8)
            gridcolumn8.Width = ColumnWidth(8)
            gridcolumn8.NullText = ""
            TableStyle.GridColumnStyles.Add(gridcolumn8)
            TableStyle.AlternatingBackColor = Color.WhiteSmoke
            ' The style left by the previous group is removed before this one is added.
            Me.dgData.TableStyles.Clear()
            Me.dgData.TableStyles.Add(TableStyle)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            ReportErrors("Main", "btnUser3click", ex.Message)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Button7 writes the edits first and then re-runs the handler for the group on screen, so the
    ''' grid reloads from the saved tables. Any myGroup value other than Group1 to Group4, including
    ''' an empty one, reloads the Barcode-QTY view. If the save fails, the grid keeps the edits.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The reload runs only when every adapter update and the file rebuild succeeded.
        If Not Save_Edits() Then Exit Sub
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
                ' An unset myGroup compares like an empty string, so it also lands here.
                btnBarcodeQty_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' All five adapters are updated in this order, and the data files are rebuilt only after every
    ''' update has succeeded. If one Update throws, the later adapters are not updated and makefiles
    ''' is not called. The user still sees the error box, and False tells the caller to keep the
    ''' edits on screen rather than refill the tables.
    ''' </summary>
    Private Function Save_Edits() As Boolean
        Try
            ' The barcode dataset is updated as a whole, while each group adapter updates only its
            ' own SFTable.
            BarcodeAdapter1.Update(Barcode_Dataset1)
            daGroup1.Update(dsGroup1.SFTable)
            daGroup2.Update(dsGroup2.SFTable)
            daGroup3.Update(dsGroup3.SFTable)
            daGroup4.Update(dsGroup4.SFTable)
            ' The data files are written from the tables just saved, so they reflect the committed
            ' edits.
            makefiles()
            MsgBox("Changes saved.  New datafiles have been created")
            Return True
        Catch ex As Exception
            ' The message box shows the full exception text, while the logged report keeps only
            ' the message.
            MsgBox("Error saving." & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical, "Barcode+")
            ReportErrors("Main", "SAVE_edits", ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lets the user choose the data folder. The choice is stored in My.Settings.MyPath and shown
    ''' in the label, and the directory list then follows the stored path.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            ' The dialog opens at the folder currently stored, not at a default location.
            FolderBrowserDialog1.SelectedPath = My.Settings.MyPath
            Dim dr As System.Windows.Forms.DialogResult = FolderBrowserDialog1.ShowDialog()
            If dr = System.Windows.Forms.DialogResult.OK Then
                My.Settings.MyPath = FolderBrowserDialog1.SelectedPath
                lblConfigPath.Text = My.Settings.MyPath
            End If
            ' This runs even when the dialog is cancelled, so the list is re-synced to the stored
            ' path either way.
            DirListBox1.Path = My.Settings.MyPath
        Catch ex As Exception
            ReportErrors("Main", "Button1_click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the tab-delimited export for the group on screen. The file name is built the same way
    ''' the group handlers choose captions: Group1 uses Plus, Group2 User1, Group3 User2, Group4
    ''' User3, and anything else uses Barcode-QTY. For example, Group3 with a User2 caption of "
    ''' Fruit " opens MyPath\Fruit.txt.
    ''' </summary>
    Private Sub btnTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTab.Click
        ' filePath starts empty, so the message still builds if the failure happens before the
        ' path is set.
        Dim filePath As String = ""
        Dim FileName As String
        If myGroup = "Group1" Then FileName = Trim(Plus.Text)
        If myGroup = "Group2" Then FileName = Trim(User1.Text)
        If myGroup = "Group3" Then FileName = Trim(User2.Text)
        If myGroup = "Group4" Then FileName = Trim(User3.Text)
        ' This also covers an unset myGroup, since Nothing compares as an empty string and matches
        ' none of the four names.
        If myGroup <> "Group1" And myGroup <> "Group2" And myGroup <> "Group3" And myGroup <> "Group4" Then FileName = "Barcode-QTY"
        Try
            filePath = My.Settings.MyPath & "\" & FileName & ".txt"
            ' Process.Start opens the file with the program associated with .txt. Any failure,
            ' including a missing file, goes to the Catch below and is shown as absent data.
            Process.Start(filePath)
        Catch
            MsgBox("No data to view." & vbNewLine & vbNewLine & "[" _
            & filePath & "]" & " is not present." & vbNewLine & vbNewLine & "Have you downloaded the scanner data? Is Create Tab File checked?", MsgBoxStyle.Information, "Barcode+")

        End Try
    End Sub

    ''' <summary>
    ''' Opens the CSV export for the group on screen. The name is chosen the same way as in
    ''' btnTab_Click, with a .csv extension.
    ''' </summary>
    Private Sub btnCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCSV.Click

        Dim filePath As String = ""
        Dim FileName As String
        If myGroup = "Group1" Then FileName = Trim(Plus.Text)
        If myGroup = "Group2" Then FileName = Trim(User1.Text)
        If myGroup = "Group3" Then FileName = Trim(User2.Text)
        If myGroup = "Group4" Then FileName = Trim(User3.Text)
        If myGroup <> "Group1" And myGroup <> "Group2" And myGroup <> "Group3" And myGroup <> "Group4" Then FileName = "Barcode-QTY"
        Try
            ' Built inside the Try, so the message below still shows the path tried if
            ' Process.Start fails.
            filePath = My.Settings.MyPath & "\" & FileName & ".csv"
            Process.Start(filePath)
        Catch
            MsgBox("No data to view." & vbNewLine & vbNewLine & "[" _
            & filePath & "]" & " is not present." & vbNewLine & vbNewLine & "Have you downloaded the scanner data? Is Create CSV file checked?", MsgBoxStyle.Information, "Barcode+")
        End Try

    End Sub

    ''' <summary>
    ''' Starts the InstallPalmFiles program from the application folder. A failure to start it is
    ''' reported, not thrown.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start(Application.StartupPath & "\InstallPalmFiles.exe")
        Catch ex As Exception
            ReportErrors("Main", "MenuItem2_click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the setup program in the CE Install Files subfolder of the application folder. Errors
    ''' are reported the same way.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start(Application.StartupPath & "\CE Install Files\Barcode+ PPC Setup.exe")
        Catch ex As Exception
            ReportErrors("Main", "MenuItem4_click", ex.Message)
        End Try
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Me.Close()
    End Sub



    ''' <summary>
    ''' Shows the first lit frame and sets spin to top, which makes Timer2 start cycling the frames
    ''' on its next tick.
    ''' </summary>
    Private Sub GetTables_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles GetTables.MouseHover
        Try
            GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_OnA.gif")
            spin = "top"
        Catch ex As Exception
            ReportErrors("Main", "GetTables_MouseHover", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the unlit image. Setting spin to off matches no branch in Timer2_Elapsed, so the
    ''' animation stops.
    ''' </summary>
    Private Sub GetTables_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles GetTables.MouseLeave
        Try
            GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_Off.gif")
            spin = "off"
        Catch ex As Exception
            ReportErrors("Main", "GetTables_MouseLeave", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts the same animation from the small send button. Timer2 drives all three buttons
    ''' together.
    ''' </summary>
    Private Sub SendTables_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles SendTables.MouseHover
        Try
            SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnA.gif")
            spin = "top"
        Catch ex As Exception
            ReportErrors("Main", "SendTables_MouseHover", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stops the animation and shows the unlit small image.
    ''' </summary>
    Private Sub SendTables_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SendTables.MouseLeave
        Try
            SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_Off.gif")
            spin = "off"
        Catch ex As Exception
            ReportErrors("Main", "SendTables_MouseLeave", ex.Message)
        End Try
    End Sub
    Private Sub SendTables2_ContextMenuChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SendTables2.ContextMenuChanged
    End Sub
    ''' <summary>
    ''' Same behaviour as SendTables_MouseHover, for the second send button.
    ''' </summary>
    Private Sub SendTables2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles SendTables2.MouseHover
        Try
            SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnA.gif")
            spin = "top"
        Catch ex As Exception
            ReportErrors("Main", "SendTables2_MouseHover", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stops the animation and restores the unlit image on the second send button.
    ''' </summary>
    Private Sub SendTables2_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SendTables2.MouseLeave
        Try
            SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_Off.gif")
            spin = "off"
        Catch ex As Exception
            ReportErrors("Main", "SendTables2_MouseLeave", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Steps a frame cycle on each tick. Each state loads one frame into all three buttons and
    ''' moves to the next state: top shows frame A and moves to 1, 1 shows B and moves to 2, and so
    ''' on, until 7 shows H and moves back to top. That makes eight frames per cycle. Any other spin
    ''' value, such as off, leaves the images alone.
    ''' </summary>
    Private Sub Timer2_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer2.Elapsed
        Try
            If spin = "top" Then
                GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_OnA.gif")
                SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnA.gif")
                SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnA.gif")
                spin = "1"
            ElseIf spin = "1" Then
                GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_OnB.gif")
                SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnB.gif")
                SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnB.gif")
                spin = "2"
            ElseIf spin = "2" Then
                GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_OnC.gif")
                SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnC.gif")
                SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnC.gif")
                spin = "3"
            ElseIf spin = "3" Then
                GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_OnD.gif")
                SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnD.gif")
                SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnD.gif")
                spin = "4"
            ElseIf spin = "4" Then
                GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_OnE.gif")
                SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnE.gif")
                SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnE.gif")
                spin = "5"
            ElseIf spin = "5" Then
                GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_OnF.gif")
                SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnF.gif")
                SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnF.gif")
                spin = "6"
            ElseIf spin = "6" Then
                GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_OnG.gif")
                SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnG.gif")
                SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnG.gif")
                spin = "7"
            ElseIf spin = "7" Then
                GetTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Large_OnH.gif")
                SendTables.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnH.gif")
                SendTables2.Image = Image.FromFile(Application.StartupPath & "/Images/Synch_Small_OnH.gif")
                ' Returning to top restarts the cycle at frame A on the next tick.
                spin = "top"
            End If
        Catch ex As Exception
            ReportErrors("Main", "Timer2_Elapsed", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws each tab header. It fills the tab's bounds with the page's BackColor and centres the
    ''' page text in the page's ForeColor, so each tab header follows its page's colours.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim g As Graphics = e.Graphics
        Dim bgBrush As Brush
        Dim tp As TabPage = TabControl1.TabPages(e.Index)
        Dim sf As New StringFormat
        Dim headerText As String
        ' The text rectangle starts 2 pixels lower and is 2 pixels shorter, which moves the
        ' centred caption down slightly within the tab.
        Dim textBounds As New RectangleF(e.Bounds.X, e.Bounds.Y + 2, e.Bounds.Width, e.Bounds.Height - 2)
        Try
            sf.Alignment = StringAlignment.Center
            headerText = tp.Text
            bgBrush = New SolidBrush(tp.BackColor)
            g.FillRectangle(bgBrush, e.Bounds)
            ' Each brush is disposed before the variable is reused, so neither GDI brush is left
            ' undisposed.
            bgBrush.Dispose()
            bgBrush = New SolidBrush(tp.ForeColor)
            g.DrawString(headerText, TabControl1.Font, bgBrush, textBounds, sf)
            bgBrush.Dispose()
            sf.Dispose()
        Catch ex As Exception
            ReportErrors("Main", "", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text after the last backslash. Each pass moves StartPos past the next backslash,
    ''' and when none is left the rest of the string is taken. For "C:\Data\Scan.txt" (16
    ''' characters), backslashes at 3 and 8 move StartPos to 9, and Mid(path, 9, 8) gives
    ''' "Scan.txt". A path with no backslash comes back whole. A path ending in a backslash gives
    ''' "", because InStr and Mid both return nothing past the end.
    ''' </summary>
    Private Function GetFileName(ByRef FilePath As String) As String
        Dim PathLength As Integer
        Dim StartPos As Integer
        Dim SlashPos As Integer
        Dim Result As String = ""
        StartPos = 1
        SlashPos = 1
        PathLength = Len(FilePath)
        ' SlashPos starts at 1 only so the loop runs at least once. The loop ends when InStr finds
        ' no further backslash.
        Do While SlashPos > 0
            SlashPos = InStr(StartPos, FilePath, "\", CompareMethod.Binary)
            If SlashPos = 0 Then
                Result = Mid(FilePath, StartPos, PathLength - StartPos + 1)
            Else
                StartPos = SlashPos + 1
            End If
        Loop
        GetFileName = Result
    End Function

    ''' <summary>
    ''' Returns everything up to and including the last backslash, using the same scan as
    ''' GetFileName. For "C:\Data\Scan.txt", StartPos ends at 9 and Left(path, 8) gives "C:\Data\".
    ''' With no backslash, StartPos stays 1 and the result is "".
    ''' </summary>
    Private Function GetFilePath(ByRef FilePath As String) As String
        Dim PathLength As Integer
        Dim StartPos As Integer
        Dim SlashPos As Integer
        Dim Result As String = ""
        StartPos = 1
        SlashPos = 1
        PathLength = Len(FilePath)
        Do While SlashPos > 0
            SlashPos = InStr(StartPos, FilePath, "\", CompareMethod.Binary)
            If SlashPos = 0 Then
                Result = Strings.Left(FilePath, StartPos - 1)
            Else
                StartPos = SlashPos + 1
            End If
        Loop
        GetFilePath = Result
    End Function
End Class
