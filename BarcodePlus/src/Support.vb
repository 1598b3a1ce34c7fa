''' <summary>
''' Appends one text line per reported error to Error.log in a folder under the user's documents
''' folder, with the UTC time of the report. Any failure while writing the log is caught and shown
''' in a message box instead of being passed back to the caller's error handler.
''' </summary>
Module Support

    Public Sub ReportErrors(ByVal ModuleName As String, ByVal FunctionName As String, ByVal ErrorMessage As String)
        Try

            Dim FilePath As String
            FilePath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            FilePath = FilePath & "\Barcode+ Data\"
            If Microsoft.VisualBasic.Right(FilePath, 1) <> "\" Then
                FilePath = FilePath & "\"
            End If
            FilePath = FilePath & "Error.log"

            Dim strAs_Written As String
            ' The entry ends with CRLF, so each report takes one line; the time is converted to
            ' UTC before formatting.
            strAs_Written = "Error Message: " & ErrorMessage & "Module: " & ModuleName & " " & "Function: " & FunctionName & " " & "TimeStamp:" & Now.ToUniversalTime.ToString & vbCrLf
            Dim myfstream As IO.FileStream
            ' Append mode creates the file if it is missing, but the folder must already exist or
            ' the catch below shows the message box.
            myfstream = New IO.FileStream(FilePath, IO.FileMode.Append)

            Dim Swriter As New IO.StreamWriter(myfstream)
            Swriter.Write(strAs_Written)
            Swriter.Flush()
            Swriter.Close()
        Catch ex As Exception
            MsgBox("Error writing to the error log.  Please contact tech support.")
        End Try
    End Sub

End Module
