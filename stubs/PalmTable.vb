' Table files of the handheld stand-ins: what SFConvertPDB.exe (stubs/SFConvertPDB) and the Palm
' stand-in (SatForms.vb) write for the SFTable of an .mdb (a SQLite file here) and read back, in
' place of the Satellite Forms .PDB table format. Compiled into both; nothing to set up.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports Mono.Data.Sqlite

''' <summary>
''' A table file is UTF-8 text, one line per record, each ended by a line feed, fields separated by
''' tabs. Line 1: "SFPDB", the format (1), the creator id, the major and minor version and the
''' create flag (2 = read-only table). Line 2: the column names. Then one line per row. Text is
''' written as it is, with \\, \t, \n and \r for a backslash, tab, line feed and carriage return;
''' other values start with a backslash and a capital: \N null, \I integer, \F real, \X blob (hex).
''' </summary>
Friend NotInheritable Class PalmTable

    Private Const Magic As String = "SFPDB"
    Private Const Version As String = "1"

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The table file name Form1 gives the table of mdbPath: for "...\Barcode.mdb", creator id
    ''' MGM9 and version 3.0 it is "EMGM90300_BARCODE.PDB".
    ''' </summary>
    Public Shared Function FileName(ByVal mdbPath As String, ByVal creatorId As String, ByVal versionMajor As Integer, ByVal versionMinor As Integer) As String
        Return "E" & creatorId & versionMajor.ToString("00", CultureInfo.InvariantCulture) & versionMinor.ToString("00", CultureInfo.InvariantCulture) & _
            "_" & UCase(Path.GetFileNameWithoutExtension(LocalPath(mdbPath))) & ".PDB"
    End Function

    ''' <summary>
    ''' The program writes its paths with backslashes; SQLite and the file calls here want the
    ''' local separator.
    ''' </summary>
    Public Shared Function LocalPath(ByVal filePath As String) As String
        Return filePath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' Writes the SFTable rows of the .mdb mdbPath to the table file tablePath.
    ''' </summary>
    Public Shared Sub Write(ByVal mdbPath As String, ByVal tablePath As String, ByVal creatorId As String, ByVal versionMajor As Integer, ByVal versionMinor As Integer, ByVal createFlag As Integer)
        Dim text As New StringBuilder()
        text.Append(String.Join(vbTab, New String() {Magic, Version, Escape(creatorId), CStr(versionMajor), CStr(versionMinor), CStr(createFlag)})).Append(vbLf)
        Using cn As SqliteConnection = Open(mdbPath)
            Dim names As New List(Of String)
            Using cmd As New SqliteCommand("SELECT * FROM SFTable", cn), reader As SqliteDataReader = cmd.ExecuteReader()
                For i As Integer = 0 To reader.FieldCount - 1
                    names.Add(reader.GetName(i))
                Next
            End Using
            text.Append(String.Join(vbTab, names.ConvertAll(AddressOf Escape).ToArray())).Append(vbLf)
            ' "+column" gives each value as it is stored; a bare column would be converted by its
            ' declared type.
            Dim query As String = "SELECT " & String.Join(", ", names.ConvertAll(Function(n) "+" & Quote(n)).ToArray()) & " FROM SFTable"
            Using cmd As New SqliteCommand(query, cn), reader As SqliteDataReader = cmd.ExecuteReader()
                While reader.Read()
                    Dim fields(reader.FieldCount - 1) As String
                    For i As Integer = 0 To reader.FieldCount - 1
                        fields(i) = Encode(reader.GetValue(i))
                    Next
                    text.Append(String.Join(vbTab, fields)).Append(vbLf)
                End While
            End Using
        End Using
        File.WriteAllText(tablePath, text.ToString(), New UTF8Encoding(False))
    End Sub

    ''' <summary>
    ''' Puts the rows of the table file tablePath in place of the SFTable rows of the .mdb mdbPath.
    ''' </summary>
    Public Shared Sub Read(ByVal tablePath As String, ByVal mdbPath As String)
        Dim lines() As String = File.ReadAllText(tablePath, Encoding.UTF8).Split(ChrW(10))
        If lines.Length < 3 OrElse lines(lines.Length - 1) <> "" OrElse Not lines(0).StartsWith(Magic & vbTab & Version & vbTab, StringComparison.Ordinal) Then
            Throw New InvalidDataException(tablePath & " is not a table file")
        End If
        Dim names() As String = lines(1).Split(ChrW(9))
        Dim columns As New List(Of String)
        Dim values As New List(Of String)
        For i As Integer = 0 To names.Length - 1
            columns.Add(Quote(Unescape(names(i))))
            values.Add("@p" & i)
        Next
        Using cn As SqliteConnection = Open(mdbPath), tr As SqliteTransaction = cn.BeginTransaction()
            Using cmd As New SqliteCommand("DELETE FROM SFTable", cn, tr)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqliteCommand("INSERT INTO SFTable (" & String.Join(", ", columns.ToArray()) & ") VALUES (" & String.Join(", ", values.ToArray()) & ")", cn, tr)
                For row As Integer = 2 To lines.Length - 2
                    Dim fields() As String = lines(row).Split(ChrW(9))
                    If fields.Length <> names.Length Then
                        Throw New InvalidDataException(tablePath & ", line " & (row + 1) & ": " & fields.Length & " fields for " & names.Length & " columns")
                    End If
                    ' New parameters for each row: a parameter keeps the type of its first value.
                    cmd.Parameters.Clear()
                    For i As Integer = 0 To fields.Length - 1
                        cmd.Parameters.AddWithValue(values(i), Decode(fields(i)))
                    Next
                    cmd.ExecuteNonQuery()
                Next
            End Using
            tr.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Opens an existing .mdb; SQLite alone would make an empty file for a missing one.
    ''' </summary>
    Private Shared Function Open(ByVal mdbPath As String) As SqliteConnection
        If Not File.Exists(mdbPath) Then Throw New FileNotFoundException(mdbPath & " not found", mdbPath)
        Dim builder As New SqliteConnectionStringBuilder()
        builder.DataSource = mdbPath
        Dim cn As New SqliteConnection(builder.ConnectionString)
        cn.Open()
        Return cn
    End Function

    Private Shared Function Quote(ByVal name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    Private Shared Function Encode(ByVal value As Object) As String
        If TypeOf value Is DBNull Then Return "\N"
        If TypeOf value Is Long Then Return "\I" & CLng(value).ToString(CultureInfo.InvariantCulture)
        If TypeOf value Is Double Then Return "\F" & CDbl(value).ToString("R", CultureInfo.InvariantCulture)
        If TypeOf value Is Byte() Then Return "\X" & BitConverter.ToString(CType(value, Byte())).Replace("-", "")
        Return Escape(CStr(value))
    End Function

    Private Shared Function Decode(ByVal field As String) As Object
        If field = "\N" Then Return DBNull.Value
        If field.StartsWith("\I", StringComparison.Ordinal) Then Return Long.Parse(field.Substring(2), CultureInfo.InvariantCulture)
        If field.StartsWith("\F", StringComparison.Ordinal) Then Return Double.Parse(field.Substring(2), CultureInfo.InvariantCulture)
        If field.StartsWith("\X", StringComparison.Ordinal) Then
            Dim bytes((field.Length - 2) \ 2 - 1) As Byte
            For i As Integer = 0 To bytes.Length - 1
                bytes(i) = Convert.ToByte(field.Substring(2 + 2 * i, 2), 16)
            Next
            Return bytes
        End If
        Return Unescape(field)
    End Function

    Private Shared Function Escape(ByVal text As String) As String
        Return text.Replace("\", "\\").Replace(vbTab, "\t").Replace(vbLf, "\n").Replace(vbCr, "\r")
    End Function

    Private Shared Function Unescape(ByVal field As String) As String
        Dim text As New StringBuilder(field.Length)
        Dim i As Integer = 0
        While i < field.Length
            If field(i) = "\"c AndAlso i + 1 < field.Length Then
                i += 1
                Select Case field(i)
                    Case "t"c : text.Append(vbTab)
                    Case "n"c : text.Append(vbLf)
                    Case "r"c : text.Append(vbCr)
                    Case Else : text.Append(field(i))
                End Select
            Else
                text.Append(field(i))
            End If
            i += 1
        End While
        Return text.ToString()
    End Function

End Class
