''' <summary>
''' Splits each text line into field values at every comma, for the base TextFileImporter to map
''' into the DataTable.
''' </summary>
Public Class CSVFileImporter
    Inherits TextFileImporter

    Public Sub New(ByVal Data As DataTable, ByVal FilePath As String, ByVal MapText As String, ByVal firstten As Boolean)
        MyBase.New(Data, FilePath, MapText, firstten)
    End Sub
    Private m_FieldDelimiter As Char = ","c

    Protected Overrides Function ParseValuesFromLine(ByVal LineText As String) As String()
        Return LineText.Split(m_FieldDelimiter)
    End Function

End Class
