''' <summary>
''' Reads fixed-width lines of exactly 37 characters and cuts each into four fields, then converts
''' each value according to its target column type before the base importer stores it.
''' </summary>
Public Class XYZFixedWidthFileImporter
    Inherits TextFileImporter

    Public Sub New(ByVal Data As DataTable, ByVal FilePath As String, ByVal MapText As String, ByVal firstten As Boolean)
        MyBase.New(Data, FilePath, MapText, firstten)
    End Sub

    Protected Overrides Function ParseValuesFromLine(ByVal LineText As String) As String()
        ' Widths 5, 20, 11 and 1 at offsets 0, 5, 25 and 36 cover all 37 characters.
        Dim ReturnValue As String() = New String(3) {}
        If Len(LineText) <> 37 Then
            Throw New ApplicationException("Line is not correct length. Was '" & Len(LineText) & "' expected '37'")
        End If
        ReturnValue(0) = LineText.Substring(0, 5)
        ReturnValue(1) = LineText.Substring(5, 20)
        ReturnValue(2) = LineText.Substring(25, 11)
        ReturnValue(3) = LineText.Substring(36, 1)
        Return ReturnValue
    End Function

    Protected Overrides Sub SetColumnValue(ByVal row As System.Data.DataRow, ByVal column As System.Data.DataColumn, ByVal Value As Object)
        If column.DataType Is GetType(System.Boolean) Then
            ' Only Y or N, in either case, sets the flag; any other value, including a blank,
            ' leaves the column unset.
            Select Case Value.ToString
                Case "Y", "y"
                    MyBase.SetColumnValue(row, column, True)
                Case "N", "n"
                    MyBase.SetColumnValue(row, column, False)
            End Select
        ElseIf column.DataType Is GetType(System.String) Then
            ' Trimming removes the padding that fills each fixed-width field.
            MyBase.SetColumnValue(row, column, Value.ToString().Trim)
        Else
            MyBase.SetColumnValue(row, column, Value)
        End If

    End Sub

End Class
