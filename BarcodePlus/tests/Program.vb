Imports BarcodePlus.My

''' <summary>
''' Starts the program's main window as My.Application does, on a data folder of its own, and
''' closes it again. The test host is the process here, so the folder is seeded as the first start
''' does from the Database folder beside the program (StartTests runs the real first start).
''' </summary>
Friend Class Program
    Implements IDisposable

    ''' <summary>
    ''' Application.StartupPath is the folder of the process's first argument. The test host is
    ''' started from the SDK's folder, so that argument is made the program beside the tests, where
    ''' its images and installers lie, as when it is started itself.
    ''' </summary>
    Private Declare Function mono_runtime_set_main_args Lib "__Internal" (ByVal argc As Integer, ByVal argv As String()) As Integer

    Shared Sub New()
        mono_runtime_set_main_args(1, {IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BarcodePlus.exe")})
    End Sub

    Public ReadOnly Home As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Public ReadOnly Form As Form1

    Public Sub New()
        ' ApplicationData follows XDG_CONFIG_HOME on this machine, so every test gets a new data
        ' folder.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Home)
        Dim data As String = IO.Path.Combine(Home, "Raltetec Software", "Barcode+")
        IO.Directory.CreateDirectory(data)
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database"))
            IO.File.Copy(file, IO.Path.Combine(data, IO.Path.GetFileName(file)))
        Next
        MyProject.Forms.Form1 = Nothing
        Form = MyProject.Forms.Form1
        Form.Show()
        Application.DoEvents()
    End Sub

    Public ReadOnly Property DataFolder As String
        Get
            Return Form.MyDataFolder.Replace("\", "/")
        End Get
    End Property

    ''' <summary>
    ''' Clicks a button as a user does, on its own tab: PerformClick ignores a button not shown.
    ''' </summary>
    Public Sub Click(ByVal button As Button)
        Dim page As Control = button
        While Not TypeOf page Is TabPage
            page = page.Parent
        End While
        Form.TabControl1.SelectedTab = DirectCast(page, TabPage)
        button.PerformClick()
    End Sub

    ''' <summary>The given columns of each row of a database in the data folder, joined by commas.</summary>
    Public Function Table(ByVal database As String, ByVal columns As String) As String()
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(DataFolder, database))
            Dim rows As New DataTable
            Using adapter As New Mono.Data.Sqlite.SqliteDataAdapter("SELECT " & columns & " FROM SFTable", connection)
                adapter.Fill(rows)
            End Using
            Return rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)).ToArray()
        End Using
    End Function

    ''' <summary>Runs a job with its message boxes answered by the caption given.</summary>
    Public Function Answering(ByVal caption As String, ByVal job As Action) As List(Of String)
        Using dialogs = BarcodePlus.Dialogs.Pressing(caption)
            job()
            Return dialogs.Texts
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Form.IsDisposed Then Form.Close()
        Form.Dispose()
        Application.DoEvents()
    End Sub

End Class
