' Stands in for ADODB (ActiveX Data Objects over the Jet engine) on builds other than Windows,
' where there is none. A Connection and its Recordsets work on the .mdb file through the
' System.Data.OleDb stand-in (OleDb.vb); only the members DataFunctions calls are here.
Imports System.Data.OleDb

Namespace Global.ADODB

    Public Enum CursorLocationEnum
        adUseClientBatch = 3
    End Enum

    Public Enum CursorTypeEnum
        adOpenDynamic = 2
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Enum DataTypeEnum
        adDouble = 5
        adBoolean = 11
        adVarWChar = 202
    End Enum

    ''' <summary>
    ''' ConnectionString holds the file's path, or a Jet connection string.
    ''' </summary>
    Public Class Connection
        Public Provider As String
        Public ConnectionString As String
        Public CursorLocation As CursorLocationEnum
        Friend Db As OleDbConnection

        Public Sub Open()
            Db = New OleDbConnection(ConnectionString)
            Db.Open()
        End Sub

        Public Sub Close()
            Db.Dispose()
        End Sub

        Public Function Execute(ByVal CommandText As String, ByRef RecordsAffected As Object) As Recordset
            Using cmd As New OleDbCommand(CommandText, Db)
                RecordsAffected = cmd.ExecuteNonQuery()
            End Using
            Return Nothing
        End Function
    End Class

    Public Class Field
        Public Name As String
        ''' <summary>ADO's type code: adBoolean, adDouble, or adVarWChar for the rest.</summary>
        Public Type As DataTypeEnum
        Public Value As Object
    End Class

    ''' <summary>
    ''' A forward-only view of a query's rows: Fields hold the current row until EOF.
    ''' </summary>
    Public Class Recordset
        Public ReadOnly Fields As New List(Of Field)
        Public EOF As Boolean = True
        Private Reader As Common.DbDataReader

        Public Sub Open(ByVal Source As String, ByVal ActiveConnection As Connection, ByVal CursorType As CursorTypeEnum, ByVal LockType As LockTypeEnum)
            Reader = New OleDbCommand(Source, ActiveConnection.Db).ExecuteReader()
            For i As Integer = 0 To Reader.FieldCount - 1
                Fields.Add(New Field With {.Name = Reader.GetName(i)})
            Next
            MoveNext()
        End Sub

        Public Sub MoveNext()
            EOF = Not Reader.Read()
            For i As Integer = 0 To Fields.Count - 1
                Dim t As System.Type = Reader.GetFieldType(i)
                Fields(i).Type = If(t Is GetType(Boolean), DataTypeEnum.adBoolean, If(t Is GetType(Double), DataTypeEnum.adDouble, DataTypeEnum.adVarWChar))
                Fields(i).Value = If(EOF, Nothing, Reader.GetValue(i))
            Next
        End Sub
    End Class

End Namespace
