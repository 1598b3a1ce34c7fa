' Declares the native entry points this program calls into CeRemote.dll: opening and closing a
' remote connection, sending and fetching files and tables, deleting files, and checking or
' creating directories and files, plus the kernel32 Sleep call. Each string argument goes by
' reference as an ANSI buffer, so native code can change it and the change comes back to the
' caller's variable. The module itself imposes no call order.
Imports System.Runtime.InteropServices

Friend Module NativeMethods

#Region "GAPIdll"
    <DllImportAttribute("CeRemote.dll", EntryPoint:="_RemoteInit@4", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCInitConnection(Optional ByVal iWait As Short = 2000) As Boolean
    End Function

    <DllImportAttribute("CeRemote.dll", EntryPoint:="_RemoteDeInit@0", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCDeInitConnection() As Boolean
    End Function

    <DllImportAttribute("CeRemote.dll", EntryPoint:="_SendFile@12", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCSendFile(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef strSrcPath As String, _
                                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strDestPath As String, _
                                Optional ByVal SetNull As Integer = 0) As Short
    End Function

    <DllImportAttribute("CeRemote.dll", EntryPoint:="_GetFile@12", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCGetFile(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef strSrcPath As String, _
                                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strDestPath As String, _
                                Optional ByVal SetNull As Integer = 0) As Short
    End Function

    <DllImportAttribute("CeRemote.dll", EntryPoint:="_SendTable@16", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCSendTable( _
                    <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strSrcPath As String, _
                    <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strTableList As String, _
                    ByVal bSetFalse As Boolean, _
                    <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strDestPath As String) _
                    As Short
    End Function

    <DllImportAttribute("CeRemote.dll", EntryPoint:="_GetTableNoSync@8", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCGetTable(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef strSrcPath As String, _
                                 <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strDestPath As String) _
                                 As Short
    End Function

    <DllImportAttribute("CeRemote.dll", EntryPoint:="_RemoveFile@4", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCDeleteFile(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef strFilePath As String) As Short
    End Function

    ''' <summary>
    ''' Unlike the transfer calls, which return Short, this call and the two existence checks return
    ''' a marshalled BOOL.
    ''' </summary>
    <DllImportAttribute("CeRemote.dll", EntryPoint:="_CeMakeDirectory@4", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCMakeDirectory(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef strDirPath As String) As Boolean
    End Function

    <DllImportAttribute("CeRemote.dll", EntryPoint:="_CeDirectoryExists@4", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCDirExists(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef strDirPath As String) As Boolean
    End Function

    <DllImportAttribute("CeRemote.dll", EntryPoint:="_CeFileExists@4", SetLastError:=True, CharSet:=CharSet.Ansi, _
    ExactSpelling:=True)> _
    Public Function SF_PPCFileExists(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef strFilePath As String) As Boolean
    End Function

    ''' <summary>
    ''' Blocks the calling thread for the given number of milliseconds.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
#End Region

End Module
