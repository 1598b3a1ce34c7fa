' Copies five database files into MyFileFolder, then optionally writes text exports of the same
' data to the folder in My.Settings.MyPath. The CSV block and the tab block each refill the
' barcode-quantity dataset and the four group datasets (dsGroup1 to dsGroup4) from their adapters,
' and write one file per dataset: a fixed-name Barcode-QTY file plus four files named after the
' Plus, User1, User2 and User3 controls. Each export deletes its old file first and, if the delete
' fails, skips only that file. The blocks share the running line buffer and value counter, which
' are reset before each file. Any other exception ends the method through ReportErrors.
#Region "Imports"

Imports System.IO

#End Region

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form


#Region "Create Import Files"
    ''' <summary>
    ''' Steps run in a fixed order: the five .MDB copies always run, the CSV block runs only when
    ''' chkCSV is checked, and the tab block runs only when chkTAB is checked. The two blocks do not
    ''' depend on each other, so either or both can run.
    ''' </summary>
    Public Sub makefiles()
        ' Only the file deletes have their own handlers. A failing copy, fill or writer creation
        ' jumps straight to the Catch at the end, and nothing after that step runs.
        Try
            ' ########################################################################
            ' ########### Create the system barcode files
            Dim copyName As String = "BarcodeQty"
            ' The quantity database is copied under the fixed name BarcodeQty. The overwrite flag
            ' True lets repeated runs replace the earlier copy instead of throwing.
            File.Copy(strBarcode, MyFileFolder & RemoveFunkyChars(copyName) & ".MDB", True)
            ' The other four copies are named from trimmed button captions, so renaming a button
            ' changes the copy's file name. Two buttons with the same caption resolve to the same
            ' path, and the later copy overwrites the earlier one.
            copyName = Trim(btnBarcodePlus.Text)
            File.Copy(strBarcodePlus, MyFileFolder & RemoveFunkyChars(copyName) & ".MDB", True)
            copyName = Trim(btnUser1.Text)
            File.Copy(strUser1, MyFileFolder & RemoveFunkyChars(copyName) & ".MDB", True)
            copyName = Trim(btnUser2.Text)
            File.Copy(strUser2, MyFileFolder & RemoveFunkyChars(copyName) & ".MDB", True)
            copyName = Trim(btnUser3.Text)
            File.Copy(strUser3, MyFileFolder & RemoveFunkyChars(copyName) & ".MDB", True)

            ' ##############################################################
            ' ################ EXPORT BARCODE                   ############
            ' ##############################################################
            If chkCSV.Checked Then
                ' iCount is the 1-based position of the next value on the current line and decides
                ' whether a separator follows it. It is not used while Barcode-QTY is written; it
                ' only matters from the group files onward.
                Dim iCount As Integer
                Dim StrExport As String = ""

                ' Clearing before Fill keeps rows from an earlier run from staying in the table
                ' alongside the freshly loaded ones. Clear empties every table in the dataset, not
                ' just SFTable.
                Barcode_Dataset1.Clear()
                BarcodeAdapter1.Fill(Barcode_Dataset1.SFTable)
                ' This file is rebuilt from scratch on every run. It never gets a header line,
                ' whatever CreateHeaders says.
                Dim fname As String = My.Settings.MyPath & "\Barcode-QTY.csv"

                ' The old file is deleted first. If it is locked, the user is told, this one file
                ' keeps its previous contents, and control jumps past the writer so the group
                ' files are still exported.
                If System.IO.File.Exists(fname) = True Then
                    Try
                        System.IO.File.Delete(fname)
                    Catch ex As Exception
                        MsgBox("Unable to open: " & fname & " File may be in use.")
                        GoTo SkipBarcodeCSV
                    End Try
                End If
                ' The file was just deleted, so the writer always starts from an empty file.
                Dim sw5 As StreamWriter = New StreamWriter(fname)
                ' The loop visits every table in the dataset, but only SFTable was refilled after
                ' Clear, so in practice only SFTable rows are written.
                For Each dt As DataTable In Barcode_Dataset1.Tables

                    For Each dr As DataRow In dt.Rows
                        StrExport = dr("ITEMNUMBER") & "," & dr("QTY")
                        sw5.WriteLine(StrExport)
                    Next
                Next

                sw5.Close()
' This label is reached both after a normal write and from the GoTo, so the resets below put both
' paths in the same state before the Plus file starts.
SkipBarcodeCSV:
                StrExport = ""
                iCount = 1
                ' #################################################################
                ' #################### Barcode Plus File
                ' #################################################################
                dsGroup1.Clear()
                daGroup1.Fill(dsGroup1.SFTable)

                ' The export name comes from the trimmed text of Plus, not from the btnBarcodePlus
                ' caption used for the .MDB copy, so the two names can differ.
                fname = My.Settings.MyPath & "\" & Trim(Plus.Text) & ".csv"

                If System.IO.File.Exists(fname) = True Then
                    Try
                        System.IO.File.Delete(fname)
                    Catch ex As Exception
                        MsgBox("Unable to open: " & fname & " File may be in use.")
                        GoTo Skip1
                    End Try
                End If
                Dim sw As StreamWriter
                sw = New StreamWriter(fname)
                ' When CreateHeaders is set, the header line is built from the rows of a separate
                ' column-definition table. Each row's PLUS field supplies one heading, so the
                ' heading count equals that table's row count, not the data table's column count.
                If My.Settings.CreateHeaders Then
                    dsGroup1Cols.Clear()
                    daGroup1Cols.Fill(dsGroup1Cols.SFTable)
                    For Each dr1 As DataRow In dsGroup1Cols.SFTable
                        ' A comma follows every value except the eighth. Eight headings give
                        ' A,B,C,D,E,F,G,H; five give A,B,C,D,E, with a trailing comma; a ninth and
                        ' tenth heading are written as HI,J, after the seventh comma.
                        If iCount = 8 Then
                            StrExport = StrExport & dr1.Item("PLUS")
                        Else
                            StrExport = StrExport & dr1.Item("PLUS") & ","
                        End If
                        iCount += 1
                    Next
                    ' The header is flushed as one line, and the buffer and counter are reset so
                    ' the first data row starts at position 1.
                    sw.WriteLine(StrExport)
                    StrExport = ""
                    iCount = 1
                End If

                ' Data rows use the columns of the filled table itself, in column order, so the
                ' field order follows the table's schema.
                For Each dt As DataTable In dsGroup1.Tables
                    For Each dr As DataRow In dt.Rows
                        For Each dc As DataColumn In dt.Columns
                            ' The id column is left out of the line and is not counted, so iCount
                            ' = 8 refers to the eighth non-id column wherever id sits.
                            If dc.ColumnName <> "id" Then
                                If iCount = 8 Then
                                    ' Same eight-value rule as the header: with eight non-id
                                    ' columns, each data line ends without a trailing comma and
                                    ' lines up with an eight-heading header.
                                    StrExport = StrExport & dr.Item(dc)
                                Else
                                    StrExport = StrExport & dr.Item(dc) & ","
                                End If
                                iCount += 1
                            End If
                        Next
                        ' One line is written per row after all its columns are appended. The
                        ' reset is needed because StrExport and iCount carry over to the next row
                        ' otherwise.
                        sw.WriteLine(StrExport)
                        StrExport = ""
                        iCount = 1
                    Next
                Next
                sw.Close()
' Reached after a normal write or when the old Plus file could not be deleted. Either way, the
' User1 export starts from freshly reset state below.
Skip1:
                ' #################################################################
                ' #################### User1 File
                ' #################################################################
                StrExport = ""
                iCount = 1
                dsGroup2.Clear()
                ' The User1 export repeats the Plus pattern with dsGroup2, daGroup2 and the
                ' dsGroup2Cols header table. Any change to the separator or id rule has to be made
                ' in every one of these copies to keep the files consistent.
                daGroup2.Fill(dsGroup2.SFTable)

                ' The name comes from the trimmed text of User1. If User1 and Plus hold the same
                ' text, this file replaces the Plus file written just before.
                fname = My.Settings.MyPath & "\" & Trim(User1.Text) & ".csv"

                If System.IO.File.Exists(fname) = True Then
                    Try
                        System.IO.File.Delete(fname)
                    Catch ex As Exception
                        MsgBox("Unable to open: " & fname & " File may be in use.")
                        GoTo Skip2
                    End Try
                End If
                Dim sw1 As StreamWriter
                sw1 = New StreamWriter(fname)
                If My.Settings.CreateHeaders Then
                    dsGroup2Cols.Clear()
                    daGroup2Cols.Fill(dsGroup2Cols.SFTable)
                    ' The User1 header comes from daGroup2Cols. Its row count and the non-id
                    ' column count of dsGroup2 are independent, so header and data widths can
                    ' differ.
                    For Each dr1 As DataRow In dsGroup2Cols.SFTable
                        If iCount = 8 Then
                            StrExport = StrExport & dr1.Item("PLUS")
                        Else
                            StrExport = StrExport & dr1.Item("PLUS") & ","
                        End If
                        iCount += 1
                    Next
                    sw1.WriteLine(StrExport)
                    StrExport = ""
                    iCount = 1
                End If
                For Each dt As DataTable In dsGroup2.Tables
                    For Each dr As DataRow In dt.Rows
                        For Each dc As DataColumn In dt.Columns
                            If dc.ColumnName <> "id" Then
                                If iCount = 8 Then
                                    StrExport = StrExport & dr.Item(dc)
                                Else
                                    StrExport = StrExport & dr.Item(dc) & ","
                                End If
                                iCount += 1
                            End If
                        Next
                        sw1.WriteLine(StrExport)
                        StrExport = ""
                        iCount = 1
                    Next
                Next
                sw1.Close()
' Skip2 is where a failed User1 delete lands. The User2 export then resets the buffer and counter
' itself.
Skip2:
                ' #################################################################
                ' #################### User2 File
                ' #################################################################
                StrExport = ""
                iCount = 1
                dsGroup3.Clear()
                ' The User2 export uses dsGroup3 and daGroup3 for data and dsGroup3Cols for
                ' headings, with the same separator and id rules.
                daGroup3.Fill(dsGroup3.SFTable)

                fname = My.Settings.MyPath & "\" & Trim(User2.Text) & ".csv"

                If System.IO.File.Exists(fname) = True Then
                    Try
                        System.IO.File.Delete(fname)
                    Catch ex As Exception
                        MsgBox("Unable to open: " & fname & " File may be in use.")
                        GoTo Skip3
                    End Try
                End If
                Dim sw2 As StreamWriter
                sw2 = New StreamWriter(fname)
                If My.Settings.CreateHeaders Then
                    dsGroup3Cols.Clear()
                    daGroup3Cols.Fill(dsGroup3Cols.SFTable)
                    For Each dr1 As DataRow In dsGroup3Cols.SFTable
                        If iCount = 8 Then
                            StrExport = StrExport & dr1.Item("PLUS")
                        Else
                            StrExport = StrExport & dr1.Item("PLUS") & ","
                        End If
                        iCount += 1
                    Next
                    sw2.WriteLine(StrExport)
                    StrExport = ""
                    iCount = 1
                End If
                ' Data loop for User2. Each row of dsGroup3.SFTable yields one line, and the id
                ' column is skipped.
                For Each dt As DataTable In dsGroup3.Tables
                    For Each dr As DataRow In dt.Rows
                        For Each dc As DataColumn In dt.Columns
                            If dc.ColumnName <> "id" Then
                                If iCount = 8 Then
                                    StrExport = StrExport & dr.Item(dc)
                                Else
                                    StrExport = StrExport & dr.Item(dc) & ","
                                End If
                                iCount += 1
                            End If
                        Next
                        sw2.WriteLine(StrExport)
                        StrExport = ""
                        iCount = 1
                    Next
                Next
                sw2.Close()
' Skip3 is where a failed User2 delete lands. The User3 export follows.
Skip3:
                ' #################################################################
                ' #################### User3 File
                ' #################################################################
                StrExport = ""
                iCount = 1
                dsGroup4.Clear()
                ' The User3 export uses dsGroup4, daGroup4 and dsGroup4Cols. It is the last CSV
                ' file written.
                daGroup4.Fill(dsGroup4.SFTable)

                fname = My.Settings.MyPath & "\" & Trim(User3.Text) & ".csv"

                If System.IO.File.Exists(fname) = True Then
                    Try
                        System.IO.File.Delete(fname)
                    Catch ex As Exception
                        MsgBox("Unable to open: " & fname & " File may be in use.")
                        GoTo Skip4
                    End Try
                End If
                Dim sw3 As StreamWriter
                sw3 = New StreamWriter(fname)
                If My.Settings.CreateHeaders Then
                    dsGroup4Cols.Clear()
                    daGroup4Cols.Fill(dsGroup4Cols.SFTable)
                    For Each dr1 As DataRow In dsGroup4Cols.SFTable
                        If iCount = 8 Then
                            StrExport = StrExport & dr1.Item("PLUS")
                        Else
                            StrExport = StrExport & dr1.Item("PLUS") & ","
                        End If
                        iCount += 1
                    Next
                    sw3.WriteLine(StrExport)
                    StrExport = ""
                    iCount = 1
                End If
                ' Data loop for User3, with the same eight-value separator rule as the earlier
                ' files.
                For Each dt As DataTable In dsGroup4.Tables
                    For Each dr As DataRow In dt.Rows
                        For Each dc As DataColumn In dt.Columns
                            If dc.ColumnName <> "id" Then
                                If iCount = 8 Then
                                    StrExport = StrExport & dr.Item(dc)
                                Else
                                    StrExport = StrExport & dr.Item(dc) & ","
                                End If
                                iCount += 1
                            End If
                        Next
                        sw3.WriteLine(StrExport)
                        StrExport = ""
                        iCount = 1
                    Next
                Next
                sw3.Close()
' After Skip4 the CSV block is done. The tab block below still depends only on chkTAB.
Skip4:
            End If


            ' ######################################################
            ' ################ EXPORT TAB
            ' ######################################################
            If chkTAB.Checked = False Then Exit Sub

            ' Reached only when chkTAB is checked. The tab counter and buffer play the same roles
            ' as iCount and StrExport, in separate variables.
            Dim iCountTab As Integer
            Dim StrExportTab As String = ""

            ' The data is read from the database again rather than reusing the rows loaded for the
            ' CSV block, so the tab files reflect the database at this moment.
            Barcode_Dataset1.Clear()
            BarcodeAdapter1.Fill(Barcode_Dataset1.SFTable)
            ' The same base name as the CSV export with a .txt extension, so both formats can sit
            ' side by side in MyPath.
            Dim fnameTab As String = My.Settings.MyPath & "\Barcode-QTY.txt"

            If System.IO.File.Exists(fnameTab) = True Then
                Try
                    System.IO.File.Delete(fnameTab)
                Catch ex As Exception
                    MsgBox("Unable to open: " & fnameTab & " File may be in use.")
                    GoTo SkipBarcodeTAB
                End Try
            End If
            Dim sw5Tab As StreamWriter = New StreamWriter(fnameTab)
            For Each dt As DataTable In Barcode_Dataset1.Tables

                For Each dr As DataRow In dt.Rows
                    ' Item 12345 with quantity 3 gives 12345, a tab, then 3. There is no header
                    ' line, as in the CSV version.
                    StrExportTab = dr("ITEMNUMBER") & vbTab & dr("QTY")
                    sw5Tab.WriteLine(StrExportTab)
                Next
            Next

            sw5Tab.Close()
' The label is shared by the normal path and the skip path, so the resets apply in both cases.
SkipBarcodeTAB:
            StrExportTab = ""
            iCountTab = 1
            ' #################################################################
            ' #################### Barcode Plus File
            ' #################################################################
            dsGroup1.Clear()
            daGroup1.Fill(dsGroup1.SFTable)

            ' Named from the trimmed Plus text with .txt. A failed delete skips only this file.
            fnameTab = My.Settings.MyPath & "\" & Trim(Plus.Text) & ".txt"

            If System.IO.File.Exists(fnameTab) = True Then
                Try
                    System.IO.File.Delete(fnameTab)
                Catch ex As Exception
                    MsgBox("Unable to open: " & fnameTab & " File may be in use.")
                    GoTo Skip1Tab
                End Try
            End If
            Dim swTab As StreamWriter
            swTab = New StreamWriter(fnameTab)
            If My.Settings.CreateHeaders Then
                dsGroup1Cols.Clear()
                daGroup1Cols.Fill(dsGroup1Cols.SFTable)
                For Each dr1 As DataRow In dsGroup1Cols.SFTable
                    ' The eighth value gets no following tab, the same rule as the CSV header:
                    ' eight headings give seven tabs and no trailing tab.
                    If iCountTab = 8 Then
                        StrExportTab = StrExportTab & dr1.Item("PLUS")
                    Else
                        StrExportTab = StrExportTab & dr1.Item("PLUS") & vbTab
                    End If
                    iCountTab += 1
                Next
                swTab.WriteLine(StrExportTab)
                StrExportTab = ""
                iCountTab = 1
            End If

            For Each dt As DataTable In dsGroup1.Tables
                For Each dr As DataRow In dt.Rows
                    For Each dc As DataColumn In dt.Columns
                        ' The id column is excluded and not counted, as in the CSV data loop.
                        If dc.ColumnName <> "id" Then
                            If iCountTab = 8 Then
                                StrExportTab = StrExportTab & dr.Item(dc)
                            Else
                                StrExportTab = StrExportTab & dr.Item(dc) & vbTab
                            End If
                            iCountTab += 1
                        End If
                    Next
                    ' One line per row, followed by the reset so the next row starts at position
                    ' 1.
                    swTab.WriteLine(StrExportTab)
                    StrExportTab = ""
                    iCountTab = 1
                Next
            Next
            swTab.Close()
' A failed Plus delete lands here, and the User1 tab export continues from reset state.
Skip1Tab:
            ' #################################################################
            ' #################### User1 File
            ' #################################################################
            StrExportTab = ""
            iCountTab = 1
            dsGroup2.Clear()
            ' The User1 tab export refills dsGroup2 from daGroup2 and follows the same header and
            ' data steps as the Plus tab file.
            daGroup2.Fill(dsGroup2.SFTable)

            fnameTab = My.Settings.MyPath & "\" & Trim(User1.Text) & ".txt"

            If System.IO.File.Exists(fnameTab) = True Then
                Try
                    System.IO.File.Delete(fnameTab)
                Catch ex As Exception
                    MsgBox("Unable to open: " & fnameTab & " File may be in use.")
                    GoTo Skip2Tab
                End Try
            End If
            Dim sw1Tab As StreamWriter
            sw1Tab = New StreamWriter(fnameTab)
            If My.Settings.CreateHeaders Then
                dsGroup2Cols.Clear()
                daGroup2Cols.Fill(dsGroup2Cols.SFTable)
                For Each dr1 As DataRow In dsGroup2Cols.SFTable
                    If iCountTab = 8 Then
                        StrExportTab = StrExportTab & dr1.Item("PLUS")
                    Else
                        StrExportTab = StrExportTab & dr1.Item("PLUS") & vbTab
                    End If
                    iCountTab += 1
                Next
                sw1Tab.WriteLine(StrExportTab)
                StrExportTab = ""
                iCountTab = 1
            End If
            ' Data loop for User1. Values are tab-separated and written unquoted.
            For Each dt As DataTable In dsGroup2.Tables
                For Each dr As DataRow In dt.Rows
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "id" Then
                            If iCountTab = 8 Then
                                StrExportTab = StrExportTab & dr.Item(dc)
                            Else
                                StrExportTab = StrExportTab & dr.Item(dc) & vbTab
                            End If
                            iCountTab += 1
                        End If
                    Next
                    sw1Tab.WriteLine(StrExportTab)
                    StrExportTab = ""
                    iCountTab = 1
                Next
            Next
            sw1Tab.Close()
Skip2Tab:
            ' #################################################################
            ' #################### User2 File
            ' #################################################################
            StrExportTab = ""
            iCountTab = 1
            dsGroup3.Clear()
            ' The User2 tab export uses dsGroup3, daGroup3 and dsGroup3Cols, with the same rules.
            daGroup3.Fill(dsGroup3.SFTable)

            fnameTab = My.Settings.MyPath & "\" & Trim(User2.Text) & ".txt"

            If System.IO.File.Exists(fnameTab) = True Then
                Try
                    System.IO.File.Delete(fnameTab)
                Catch ex As Exception
                    MsgBox("Unable to open: " & fnameTab & " File may be in use.")
                    GoTo Skip3Tab
                End Try
            End If
            Dim sw2Tab As StreamWriter
            sw2Tab = New StreamWriter(fnameTab)
            If My.Settings.CreateHeaders Then
                dsGroup3Cols.Clear()
                daGroup3Cols.Fill(dsGroup3Cols.SFTable)
                For Each dr1 As DataRow In dsGroup3Cols.SFTable
                    If iCountTab = 8 Then
                        StrExportTab = StrExportTab & dr1.Item("PLUS")
                    Else
                        StrExportTab = StrExportTab & dr1.Item("PLUS") & vbTab
                    End If
                    iCountTab += 1
                Next
                sw2Tab.WriteLine(StrExportTab)
                StrExportTab = ""
                iCountTab = 1
            End If
            ' Data loop for User2. The eighth non-id value ends the tab sequence.
            For Each dt As DataTable In dsGroup3.Tables
                For Each dr As DataRow In dt.Rows
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "id" Then
                            If iCountTab = 8 Then
                                StrExportTab = StrExportTab & dr.Item(dc)
                            Else
                                StrExportTab = StrExportTab & dr.Item(dc) & vbTab
                            End If
                            iCountTab += 1
                        End If
                    Next
                    sw2Tab.WriteLine(StrExportTab)
                    StrExportTab = ""
                    iCountTab = 1
                Next
            Next
            sw2Tab.Close()
Skip3Tab:
            ' #################################################################
            ' #################### User3 File
            ' #################################################################
            StrExportTab = ""
            iCountTab = 1
            dsGroup4.Clear()
            ' The User3 tab export uses dsGroup4, daGroup4 and dsGroup4Cols. It is the last file
            ' the method writes.
            daGroup4.Fill(dsGroup4.SFTable)

            fnameTab = My.Settings.MyPath & "\" & Trim(User3.Text) & ".txt"

            If System.IO.File.Exists(fnameTab) = True Then
                Try
                    System.IO.File.Delete(fnameTab)
                Catch ex As Exception
                    MsgBox("Unable to open: " & fnameTab & " File may be in use.")
                    GoTo Skip4Tab
                End Try
            End If
            Dim sw3Tab As StreamWriter
            sw3Tab = New StreamWriter(fnameTab)
            If My.Settings.CreateHeaders Then
                dsGroup4Cols.Clear()
                daGroup4Cols.Fill(dsGroup4Cols.SFTable)
                For Each dr1 As DataRow In dsGroup4Cols.SFTable
                    If iCountTab = 8 Then
                        StrExportTab = StrExportTab & dr1.Item("PLUS")
                    Else
                        StrExportTab = StrExportTab & dr1.Item("PLUS") & vbTab
                    End If
                    iCountTab += 1
                Next
                sw3Tab.WriteLine(StrExportTab)
                StrExportTab = ""
                iCountTab = 1
            End If
            ' Data loop for User3. The reset after each row keeps lines independent.
            For Each dt As DataTable In dsGroup4.Tables
                For Each dr As DataRow In dt.Rows
                    For Each dc As DataColumn In dt.Columns
                        If dc.ColumnName <> "id" Then
                            If iCountTab = 8 Then
                                StrExportTab = StrExportTab & dr.Item(dc)
                            Else
                                StrExportTab = StrExportTab & dr.Item(dc) & vbTab
                            End If
                            iCountTab += 1
                        End If
                    Next
                    sw3Tab.WriteLine(StrExportTab)
                    StrExportTab = ""
                    iCountTab = 1
                Next
            Next
            sw3Tab.Close()
' Skip4Tab is the end of the normal path. A failed User3 delete also ends here.
Skip4Tab:
        Catch ex As Exception
            ' Any exception not handled by a delete handler is passed to ReportErrors with the
            ' labels Main and MakeFiles and the exception message. Files later in the sequence are
            ' then not produced on this run.
            ReportErrors("Main", "MakeFiles", ex.Message)
        End Try
    End Sub
#End Region

End Class
