' Stand-in for the installers that "Install Barcode+ To Scanner" starts: "Palm Install Files\Install
' Palm Files.exe.lnk" and "CE Install Files\Barcode+ PPC Setup.exe" are both this program. Started by
' a path that holds "Palm", it installs to the Palm folder (SCANNER_PALM_DIR); else to
' the Windows Mobile device folder (SCANNER_WINCE_DIR). What it installs is a placeholder of the
' scanner program, which cannot be had here.
Module Installer

    Function Main() As Integer
        ' The program's own path, as it was started: Mono takes the folder of a path written with
        ' backslashes (as Form1 starts it) to be the one above, so BaseDirectory would not do.
        Dim palm As Boolean = Reflection.Assembly.GetEntryAssembly().Location.Contains("Palm")
        Dim device As String = Environment.GetEnvironmentVariable(If(palm, "SCANNER_PALM_DIR", "SCANNER_WINCE_DIR"))
        If String.IsNullOrEmpty(device) OrElse Not IO.Directory.Exists(device) Then
            Console.Error.WriteLine("No " & If(palm, "Palm", "Windows Mobile") & " device connected.")
            Return 1
        End If
        Dim target As String = If(palm, device, IO.Path.Combine(device, "Program Files", "Barcode+"))
        IO.Directory.CreateDirectory(target)
        IO.File.WriteAllText(IO.Path.Combine(target, If(palm, "Barcode+.prc", "Barcode+.exe")), "Barcode+ scanner program (placeholder)")
        Console.WriteLine("Barcode+ installed to " & target)
        Return 0
    End Function

End Module
