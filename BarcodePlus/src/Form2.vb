' Lets the user pick a CSV file and shows its contents in a grid. The file is read through the
' ODBC text driver, which treats the file's folder as the database and the file name as the table.
' ODBC errors are both shown to the user and logged; other errors are only logged. The second
' button closes the form.
Imports System.Data.Odbc
Imports System.IO
Imports System.Data
Imports System.Data.DataTable

Public Class Form2

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim DlgImportCSV As OpenFileDialog = New OpenFileDialog

        Try

            DlgImportCSV.Filter = "CSV Files (*.csv)|*.csv"
            DlgImportCSV.InitialDirectory = Application.StartupPath
            DlgImportCSV.Title = "Browse to file:"

            If DlgImportCSV.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim FileToUploadCSV As String = DlgImportCSV.FileName
                Dim csvFileName As String = Path.GetFileName(FileToUploadCSV)

                Dim csvConnectionString As String

                If DlgImportCSV.FileNames.Length > 0 Then
                    ' Dbq names the folder only; the file itself is addressed as a table in the
                    ' query below.
                    csvConnectionString = "Driver={Microsoft Text Driver (*.txt; *.csv)}; " & "Dbq=" & _
                    Path.GetDirectoryName(FileToUploadCSV) & "; Extensions=csv,txt "

                    Dim csvCn As New OdbcConnection(csvConnectionString)
                    Dim csvDa As New OdbcDataAdapter("SELECT * FROM [" & csvFileName & "]", csvCn)
                    Dim csvDs As New DataSet

                    'Try to create the DataSet
                    Try
                        ' The filled table is named after the file, so it is fetched back under
                        ' the same name for the grid.
                        csvDa.Fill(csvDs, csvFileName)
                        DataGrid1.DataSource = csvDs.Tables(csvFileName)
                        DataGrid1.AllowSorting = False
                    Catch oExcept As OdbcException
                        ' An OdbcException can carry several driver errors, and each one is shown
                        ' and logged separately.
                        For Each errLoop As OdbcError In oExcept.Errors
                            MessageBox.Show(errLoop.Message)
                            ReportErrors("ImportForm", "ODBC", errLoop.Message)
                        Next
                    End Try

                    DlgImportCSV.Dispose()
                    csvCn.Dispose()
                    csvDa.Dispose()
                    csvDs.Dispose()
                End If
            End If

        Catch ex As Exception
            ' This outer handler logs without a module or function name.
            ReportErrors("", "", ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then

        End If
    End Sub

End Class
