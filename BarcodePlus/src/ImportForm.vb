''' <summary>
''' Loads a delimited text file into a typed table through an importer made by a factory. It shows
''' the rows in a grid, along with any validation issues, and then closes with SaveData recording
''' whether the user accepted the result. The import reads the column map and header-removal flag
''' from user settings, and Button3 saves those settings. A newly saved map or header flag therefore
''' applies only to the next import. The table in `data` is reused and cleared on each import, and
''' the ImportDataSet property exposes that same instance.
''' </summary>
Public Class ImportForm
    Private GroupID As Integer
    Private GroupName As String
    Private data As New ImportDataSet.SFTableDataTable
    Private data1 As BarcodePlus_DataSet.SFTableDataTable
    Private data2 As User1DataSet.SFTableDataTable
    Private data3 As User2DataSet.SFTableDataTable
    Private data4 As User3DataSet.SFTableDataTable
    Private importerFactory As New TextFileImporterFactory
    Private WithEvents importer As TextFileImporter
    Private m_savedata As Boolean

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Import_data(False)

    End Sub

    ''' <summary>
    ''' Raised by the importer's Imported_Row event. Progress is clamped because ProgressBar.Value
    ''' throws when it is set above Maximum; for example, 105 of 100 is shown as 100. Maximum is set
    ''' first so that the value is checked against the new range.
    ''' </summary>
    Public Sub Update_bar(ByVal intProgress As Integer, ByVal intMax As Integer) Handles importer.Imported_Row

        If (intProgress > intMax) Then : intProgress = intMax : End If
        ProgressBar1.Maximum = intMax
        ProgressBar1.Value = intProgress

    End Sub

    ''' <summary>
    ''' First10 is passed through to the factory, and the only caller here passes False. If the user
    ''' cancels the file dialog, the method exits before anything is cleared, so the previous
    ''' results stay on screen.
    ''' </summary>
    Private Sub Import_data(ByVal First10 As Boolean)

        Try

            Dim strMap As String = My.Settings.ImportMap
            If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtFilePath.Text = OpenFileDialog1.FileName
            Else
                Exit Sub
            End If

            'clear previous import
            data.Clear()
            ' Unbinds the grid so it does not show the table while the table is being refilled;
            ' the table is bound again after the import.
            DataGridView1.DataSource = Nothing
            txtErrors.Text = ""

            ' Assigning the WithEvents field moves the Update_bar handler to this new importer.
            importer = importerFactory.CreateTextFileImporter( _
                txtFilePath.Text, data, strMap, First10)

            Dim validationIssues As ValidationIssuesList = _
                importer.ImportFile()
            If Not validationIssues.IsAllValid Then
                Me.txtErrors.Text = validationIssues.GetBrokenRulesText()
            Else
                Me.txtErrors.Text = "(No errors)"
            End If

            'return datatable to datagridview
            DataGridView1.DataSource = data

            ' Runs after binding. Remove_Headers binds the table again after deleting the first
            ' row.
            If My.Settings.RemoveHeaders = True Then : Remove_Headers()
            End If


            ' Accepting is enabled only after a completed import; any exception above skips this
            ' step.
            Button1.Enabled = True

        Catch ex As Exception
            Call ReportErrors("ImportForm", "Import_Data", ex.Message)
        End Try
    End Sub

    Private Sub Remove_Headers()
        Try

            ' Treats the first row as the header line. On an empty table this throws, and the
            ' error is reported instead of being raised.
            data.Rows(0).Delete()

            DataGridView1.DataSource = data

        Catch ex As Exception
            Call ReportErrors("ImportForm", "Remove_Headers", ex.Message)
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Load resets SaveData to False, so it becomes True only through this button.
        Me.SaveData = True
        Me.Close()

    End Sub


    Public Property ImportGroupID() As Integer
        Get
            Return GroupID
        End Get
        Set(ByVal value As Integer)
            GroupID = value
        End Set
    End Property
    Public Property ImportGroupName() As String
        Get
            Return GroupName
        End Get
        Set(ByVal value As String)
            GroupName = value
        End Set
    End Property
    Public Property SaveData() As Boolean
        Get
            Return m_savedata
        End Get
        Set(ByVal Value As Boolean)
            m_savedata = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the same table the grid is bound to. Setting it replaces the table that the next
    ''' import clears and fills.
    ''' </summary>
    Public Property ImportDataSet() As ImportDataSet.SFTableDataTable
        Get
            Return data
        End Get
        Set(ByVal value As ImportDataSet.SFTableDataTable)
            data = value
        End Set
    End Property
    Public Property ImportDataSet1() As BarcodePlus_DataSet.SFTableDataTable
        Get
            Return data1
        End Get
        Set(ByVal value As BarcodePlus_DataSet.SFTableDataTable)
            data1 = value
        End Set
    End Property

    Public Property ImportDataSet2() As User1DataSet.SFTableDataTable
        Get
            Return data2
        End Get
        Set(ByVal value As User1DataSet.SFTableDataTable)
            data2 = value
        End Set
    End Property
    Public Property ImportDataSet3() As User2DataSet.SFTableDataTable
        Get
            Return data3
        End Get
        Set(ByVal value As User2DataSet.SFTableDataTable)
            data3 = value
        End Set
    End Property
    Public Property ImportDataSet4() As User3DataSet.SFTableDataTable
        Get
            Return data4
        End Get
        Set(ByVal value As User3DataSet.SFTableDataTable)
            data4 = value
        End Set
    End Property

    Private Sub ImportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ImportGroupName & " Import Utility - Using " & My.Settings.Delimiter & " delimiter"

        Me.SaveData = False

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.SaveData = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Persists the options right away. The title is rebuilt so the new delimiter is visible, but
    ''' the map and header flag take effect only on the next import.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        My.Settings.ImportOverwrite = chkImportOverwrite.Checked
        My.Settings.RemoveHeaders = chkRemoveHeaders.Checked
        My.Settings.Delimiter = cmboDelimiter.Text
        My.Settings.RemoveQuotes = chkRemoveQuotes.Checked
        My.Settings.ImportMap = txtImportMap.Text
        My.Settings.Save()

        Me.Text = ImportGroupName & " Import Utility - Using " & My.Settings.Delimiter & " delimiter"

        MsgBox("Import Settings Saved.")
    End Sub

End Class
