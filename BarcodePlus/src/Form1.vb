' Builds the main window's shared state. On construction it makes sure the per-user data folder
' holds the Access databases shipped beside the program, creates one typed dataset and table
' adapter per table, points each adapter at its .mdb file through the Jet OLE DB provider, and
' fills them. Four column-definition tables are bound to four identically styled grids that allow
' editing but no new or deleted rows, and group box captions are copied onto the matching buttons.
' The order matters: the folder is seeded before any adapter opens a file, and InitializeComponent
' runs before any control is touched. Public fields expose the datasets, adapters and file paths
' to other code.
Option Strict Off
Option Explicit On
Imports System
Imports System.IO
Imports System.Data
Imports ADODB


Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Win32 MENUINFO mask flag: with it set in fMask, SetMenuInfo reads the structure's
	''' background-brush member.
	''' </summary>
	Private Const MIM_BACKGROUND As Integer = &H2
	''' <summary>
	''' Repaints a window's menu bar, which Windows needs after a menu's appearance is changed
	''' through SetMenuInfo.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("user32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
	Private Shared Function DrawMenuBar(ByVal hwnd As IntPtr) As Integer
	End Function
	''' <summary>
	''' The structure is passed ByRef so the native function receives a pointer to it, as the Win32
	''' signature expects.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("user32.dll")> _
	Private Shared Function SetMenuInfo(ByVal hmenu As IntPtr, ByRef mi As MENUINFO) As Integer
	End Function
	''' <summary>
	''' Takes a COLORREF in 0x00BBGGRR layout, which is what ColorTranslator.ToOle produces.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("gdi32.dll")> _
	Private Shared Function CreateSolidBrush(ByVal crColor As Integer) As IntPtr
	End Function
	''' <summary>
	''' Frees a GDI object such as the brush held in BarBrush.
	''' </summary>
	<System.Runtime.InteropServices.DllImport("gdi32.dll")> _
	Private Shared Function DeleteObject(ByVal hObject As IntPtr) As Boolean
	End Function
	''' <summary>
	''' GDI brush handle created at the end of the constructor. It stays IntPtr.Zero if the
	''' constructor fails before that point.
	''' </summary>
	Dim BarBrush As IntPtr
	Friend WithEvents lblStatus As System.Windows.Forms.Label
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	Friend WithEvents dgData As System.Windows.Forms.DataGrid
	Friend WithEvents chkAccess As System.Windows.Forms.CheckBox
	Friend WithEvents chkRemoveQuotes As System.Windows.Forms.CheckBox
	Public MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents chkImportOverwrite As System.Windows.Forms.CheckBox
	Friend WithEvents txtImportMap As System.Windows.Forms.TextBox
	Friend WithEvents chkRemoveHeaders As System.Windows.Forms.CheckBox
	Friend WithEvents chkCreateHeaders As System.Windows.Forms.CheckBox
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Friend WithEvents ImportGroup1 As System.Windows.Forms.Button
	Friend WithEvents ImportGroup4 As System.Windows.Forms.Button
	Friend WithEvents ImportGroup3 As System.Windows.Forms.Button
	Friend WithEvents ImportGroup2 As System.Windows.Forms.Button
	Friend WithEvents chkClear As System.Windows.Forms.CheckBox
	Friend WithEvents chkUpdate As System.Windows.Forms.CheckBox
	Friend WithEvents lblConfigPath As System.Windows.Forms.TextBox
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents SatForms As AxSFrmAXLib70.AxSFrmAX70
	Friend WithEvents chkCombine As System.Windows.Forms.CheckBox
	Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
	Friend WithEvents chkAppend As System.Windows.Forms.CheckBox
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents btnUser1 As System.Windows.Forms.Button
	Friend WithEvents btnBarcodePlus As System.Windows.Forms.Button
	Friend WithEvents btnBarcodeQty As System.Windows.Forms.Button
	Friend WithEvents btnUser2 As System.Windows.Forms.Button
	Friend WithEvents btnUser3 As System.Windows.Forms.Button
	Friend WithEvents Button7 As System.Windows.Forms.Button
	Friend WithEvents chkTAB As System.Windows.Forms.CheckBox
	Friend WithEvents chkOverwrite As System.Windows.Forms.CheckBox
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Friend WithEvents btnTab As System.Windows.Forms.Button
	Friend WithEvents btnCSV As System.Windows.Forms.Button
	Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
	Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
	Friend WithEvents DirListBox1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	''' <summary>
	''' A System.Timers.Timer raises Elapsed on a thread-pool thread unless its SynchronizingObject
	''' is set. Handlers that touch controls depend on that property.
	''' </summary>
	Friend WithEvents Timer2 As System.Timers.Timer
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
	Friend WithEvents chkWindows As System.Windows.Forms.CheckBox
	Friend WithEvents chkPalm As System.Windows.Forms.CheckBox
	Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents Plus As System.Windows.Forms.GroupBox
	Friend WithEvents Button11 As System.Windows.Forms.Button
	Friend WithEvents chkPlus As System.Windows.Forms.CheckBox
	Friend WithEvents dgPlus As System.Windows.Forms.DataGrid
	Friend WithEvents User1 As System.Windows.Forms.GroupBox
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents chkUser1 As System.Windows.Forms.CheckBox
	Friend WithEvents dgUser1 As System.Windows.Forms.DataGrid
	Friend WithEvents User2 As System.Windows.Forms.GroupBox
	Friend WithEvents chkUser2 As System.Windows.Forms.CheckBox
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents dgUser2 As System.Windows.Forms.DataGrid
	Friend WithEvents User3 As System.Windows.Forms.GroupBox
	Friend WithEvents chkUser3 As System.Windows.Forms.CheckBox
	Friend WithEvents Button5 As System.Windows.Forms.Button
	Friend WithEvents dgUser3 As System.Windows.Forms.DataGrid
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
	Friend WithEvents Synch As System.Windows.Forms.TabPage
	Friend WithEvents Group As System.Windows.Forms.TabPage
	Friend WithEvents View As System.Windows.Forms.TabPage
	Friend WithEvents Configure As System.Windows.Forms.TabPage
	Friend WithEvents chkCSV As System.Windows.Forms.CheckBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents chkUpload As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	Friend WithEvents cmboDelimiter As System.Windows.Forms.ComboBox
	Friend WithEvents Label13 As System.Windows.Forms.Label

	''' <summary>
	''' Shared default instance of the form. The constructor sets it once, and only while it is
	''' still Nothing.
	''' </summary>
	Private Shared m_vb6FormDefInstance As Form1
	''' <summary>
	''' When this flag is set, the instance under construction is recorded as the default no matter
	''' which type the entry point belongs to.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

#Region "Windows Form Designer support code "
	''' <summary>
	''' The constructor does all start-up work. Any exception inside the main Try skips every later
	''' step, InitializeComponent included, and is reported only by a message box.
	''' </summary>
	Public Sub New()
		MyBase.New()
		' Only the first qualifying instance becomes the default; later instances leave the shared
		' field untouched.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing for an assembly without one. The empty Catch keeps
                ' construction going in that case.
                Try 
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If

        Try
            ' In Visual Basic, field initializers run right after MyBase.New(), so MyDataFolder
            ' already holds its application-data path here.
            If Not FolderExists(MyDataFolder) Then
                Directory.CreateDirectory(MyDataFolder)
                ' Source ends with a backslash so that source & entry.Name forms a full path.
                dim source as string = system.windows.forms.application.startuppath & "\Database\"
                ' GetFileSystemInfos returns subdirectories as well as files, and each entry's
                ' name is passed to File.Copy.
                dim sourceDir as DirectoryInfo = new DirectoryInfo(source)
                dim entry as FileSystemInfo
                for each entry in sourceDir.GetFileSystemInfos()
                    ' The folder was created just above, so File.Copy without overwrite finds no
                    ' existing target on this first run.
                    system.io.file.Copy(source & entry.Name, MyDataFolder & entry.Name)
                next    
            Else
                ' The folder is seeded again when version.txt is absent, so version.txt marks a
                ' completed copy. A file already present in the data folder, as an interrupted copy
                ' leaves it, is kept; only the missing ones are copied.
                If Not FileExists(MyDataFolder & "version.txt") Then
                    dim source as string = system.windows.forms.application.startuppath & "\Database\"
                    dim sourceDir as DirectoryInfo = new DirectoryInfo(source)
                    dim entry as FileSystemInfo
                    for each entry in sourceDir.GetFileSystemInfos()
                        ' Without the FileExists check, File.Copy would throw on the first file
                        ' already present and abort the whole constructor.
                        If Not FileExists(MyDataFolder & entry.Name) Then system.io.file.Copy(source & entry.Name, MyDataFolder & entry.Name)
                    next    
                End If
            End If
            
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            ' The form starts with the "barcode" group selected.
            myGroup = "barcode"
            ' The adapters and datasets are created after InitializeComponent and before the
            ' connection strings below are assigned, because an adapter must exist before its
            ' Connection can be set.
            BarcodeAdapter1 = New Barcode_DataSetTableAdapters.BarcodeAdapter
            Barcode_Dataset1 = New Barcode_DataSet
            dsGroup1 = New BarcodePlus_DataSet
            daGroup1 = New BarcodePlus_DataSetTableAdapters.SFTableTableAdapter
            dsGroup2 = New User1DataSet
            daGroup2 = New User1DataSetTableAdapters.SFTableTableAdapter
            dsGroup3 = New User2DataSet
            daGroup3 = New User2DataSetTableAdapters.SFTableTableAdapter
            dsGroup4 = New User3DataSet
            daGroup4 = New User3DataSetTableAdapters.SFTableTableAdapter
            dsGroup1Cols = New PlusColsDataSet
            daGroup1Cols = New PlusColsDataSetTableAdapters.SFTableTableAdapter
            dsGroup2Cols = New User1ColsDataSet
            daGroup2Cols = New User1ColsDataSetTableAdapters.SFTableTableAdapter
            dsGroup3Cols = New User2ColsDataSet
            daGroup3Cols = New User2ColsDataSetTableAdapters.SFTableTableAdapter
            dsGroup4Cols = New User3ColsDataSet
            daGroup4Cols = New User3ColsDataSetTableAdapters.SFTableTableAdapter
            dsTitle1 = New TitleInfoDataSet
            daTitle1 = New TitleInfoDataSetTableAdapters.SFTableTableAdapter
            'Set paths for local databases
            'TitleInfo
            strTitleInfo = MyDataFolder & "TitleInfo.mdb"
            ' The doubled quotes put quotation marks around the path inside Data Source, so folder
            ' names with spaces parse. The file resolves to the same path as strTitleInfo, since
            ' both start from the application-data folder.
            daTitle1.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\TitleInfo.mdb"""
            'Barcode database
            strBarcode = MyDataFolder & "Barcode.mdb"
            ' This adapter opens Desktop_Barcode.mdb, while strBarcode above holds the path of
            ' Barcode.mdb in the same folder.
            BarcodeAdapter1.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\Desktop_Barcode.mdb"""
            'Plus database
            strPlusCols = MyDataFolder & "PlusCols.mdb"
            ' Each group has two databases: a "Cols" file holding its column definitions and a
            ' Desktop_ file holding its records, each with its own adapter.
            daGroup1Cols.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\PlusCols.mdb"""
            strBarcodePlus = MyDataFolder & "Barcode+.mdb"
            daGroup1.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\Desktop_Barcode+.mdb"""
            'User1 database
            strUser1Cols = MyDataFolder & "User1Cols.mdb"
            daGroup2Cols.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\User1Cols.mdb"""
            strUser1 = MyDataFolder & "User1.mdb"
            daGroup2.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\Desktop_User1.mdb"""
            'User2 database
            strUser2Cols = MyDataFolder & "User2Cols.mdb"
            daGroup3Cols.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\User2Cols.mdb"""
            strUser2 = MyDataFolder & "User2.mdb"
            daGroup3.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\Desktop_User2.mdb"""
            'User3 database
            strUser3Cols = MyDataFolder & "User3Cols.mdb"
            daGroup4Cols.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\User3Cols.mdb"""
            strUser3 = MyDataFolder & "User3.mdb"
            daGroup4.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\Desktop_User3.mdb"""

            ' Fill opens the adapter's connection if it is closed and closes it again afterwards.
            ' A missing or locked .mdb throws here and ends the rest of the setup.
            daGroup1Cols.Fill(dsGroup1Cols.SFTable)
            daGroup2Cols.Fill(dsGroup2Cols.SFTable)
            daGroup3Cols.Fill(dsGroup3Cols.SFTable)
            daGroup4Cols.Fill(dsGroup4Cols.SFTable)

            ' The record tables of the four groups and the title table are loaded after the column
            ' tables. Only the column tables are bound to grids in this constructor.
            daGroup1.Fill(dsGroup1.SFTable)
            daGroup2.Fill(dsGroup2.SFTable)
            daGroup3.Fill(dsGroup3.SFTable)
            daGroup4.Fill(dsGroup4.SFTable)
            daTitle1.Fill(dsTitle1.SFTable)

            Try
                ' A stored path equal to the old folder under Program Files is moved to the
                ' Documents folder and saved. Visual Basic's = compares strings binary by default,
                ' so "C:\Program Files\X\data" matches only with exactly that casing and no
                ' trailing backslash.
                If My.Settings.MyPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\barcode+\data" Then
                    My.Settings.MyPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Barcode+ Data\"
                    My.Settings.Save()
                End If

                ' Setting Path to a folder that does not exist throws. The inner Catch keeps that
                ' from aborting the constructor and leaves the list box on its default folder.
                DirListBox1.Path = My.Settings.MyPath
            Catch Ex As Exception
            End Try

            'Create DataGrid for Plus columns
            Dim ts1 As New DataGridTableStyle
            ' A table style applies only when MappingName matches the TableName of the bound
            ' table, here the SFTable of each Cols dataset.
            ts1.MappingName = "SFTable"
            ts1.AllowSorting = False
            Dim NameCol As New DataGridTextBoxColumn
            ' Column styles bind by column name, so each Cols table must have Plus, Width and
            ' Required columns. The grid shows only these three, under the headers given.
            NameCol.MappingName = "Plus"
            NameCol.HeaderText = "Name"
            NameCol.Width = 132
            ts1.GridColumnStyles.Add(NameCol)
            Dim WidthCol As New DataGridTextBoxColumn
            WidthCol.MappingName = "Width"
            WidthCol.HeaderText = "Width"
            WidthCol.Width = 39
            WidthCol.Alignment = HorizontalAlignment.Center
            ts1.GridColumnStyles.Add(WidthCol)
            ' A bool column with AllowNull False toggles only between checked and unchecked, never
            ' the indeterminate state.
            Dim RequiredCol As New DataGridBoolColumn
            RequiredCol.MappingName = "Required"
            RequiredCol.HeaderText = "Required"
            RequiredCol.AllowNull = False
            ' The three columns end a pixel short of the 256-pixel grid and its 35-pixel row
            ' headers: Mono's DataGrid throws when a cell is selected in a last column that fills
            ' the grid exactly.
            RequiredCol.Width = 49
            ts1.GridColumnStyles.Add(RequiredCol)
            'Bind Form Level Data Grid control to Master Datagrid
            dgPlus.TableStyles.Add(ts1)


            ' The four style blocks differ only in the grid they are added to. A change to a
            ' column's width or mapping has to be repeated in every block to keep the grids alike.
            Dim ts2 As New DataGridTableStyle
            ts2.MappingName = "SFTable"
            ts2.AllowSorting = False
            Dim NameCol2 As New DataGridTextBoxColumn
            NameCol2.MappingName = "Plus"
            NameCol2.HeaderText = "Name"
            NameCol2.Width = 132
            ts2.GridColumnStyles.Add(NameCol2)
            Dim WidthCol2 As New DataGridTextBoxColumn
            WidthCol2.MappingName = "Width"
            WidthCol2.HeaderText = "Width"
            WidthCol2.Width = 39
            WidthCol2.Alignment = HorizontalAlignment.Center
            ts2.GridColumnStyles.Add(WidthCol2)
            Dim RequiredCol2 As New DataGridBoolColumn
            RequiredCol2.MappingName = "Required"
            RequiredCol2.HeaderText = "Required"
            RequiredCol2.AllowNull = False
            RequiredCol2.Width = 49
            ts2.GridColumnStyles.Add(RequiredCol2)
            'Bind Form Level Data Grid control to Master Datagrid
            dgUser1.TableStyles.Add(ts2)

            Dim ts3 As New DataGridTableStyle
            ts3.MappingName = "SFTable"
            ts3.AllowSorting = False
            Dim NameCol3 As New DataGridTextBoxColumn
            NameCol3.MappingName = "Plus"
            NameCol3.HeaderText = "Name"
            NameCol3.Width = 132
            ts3.GridColumnStyles.Add(NameCol3)
            Dim WidthCol3 As New DataGridTextBoxColumn
            WidthCol3.MappingName = "Width"
            WidthCol3.HeaderText = "Width"
            WidthCol3.Width = 39
            WidthCol3.Alignment = HorizontalAlignment.Center
            ts3.GridColumnStyles.Add(WidthCol3)
            Dim RequiredCol3 As New DataGridBoolColumn
            RequiredCol3.MappingName = "Required"
            RequiredCol3.HeaderText = "Required"
            RequiredCol3.AllowNull = False
            RequiredCol3.Width = 49
            ts3.GridColumnStyles.Add(RequiredCol3)
            'Bind Form Level Data Grid control to Master Datagrid
            dgUser2.TableStyles.Add(ts3)

            Dim ts4 As New DataGridTableStyle
            ts4.MappingName = "SFTable"
            ts4.AllowSorting = False
            Dim NameCol4 As New DataGridTextBoxColumn
            NameCol4.MappingName = "Plus"
            NameCol4.HeaderText = "Name"
            NameCol4.Width = 132
            ts4.GridColumnStyles.Add(NameCol4)
            Dim WidthCol4 As New DataGridTextBoxColumn
            WidthCol4.MappingName = "Width"
            WidthCol4.HeaderText = "Width"
            WidthCol4.Width = 39
            WidthCol4.Alignment = HorizontalAlignment.Center
            ts4.GridColumnStyles.Add(WidthCol4)
            Dim RequiredCol4 As New DataGridBoolColumn
            RequiredCol4.MappingName = "Required"
            RequiredCol4.HeaderText = "Required"
            RequiredCol4.AllowNull = False
            RequiredCol4.Width = 49
            ts4.GridColumnStyles.Add(RequiredCol4)
            'Bind Form Level Data Grid control to Master Datagrid
            dgUser3.TableStyles.Add(ts4)


            ' DataTableCollection lookups ignore case when no two tables differ only by case, so
            ' "SFtable" finds SFTable. A DataGrid bound to a DataTable shows its DefaultView, so
            ' these flags let users edit existing cells but neither add nor delete rows.
            dsGroup1Cols.Tables("SFtable").DefaultView.AllowNew = False
            dsGroup1Cols.Tables("SFtable").DefaultView.AllowEdit = True
            dsGroup1Cols.Tables("SFtable").DefaultView.AllowDelete = False
            ' The view restrictions are set before binding, so the grid picks them up from its
            ' first display.
            dgPlus.DataSource = dsGroup1Cols.SFTable
            dgPlus.AllowSorting = False
            dgPlus.Refresh()

            dsGroup2Cols.Tables("SFtable").DefaultView.AllowNew = False
            dsGroup2Cols.Tables("SFtable").DefaultView.AllowEdit = True
            dsGroup2Cols.Tables("SFtable").DefaultView.AllowDelete = False
            dgUser1.DataSource = dsGroup2Cols.SFTable
            dgUser1.AllowSorting = False
            dgUser1.Refresh()

            dsGroup3Cols.Tables("SFtable").DefaultView.AllowNew = False
            dsGroup3Cols.Tables("SFtable").DefaultView.AllowEdit = True
            dsGroup3Cols.Tables("SFtable").DefaultView.AllowDelete = False
            dgUser2.DataSource = dsGroup3Cols.SFTable
            dgUser2.AllowSorting = False
            dgUser2.Refresh()

            dsGroup4Cols.Tables("SFtable").DefaultView.AllowNew = False
            dsGroup4Cols.Tables("SFtable").DefaultView.AllowEdit = True
            dsGroup4Cols.Tables("SFtable").DefaultView.AllowDelete = False
            dgUser3.DataSource = dsGroup4Cols.SFTable
            dgUser3.AllowSorting = False
            dgUser3.Refresh()

            ' Button captions follow the group box captions set in InitializeComponent. Renaming a
            ' group box in the designer therefore renames its button.
            btnBarcodePlus.Text = Plus.Text
            btnUser1.Text = User1.Text
            btnUser2.Text = User2.Text
            btnUser3.Text = User3.Text


            ' For example, a group box captioned "Stock" yields an import button reading "Stock
            ' Import".
            ImportGroup1.Text = Plus.Text & " Import"
            ImportGroup2.Text = User1.Text & " Import"
            ImportGroup3.Text = User2.Text & " Import"
            ImportGroup4.Text = User3.Text & " Import"

            dgData.CaptionVisible = False

            ' With OwnerDrawFixed, the tab headers are painted through the TabControl's DrawItem
            ' event rather than by the control itself.
            TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed
            ' ToOle turns white into the COLORREF &HFFFFFF. The resulting brush handle is kept in
            ' BarBrush until it is released with DeleteObject.
            BarBrush = CreateSolidBrush(System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))

        Catch Ex As Exception
            ' After this message the constructor still returns, leaving every step after the
            ' failure undone.
            MsgBox(Ex.Message)
        End Try
		

	End Sub
#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim spin As String
    Dim myComplete As String
    ''' <summary>
    ''' Set to "barcode" in the constructor.
    ''' </summary>
    Dim myGroup As String

  

	Dim FirstTime As Boolean
	''' <summary>
	''' Short counters hold at most 32767. Larger counts overflow.
	''' </summary>
	Dim FileCount As Short
	Dim FileCntr As Short
	Dim XferCntr As Short
	Dim Synchronizing As Boolean
	' 0 = not sync
	' 1 = uploading current Log database
	' 2 = downloading current group
	' 3 = completed
	Dim SynchState As Integer
	' 0 = not getting
	' 1 = getting user supplemental files
	Dim GettingFiles As Boolean
	''' <summary>
	''' Declared without bounds, so this array is Nothing until it is assigned or ReDim'd.
	''' </summary>
	Public GetList() As String
    Public SendList() As String
	Public GetCount As Short
	Public SendCount As Short
	Public CreatorID As String
	Public VersionMajor As Short
	Public VersionMinor As Short
	Public PDAPath As String
    ''' <summary>
    ''' The adapters and datasets below are Nothing until the constructor creates them and are
    ''' Public so other code can reach them.
    ''' </summary>
    Public BarcodeAdapter1 As Barcode_DataSetTableAdapters.BarcodeAdapter


    Public Barcode_Dataset1 As Barcode_DataSet

    ''' <summary>
    ''' Each group pairs a record dataset and adapter (dsGroupN/daGroupN) with a column-definition
    ''' pair (dsGroupNCols/daGroupNCols). Group 1 maps to the Plus grid and groups 2–4 to
    ''' User1–User3.
    ''' </summary>
    Public dsGroup1 As BarcodePlus_DataSet
    Public daGroup1 As BarcodePlus.BarcodePlus_DataSetTableAdapters.SFTableTableAdapter

    Public dsGroup2 As User1DataSet
    Public daGroup2 As BarcodePlus.User1DataSetTableAdapters.SFTableTableAdapter

    Public dsGroup3 As User2DataSet
    Public daGroup3 As BarcodePlus.User2DataSetTableAdapters.SFTableTableAdapter

    Public dsGroup4 As User3DataSet
    Public daGroup4 As BarcodePlus.User3DataSetTableAdapters.SFTableTableAdapter

    Public dsGroup1Cols As PlusColsDataSet
    Public daGroup1Cols As BarcodePlus.PlusColsDataSetTableAdapters.SFTableTableAdapter

    Public dsGroup2Cols As User1ColsDataSet
    Public daGroup2Cols As BarcodePlus.User1ColsDataSetTableAdapters.SFTableTableAdapter

    Public dsGroup3Cols As User2ColsDataSet
    Public daGroup3Cols As BarcodePlus.User2ColsDataSetTableAdapters.SFTableTableAdapter

    Public dsGroup4Cols As User3ColsDataSet
    Public daGroup4Cols As BarcodePlus.User3ColsDataSetTableAdapters.SFTableTableAdapter

    Public dsTitle1 As TitleInfoDataSet
    Public daTitle1 As BarcodePlus.TitleInfoDataSetTableAdapters.SFTableTableAdapter

    ''' <summary>
    ''' The trailing backslash lets file names be appended directly, as in MyDataFolder &amp;
    ''' "version.txt".
    ''' </summary>
    Public MyDataFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Raltetec Software\Barcode+\"
    ''' <summary>
    ''' Same folder that the settings migration in the constructor writes into MyPath.
    ''' </summary>
    Public MyFileFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Barcode+ Data\"


    ''' <summary>
    ''' These path strings are assigned in the constructor from MyDataFolder. The adapters'
    ''' connection strings are built separately and do not read them.
    ''' </summary>
    Public strTitleInfo As String

    Public strBarcode As String

    Public strPlusCols As String
    Public strBarcodePlus As String

    Public strUser1Cols As String
    Public strUser1 As String

    Public strUser2Cols As String
    Public strUser2 As String

    Public strUser3Cols As String
    Public strUser3 As String

    ''' <summary>
    ''' No DataTable is assigned in this constructor, so these stay Nothing until set elsewhere.
    ''' </summary>
    Dim dtBarcode As DataTable
    Dim dtBarcodePlus As DataTable
    Dim dtUser1 As DataTable
    Dim dtUser2 As DataTable
    Dim dtUser3 As DataTable

    ''' <summary>
    ''' These strings are never assigned in this constructor and start as Nothing.
    ''' </summary>
    Public taBarcode As String
    Public taTitleInfo As String
    Public taGroup1 As String
    Public taGroup1Cols As String
    Public taGroup2 As String
    Public taGroup2Cols As String
    Public taGroup3 As String
    Public taGroup3Cols As String
    Public taGroup4 As String
    Public taGroup4Cols As String
End Class
