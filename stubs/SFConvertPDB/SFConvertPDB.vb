' Stand-in for SFConvertPDB.exe, the Satellite Forms converter between an .mdb table and its
' handheld table file (Form1.SFConvertPDB runs it from the data folder). An .mdb is a SQLite file
' with the table SFTable; the table file is the layout of ../PalmTable.vb. Nothing to set up.
'
'   SFConvertPDB -PCtoPDB|-PDBtoPC -filename "<folder>\<name>.mdb" -creatorid <id>
'                -versionmajor <n> -versionminor <n> [-CreateFlag 2]
'
' -PCtoPDB writes the SFTable rows to E<id><major as 00><minor as 00>_<NAME>.PDB in the same
' folder (-CreateFlag 2 marks it read-only); -PDBtoPC puts that file's rows in place of them.
' Exit code 0 on success, 1 for a bad command line, 2 for a missing file, 3 for any other failure,
' with a message on stderr.
Imports System.IO

Module SFConvertPDB

    Function Main(ByVal args() As String) As Integer
        Dim options As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim direction As String = ""
        Dim i As Integer = 0
        While i < args.Length
            If String.Equals(args(i), "-PCtoPDB", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(args(i), "-PDBtoPC", StringComparison.OrdinalIgnoreCase) Then
                direction = args(i).ToUpperInvariant()
            ElseIf args(i).StartsWith("-", StringComparison.Ordinal) AndAlso i + 1 < args.Length Then
                options(args(i).Substring(1)) = args(i + 1)
                i += 1
            Else
                Return Fail(1, "unexpected argument " & args(i))
            End If
            i += 1
        End While

        Dim major, minor, flag As Integer
        If direction = "" OrElse Not options.ContainsKey("filename") OrElse Not options.ContainsKey("creatorid") OrElse _
            Not Integer.TryParse(If(options.ContainsKey("versionmajor"), options("versionmajor"), ""), major) OrElse _
            Not Integer.TryParse(If(options.ContainsKey("versionminor"), options("versionminor"), ""), minor) OrElse _
            Not Integer.TryParse(If(options.ContainsKey("CreateFlag"), options("CreateFlag"), "0"), flag) Then
            Return Fail(1, "usage: SFConvertPDB -PCtoPDB|-PDBtoPC -filename <file.mdb> -creatorid <id> -versionmajor <n> -versionminor <n> [-CreateFlag 2]")
        End If

        Dim mdbPath As String = PalmTable.LocalPath(options("filename"))
        Dim tablePath As String = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(mdbPath)), PalmTable.FileName(mdbPath, options("creatorid"), major, minor))
        Try
            If direction = "-PCTOPDB" Then
                PalmTable.Write(mdbPath, tablePath, options("creatorid"), major, minor, flag)
            Else
                If Not File.Exists(tablePath) Then Throw New FileNotFoundException(tablePath & " not found")
                PalmTable.Read(tablePath, mdbPath)
            End If
        Catch ex As FileNotFoundException
            Return Fail(2, ex.Message)
        Catch ex As Exception
            Return Fail(3, ex.Message)
        End Try
        Return 0
    End Function

    Private Function Fail(ByVal code As Integer, ByVal message As String) As Integer
        Console.Error.WriteLine("SFConvertPDB: " & message)
        Return code
    End Function

End Module
