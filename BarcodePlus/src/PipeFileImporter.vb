''' <summary>
''' Two delimited importers that differ only in their split character, semicolon or pipe. Each
''' passes its arguments to the base importer unchanged and splits every line at each occurrence of
''' that character.
''' </summary>
Public Class SemiColonFileImporter
    Inherits TextFileImporter

    Public Sub New(ByVal Data As DataTable, ByVal FilePath As String, ByVal MapText As String, ByVal firstten As Boolean)
        MyBase.New(Data, FilePath, MapText, firstten)
    End Sub

    Private m_FieldDelimiter As Char = ";"c

    Protected Overrides Function ParseValuesFromLine(ByVal LineText As String) As String()
        ' Adjacent delimiters, as in "a;;b", give an empty middle value instead of being merged.
        Return LineText.Split(m_FieldDelimiter)
    End Function

End Class

Public Class PipeFileImporter
	Inherits TextFileImporter

	Public Sub New(ByVal Data As DataTable, ByVal FilePath As String, ByVal MapText As String, ByVal firstten As Boolean)
		MyBase.New(Data, FilePath, MapText, firstten)
	End Sub

	Private m_FieldDelimiter As Char = "|"c

	Protected Overrides Function ParseValuesFromLine(ByVal LineText As String) As String()
		Return LineText.Split(m_FieldDelimiter)
	End Function

End Class
