''' <summary>
''' Picks a delimited importer from the Delimiter application setting, not from the file itself, and
''' passes the table, path, map text and flag through unchanged.
''' </summary>
Public Class TextFileImporterFactory

    Public Function CreateTextFileImporter(ByVal FilePath As String, ByVal data As DataTable, ByVal MapText As String, ByVal firstten As Boolean) As TextFileImporter

        If Len(FilePath) = 0 Then
            Throw New ApplicationException("No File selected")
        End If

        ' The setting holds the delimiter character itself, except tab, which is stored as the
        ' word "Tab"; any other value is rejected below.
        If My.Settings.Delimiter = "," Then
            Return New CSVFileImporter(data, FilePath, MapText, firstten)
        ElseIf My.Settings.Delimiter = "Tab" Then
            Return New TabFileImporter(data, FilePath, MapText, firstten)
        ElseIf My.Settings.Delimiter = ";" Then
            Return New SemiColonFileImporter(data, FilePath, MapText, firstten)
        ElseIf My.Settings.Delimiter = "|" Then
            Return New PipeFileImporter(data, FilePath, MapText, firstten)
        Else
            Throw New ApplicationException("File type not supported")
        End If

    End Function

End Class
