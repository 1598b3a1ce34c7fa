''' <summary>
''' Reads and writes a set of Jet database files through one shared ADO connection that
''' Open_Connection builds from a key name and Close_Connection tears down. Load_Data_Table opens
''' that connection, copies a recordset into a new DataTable and closes it again. Save_Data_Set
''' opens it, optionally empties SFTable and then inserts each DataTable row through
''' Add_Data_To_Table and Execute_SQL. Those two helpers expect the connection to be open already.
''' Errors are written through ReportErrors instead of being rethrown, so callers get back an empty
''' or partial result rather than an exception.
''' </summary>
Module DataFunctions
    ''' <summary>
    ''' Module-wide connection that Execute_SQL uses directly; it is Nothing until Open_Connection
    ''' runs and again after Close_Connection.
    ''' </summary>
    Private Main_Connection As ADODB.Connection
    Private MyDataFolder As String

    Public Sub Open_Connection(mydatabase As String)
        Try

            Main_Connection = New ADODB.Connection
            ' The files are looked up in a fixed subfolder of the roaming application-data folder,
            ' and the path keeps its trailing backslash so file names can be appended.
            MyDataFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\"

            With Main_Connection
                .Provider = "Microsoft.Jet.OLEDB.4.0"

                ' The key picks the file name. Any key not listed leaves ConnectionString unset,
                ' so Open fails and the failure is only logged.
                Select Case mydatabase
                    Case "dtBarcode"
                        .ConnectionString = MyDataFolder & "Barcode.mdb"

                    Case "dtBarcodePlus"
                        .ConnectionString = MyDataFolder & "Barcode+.mdb"

                    Case "dtUser1"
                        .ConnectionString = MyDataFolder & "User1.mdb"

                    Case "dtUser2"
                        .ConnectionString = MyDataFolder & "User2.mdb"

                    Case "dtUser3"
                        .ConnectionString = MyDataFolder & "User3.mdb"

                End Select

                ' The cursor is kept on the client side, so recordsets opened on this connection
                ' hold their rows locally.
                .CursorLocation = ADODB.CursorLocationEnum.adUseClientBatch
                .Open()
            End With
        Catch ex As Exception
            ReportErrors("DataFunctions", "Open Connection", ex.Message)
        End Try
    End Sub

    Public Sub Close_Connection()
        Try
            ' When no connection is open this does nothing, so callers can close without checking
            ' first.
            If Not IsNothing(Main_Connection) Then
                Main_Connection.Close()
                Main_Connection = Nothing
            End If

        Catch ex As Exception
            ReportErrors("DataFunctions", "Close Connection", ex.Message)
        End Try


    End Sub

    Public Function Load_Data_Table(ByVal SQL As String, ByVal Table_Name As String) As DataTable
        Dim Statement As ADODB.Recordset
        Dim DS As DataTable

        Dim ColumnPos As Integer = 0
        Dim intCounter As Integer
        Dim Field As DataColumn
        Dim Row As DataRow

        DS = New DataTable

        Try
            Open_Connection(Table_Name)
            Statement = New ADODB.Recordset

            ' With the MergeQtys setting on, the caller's SQL for dtBarcode is replaced by a
            ' per-item total. For example, rows A/2 and A/3 become one row A/5, reported under the
            ' alias QTY1.
            If My.Settings.MergeQtys And Table_Name = "dtBarcode" Then
                SQL = "SELECT ITEMNUMBER, Sum(QTY) AS QTY1 FROM SFTable GROUP BY ITEMNUMBER"
            End If


            Statement.Open(SQL, Main_Connection, ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockOptimistic)
            DS.TableName = Table_Name

            For intCounter = 0 To Statement.Fields.Count - 1
                Field = New DataColumn

                ' The QTY1 alias from the merged query is renamed back to QTY, so consumers see
                ' the same column name in both modes.
                If Statement.Fields(intCounter).Name = "QTY1" Then
                    Field.ColumnName = "QTY"
                Else
                    Field.ColumnName = Statement.Fields(intCounter).Name
                End If

                ' Every ADO type other than adBoolean and adDouble, dates and integers included,
                ' becomes a string column.
                Select Case Statement.Fields(intCounter).Type
                    Case ADODB.DataTypeEnum.adBoolean
                        Field.DataType = System.Type.GetType("System.Boolean")

                    Case ADODB.DataTypeEnum.adDouble
                        Field.DataType = System.Type.GetType("System.Double")

                    Case Else
                        Field.DataType = System.Type.GetType("System.String")

                End Select

                DS.Columns.Add(Field)
            Next

            ' Each value is stored as its string form. DBNull fields are skipped, so those cells
            ' stay DBNull instead of becoming empty strings.
            Do While Statement.EOF = False
                Row = DS.NewRow
                For intCounter = 0 To Statement.Fields.Count - 1
                    If Not IsDBNull(Statement.Fields(intCounter).Value) Then
                        Row(intCounter) = Statement.Fields(intCounter).Value.ToString
                    End If
                Next
                DS.Rows.Add(Row)
                Statement.MoveNext()
            Loop

        Catch ex As Exception
            ReportErrors("DataFunctions", "Load Data Table", ex.Message)
        End Try

        ' This sits outside the Try, so the connection is closed even when opening or reading
        ' failed; DS may then come back with no columns or only some rows.
        Close_Connection()

        Return DS
    End Function

    Private Sub Delete_All_Records()
        'Tag:2516
        'What Happens: Delete all the records

        Try
            Dim SQL As String

            SQL = "Delete * FROM tblData"
            Execute_SQL(SQL)
            ' Resets the ID autonumber so the next inserted record starts again at 1.
            Execute_SQL("ALTER TABLE tblData ALTER COLUMN [ID] COUNTER(1,1)")

        Catch ex As Exception
            ReportErrors("Form1", "Delete_All_Records", ex.Message)
        End Try
    End Sub

    Public Sub Save_Data_Set(ByVal Data_Table As DataTable, ByVal Delete_Table As Boolean, ByVal TableName As String)
        'Tag:2516
        'Passed:    Data_Table -> DataTable to save
        '           Delete_Table -> True if you want to remove all the records first
        'Returns:   None
        'What Does: First Opens the Connection to the database, deletes the SFTable records, and adds all the data

        Dim i As Integer

        Try
            Open_Connection(TableName)
            ' A failed delete is logged on its own and the inserts still run, which can leave old
            ' rows alongside the new ones.
            If Delete_Table = True Then
                Dim SQL As String
                SQL = "Delete * from SFTable"
                Try

                    Execute_SQL(SQL)
                Catch ex As Exception
                    ReportErrors("DataFunctions", "save Data Set1", ex.Message)
                End Try

            End If

            Try
                ' One INSERT is issued per row over the connection opened above. An exception
                ' stops the remaining rows, and the rows already inserted stay.
                For i = 0 To Data_Table.Rows.Count - 1
                    Add_Data_To_Table(Data_Table, i)
                Next
            Catch ex As Exception
                ReportErrors("DataFunctions", "Save Data Set2", ex.Message)
            End Try

            Close_Connection()
        Catch ex As Exception
            ReportErrors("DataFunctions", "Save_Data_Set3", ex.Message)
        End Try
    End Sub

    Public Sub Add_Data_To_Table(ByVal DS As DataTable, ByVal Index As Integer)
        'Tag:2516
        'Called From: Save_Data_Set
        'When Called: For each row in the data table
        'Passed:    DS -> DataTable holding the row to add to the SFTable table
        '           Index -> Position of the row in DS
        'Returns:   None

        Dim i As Integer
        Dim Add_Quotes As Boolean = False
        Dim SQL As String = ""

        Try
            SQL = "Insert INTO SFTable"
            SQL = SQL & " ("

            ' Column names come straight from the DataTable, so they must match SFTable's column
            ' names.
            For i = 0 To DS.Columns.Count - 1
                SQL = SQL & DS.Columns(i).ColumnName
                If i <> DS.Columns.Count - 1 Then
                    SQL = SQL & ", "
                End If
            Next

            SQL = SQL & ") "

            SQL = SQL & "Values ("

            For i = 0 To DS.Columns.Count - 1
                ' Every value is sent as a quoted text literal, truncated and with its quotes
                ' escaped. A DBNull cell becomes an empty string.
                SQL = SQL & "'" & Convert_SQL_Format(DS.Rows(Index).Item(i).ToString) & "'"

                If i <> DS.Columns.Count - 1 Then
                    SQL = SQL & ", "
                End If

            Next
            SQL = SQL & ")"
            Execute_SQL(SQL)
        Catch ex As Exception
            ReportErrors("DataFunctions", "Add_Data_To_Table", ex.Message & " SQL: " & SQL)
        End Try

    End Sub

    Public Sub Execute_SQL(ByVal SQL As String)
        Try
            Main_Connection.Execute(SQL, System.Reflection.Missing.Value)
            ' Lets the form process pending messages between statements, so long insert loops keep
            ' the UI responsive.
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            ReportErrors("DataFunctions", "Execute_SQL", ex.Message & " SQL: " & SQL)
        End Try
    End Sub

    Public Function Convert_SQL_Format(ByVal Value As String) As String

        'Tag:2516
        Dim Return_Value As String
        ' Truncates to 50 characters first and then doubles the quotes, so "O'Neil" becomes
        ' "O''Neil", and 50 characters containing one quote grow to 51.
        Return_Value = Left(Value, 50)

        If InStr(Return_Value, "'") > 0 Then
            Return_Value = Replace(Return_Value, "'", "''")
        End If

        Convert_SQL_Format = Return_Value
    End Function

End Module
