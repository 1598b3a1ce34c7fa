' Stand-in for the Satellite Forms control (ProgID SFrmAX.SFrmAXCtrl.70) with HotSync and the
' Palm. The Palm is the folder named by the environment variable SCANNER_PALM_DIR: no such
' variable or folder means no Palm in its cradle. CreateObject finds SatFormsControl by its ProgId,
' so AxSFrmAX70 (AxSFrmAXLib70) hosts it unchanged. A table on the Palm is a table file of
' PalmTable.vb named as SFConvertPDB.exe names it (EMGM90300_BARCODE.PDB for Barcode.mdb).
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

''' <summary>
''' The control object: CopyTableToPalmPilot and GetTableFromPalmPilot queue a transfer for the
''' next HotSync (SF_FlushCommandQueue), and the _DSFrmAXEvents connection point takes the sinks
''' the HotSyncStatus events go to. The other members are not called.
''' </summary>
<ProgId("SFrmAX.SFrmAXCtrl.70")> _
Public Class SatFormsControl
    Implements SFrmAXLib70._DSFrmAX, IConnectionPointContainer, IConnectionPoint

    Private Const CONNECT_E_NOCONNECTION As Integer = &H80040200
    Private Const CONNECT_E_CANNOTCONNECT As Integer = &H80040202

    Private ReadOnly sinks As New Dictionary(Of Integer, SFrmAXLib70._DSFrmAXEvents)
    Private lastCookie As Integer

    ' The HotSync's queue of transfers, and the controls with sinks, which hear its events.
    Private Shared ReadOnly pending As New Queue(Of PalmTransfer)
    Private Shared ReadOnly listening As New List(Of SatFormsControl)

    Public Sub CopyTableToPalmPilot(ByVal pszFilename As String, ByVal pszCreatorID As String, ByVal pszSDDI_DllName As String, ByVal dwCreateFlag As Integer, ByVal byVersionMajor As Byte, ByVal byVersionMinor As Byte) Implements SFrmAXLib70._DSFrmAX.CopyTableToPalmPilot
        pending.Enqueue(New PalmTransfer(True, pszFilename, pszCreatorID, dwCreateFlag, byVersionMajor, byVersionMinor))
    End Sub

    Public Sub GetTableFromPalmPilot(ByVal pszFilename As String, ByVal pszCreatorID As String, ByVal pszSDDI_DllName As String, ByVal dwCreateFlag As Integer, ByVal byVersionMajor As Byte, ByVal byVersionMinor As Byte) Implements SFrmAXLib70._DSFrmAX.GetTableFromPalmPilot
        pending.Enqueue(New PalmTransfer(False, pszFilename, pszCreatorID, dwCreateFlag, byVersionMajor, byVersionMinor))
    End Sub

    ''' <summary>
    ''' Calls HotSyncStatus on every sink of every control; a sink may unadvise while it is called.
    ''' </summary>
    Private Shared Sub RaiseHotSyncStatus(ByVal statusCode As Integer, ByVal param As Integer)
        For Each control As SatFormsControl In listening.ToArray()
            For Each sink As SFrmAXLib70._DSFrmAXEvents In New List(Of SFrmAXLib70._DSFrmAXEvents)(control.sinks.Values)
                sink.HotSyncStatus(statusCode, param)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Runs the HotSync: HotSyncStatus 2 (starting), 1 (user name read), then each queued transfer
    ''' in turn, including those queued by the handlers meanwhile, each followed by 3 with param 1,
    ''' or 0 when it failed. Returns 0 when every transfer succeeded, 2 when one failed, and 1,
    ''' raising nothing and dropping the queue, when there is no Palm.
    ''' </summary>
    Friend Shared Function HotSync() As Integer
        Dim palmDir As String = Environment.GetEnvironmentVariable("SCANNER_PALM_DIR")
        If String.IsNullOrEmpty(palmDir) OrElse Not Directory.Exists(palmDir) Then
            pending.Clear()
            Return 1
        End If
        Dim result As Integer = 0
        Try
            RaiseHotSyncStatus(2, 0)
            RaiseHotSyncStatus(1, 0)
            While pending.Count > 0
                If pending.Dequeue().Run(palmDir) Then
                    RaiseHotSyncStatus(3, 1)
                Else
                    RaiseHotSyncStatus(3, 0)
                    result = 2
                End If
            End While
        Finally
            ' A handler that throws ends the HotSync; what it left queued is not kept for the next.
            pending.Clear()
        End Try
        Return result
    End Function

#Region "Connection point for _DSFrmAXEvents"
    Public Sub FindConnectionPoint(ByRef riid As Guid, <Out()> ByRef ppCP As IConnectionPoint) Implements IConnectionPointContainer.FindConnectionPoint
        If riid <> GetType(SFrmAXLib70._DSFrmAXEvents).GUID Then
            Throw New COMException("No connection point for " & riid.ToString(), CONNECT_E_NOCONNECTION)
        End If
        ppCP = Me
    End Sub

    Public Sub GetConnectionInterface(<Out()> ByRef pIID As Guid) Implements IConnectionPoint.GetConnectionInterface
        pIID = GetType(SFrmAXLib70._DSFrmAXEvents).GUID
    End Sub

    Public Sub GetConnectionPointContainer(<Out()> ByRef ppCPC As IConnectionPointContainer) Implements IConnectionPoint.GetConnectionPointContainer
        ppCPC = Me
    End Sub

    ''' <summary>
    ''' Keeps the sink under a new cookie; the control takes part in HotSyncs while it has one.
    ''' </summary>
    Public Sub Advise(ByVal pUnkSink As Object, <Out()> ByRef pdwCookie As Integer) Implements IConnectionPoint.Advise
        Dim sink As SFrmAXLib70._DSFrmAXEvents = TryCast(pUnkSink, SFrmAXLib70._DSFrmAXEvents)
        If sink Is Nothing Then Throw New COMException("The sink does not implement _DSFrmAXEvents", CONNECT_E_CANNOTCONNECT)
        lastCookie += 1
        sinks.Add(lastCookie, sink)
        pdwCookie = lastCookie
        If Not listening.Contains(Me) Then listening.Add(Me)
    End Sub

    Public Sub Unadvise(ByVal dwCookie As Integer) Implements IConnectionPoint.Unadvise
        If Not sinks.Remove(dwCookie) Then Throw New COMException("No sink with cookie " & dwCookie, CONNECT_E_NOCONNECTION)
        If sinks.Count = 0 Then listening.Remove(Me)
    End Sub

    Public Sub EnumConnectionPoints(<Out()> ByRef ppEnum As IEnumConnectionPoints) Implements IConnectionPointContainer.EnumConnectionPoints
        Throw New NotImplementedException()
    End Sub

    Public Sub EnumConnections(<Out()> ByRef ppEnum As IEnumConnections) Implements IConnectionPoint.EnumConnections
        Throw New NotImplementedException()
    End Sub
#End Region

#Region "Not called by the program"
    Public Function InstallPrcFileToPalmPilot(ByVal Filename As String, ByVal HotSyncUserId As Integer) As Integer Implements SFrmAXLib70._DSFrmAX.InstallPrcFileToPalmPilot
        Throw New NotImplementedException()
    End Function

    Public Function HsGetFirstUser(ByRef HotSyncUserId As Integer, ByRef HotSyncUserName As String, ByRef HotSyncSubDir As String, ByRef fInstalled As Integer) As Integer Implements SFrmAXLib70._DSFrmAX.HsGetFirstUser
        Throw New NotImplementedException()
    End Function

    Public Function HsGetNextUser(ByRef HotSyncUserId As Integer, ByRef HotSyncUserName As String, ByRef HotSyncSubDir As String, ByRef fInstalled As Integer) As Integer Implements SFrmAXLib70._DSFrmAX.HsGetNextUser
        Throw New NotImplementedException()
    End Function

    Public Function HsFindUserById(ByVal HotSyncUserId As Integer, ByRef HotSyncUserName As String, ByRef HotSyncSubDir As String, ByRef fInstalled As Integer) As Integer Implements SFrmAXLib70._DSFrmAX.HsFindUserById
        Throw New NotImplementedException()
    End Function

    Public Function HsAddUser(ByVal HotSyncUserName As String, ByRef HotSyncUserId As Integer, ByRef HotSyncSubDir As String) As Integer Implements SFrmAXLib70._DSFrmAX.HsAddUser
        Throw New NotImplementedException()
    End Function

    Public Function HsDeleteUser(ByVal HotSyncUserId As Integer) As Integer Implements SFrmAXLib70._DSFrmAX.HsDeleteUser
        Throw New NotImplementedException()
    End Function

    Public Function HsRenameUser(ByVal HotSyncUserId As Integer, ByVal NewUserName As String) As Integer Implements SFrmAXLib70._DSFrmAX.HsRenameUser
        Throw New NotImplementedException()
    End Function

    Public Function HsCommitChanges() As Integer Implements SFrmAXLib70._DSFrmAX.HsCommitChanges
        Throw New NotImplementedException()
    End Function

    Public Function HsAbandonChanges() As Integer Implements SFrmAXLib70._DSFrmAX.HsAbandonChanges
        Throw New NotImplementedException()
    End Function

    Public Sub CopyAppToPalmPilot(ByVal pszFilename As String, ByVal pszCreatorID As String, ByVal pszSDDI_DllName As String, ByVal dwCreateFlag As Integer, ByVal byVersionMajor As Byte, ByVal byVersionMinor As Byte) Implements SFrmAXLib70._DSFrmAX.CopyAppToPalmPilot
        Throw New NotImplementedException()
    End Sub

    Public Sub AboutBox() Implements SFrmAXLib70._DSFrmAX.AboutBox
        Throw New NotImplementedException()
    End Sub
#End Region

End Class

''' <summary>
''' One queued table transfer: the .mdb to the Palm (a copy) or from it (a get).
''' </summary>
Friend NotInheritable Class PalmTransfer
    Public ReadOnly ToPalm As Boolean
    Public ReadOnly MdbPath As String
    Public ReadOnly CreatorID As String
    Public ReadOnly CreateFlag As Integer
    Public ReadOnly VersionMajor As Integer
    Public ReadOnly VersionMinor As Integer

    Public Sub New(ByVal toPalm As Boolean, ByVal mdbPath As String, ByVal creatorID As String, ByVal createFlag As Integer, ByVal versionMajor As Integer, ByVal versionMinor As Integer)
        Me.ToPalm = toPalm
        Me.MdbPath = mdbPath
        Me.CreatorID = creatorID
        Me.CreateFlag = createFlag
        Me.VersionMajor = versionMajor
        Me.VersionMinor = versionMinor
    End Sub

    ''' <summary>
    ''' Does the transfer with the Palm folder palmDir as SFConvertPDB.exe does it; False when it
    ''' fails (a missing file, for one).
    ''' </summary>
    Public Function Run(ByVal palmDir As String) As Boolean
        Dim mdb As String = PalmTable.LocalPath(MdbPath)
        Dim table As String = Path.Combine(palmDir, PalmTable.FileName(mdb, CreatorID, VersionMajor, VersionMinor))
        Try
            If ToPalm Then
                PalmTable.Write(mdb, table, CreatorID, VersionMajor, VersionMinor, CreateFlag)
            Else
                If Not File.Exists(table) Then Throw New FileNotFoundException(table & " not found on the Palm")
                PalmTable.Read(table, mdb)
            End If
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("HotSync: " & ex.Message)
            Return False
        End Try
    End Function
End Class

''' <summary>
''' The HotSync call, which Form1 makes unqualified.
''' </summary>
Public Module SatFormsHotSync

    ''' <summary>
    ''' Runs the HotSync (SatFormsControl.HotSync); the caption is not shown.
    ''' </summary>
    Public Function SF_FlushCommandQueue(ByVal caption As String) As Integer
        Return SatFormsControl.HotSync()
    End Function

End Module
