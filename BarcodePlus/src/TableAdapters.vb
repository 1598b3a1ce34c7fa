Imports System.Data.OleDb

''' <summary>
''' What every table adapter of the program does: fill and save table SFTable of the database that
''' Connection names, keying rows on the typed table's primary key (id or ID). The commands are
''' built from the table's columns, with ? parameters bound in column order.
''' </summary>
Public MustInherit Class SFTableAdapterBase
    ''' <summary>
    ''' Every command built below uses this connection. Fill and Update open and close it themselves
    ''' when it is closed, so set its connection string before calling either.
    ''' </summary>
    Public Property Connection As New OleDbConnection
    Public Property ClearBeforeFill As Boolean = True

    Public Function Fill(ByVal dataTable As DataTable) As Integer
        ' Without clearing, fetched rows are merged with those already held, matched on the
        ' primary key, and the rest are appended.
        If ClearBeforeFill Then dataTable.Clear()
        Using da As OleDbDataAdapter = Adapter(dataTable)
            ' Returns the count of rows added or refreshed. Each call gets a fresh adapter, with
            ' its commands rebuilt from the table's current columns.
            Return da.Fill(dataTable)
        End Using
    End Function

    Public Function Update(ByVal dataTable As DataTable) As Integer
        Using da As OleDbDataAdapter = Adapter(dataTable)
            ' Sends each added, changed or deleted row through the matching command and returns
            ' how many rows were affected.
            Return da.Update(dataTable)
        End Using
    End Function

    Public Function Update(ByVal dataSet As DataSet) As Integer
        Return Update(dataSet.Tables("SFTable"))
    End Function

    ''' <summary>
    ''' Deletes every row of SFTable.
    ''' </summary>
    Public Function DeleteQuery() As Integer
        Using cmd As New OleDbCommand("DELETE FROM SFTable", Connection)
            Connection.Open()
            Try
                Return cmd.ExecuteNonQuery()
            Finally
                Connection.Close()
            End Try
        End Using
    End Function

    Private Function Adapter(ByVal table As DataTable) As OleDbDataAdapter
        ' Only the first primary-key column is used. A table with no primary key makes this line
        ' throw.
        Dim key As String = table.PrimaryKey(0).ColumnName
        Dim all As New List(Of String)
        For Each col As DataColumn In table.Columns
            all.Add(col.ColumnName)
        Next
        ' The key is never assigned in an UPDATE, so it is left out of the SET list.
        Dim names As List(Of String) = all.FindAll(Function(name) name <> key)
        Dim da As New OleDbDataAdapter()
        da.SelectCommand = New OleDbCommand("SELECT * FROM SFTable", Connection)
        da.InsertCommand = Command("INSERT INTO SFTable ([" & String.Join("], [", all) & "]) VALUES (" & _
            String.Join(", ", Enumerable.Repeat("?", all.Count)) & ")", all, Nothing)
        ' OleDb binds each ? by position, so the parameters are added in the same order. For
        ' columns id, PLUS and WIDTH this gives "UPDATE SFTable SET [PLUS] = ?, [WIDTH] = ? WHERE
        ' [id] = ?" with PLUS, WIDTH, then id.
        da.UpdateCommand = Command("UPDATE SFTable SET [" & String.Join("] = ?, [", names) & "] = ? WHERE [" & key & "] = ?", names, key)
        da.DeleteCommand = Command("DELETE FROM SFTable WHERE [" & key & "] = ?", New List(Of String), key)
        Return da
    End Function

    ''' <summary>
    ''' One parameter for each column in names, then, given a key, one for its original value.
    ''' </summary>
    Private Function Command(ByVal sql As String, ByVal names As List(Of String), ByVal key As String) As OleDbCommand
        Dim cmd As New OleDbCommand(sql, Connection)
        For Each name As String In names
            ' The Nothing value is replaced for each row during Update from SourceColumn, so one
            ' command serves every row.
            cmd.Parameters.AddWithValue(name, Nothing).SourceColumn = name
        Next
        If key IsNot Nothing Then
            With cmd.Parameters.AddWithValue(key, Nothing)
                .SourceColumn = key
                ' The stored key value still locates the row even if the key was edited in the
                ' DataTable.
                .SourceVersion = DataRowVersion.Original
            End With
        End If
        Return cmd
    End Function
End Class

Namespace Barcode_DataSetTableAdapters
    ''' <summary>
    ''' These adapters add nothing to the base. Each reads and writes table SFTable of whatever
    ''' database its own Connection names.
    ''' </summary>
    Public Class BarcodeAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
Namespace BarcodePlus_DataSetTableAdapters
    Public Class SFTableTableAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
Namespace User1DataSetTableAdapters
    Public Class SFTableTableAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
Namespace User2DataSetTableAdapters
    Public Class SFTableTableAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
Namespace User3DataSetTableAdapters
    Public Class SFTableTableAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
Namespace PlusColsDataSetTableAdapters
    Public Class SFTableTableAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
Namespace User1ColsDataSetTableAdapters
    Public Class SFTableTableAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
Namespace User2ColsDataSetTableAdapters
    Public Class SFTableTableAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
Namespace User3ColsDataSetTableAdapters
    Public Class SFTableTableAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
Namespace TitleInfoDataSetTableAdapters
    Public Class SFTableTableAdapter : Inherits SFTableAdapterBase : End Class
End Namespace
