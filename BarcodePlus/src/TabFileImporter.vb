''' <summary>
''' Splits each line at every tab character into field values, which the base TextFileImporter then
''' maps into the DataTable columns.
''' </summary>
Public Class TabFileImporter
    Inherits TextFileImporter

    Public Sub New(ByVal Data As DataTable, ByVal FilePath As String, ByVal MapText As String, ByVal firstten As Boolean)
        MyBase.New(Data, FilePath, MapText, firstten)
    End Sub

    Private m_FieldDelimiter As Char = vbTab

    Protected Overrides Function ParseValuesFromLine(ByVal LineText As String) As String()
        Return LineText.Split(m_FieldDelimiter)
    End Function

End Class
