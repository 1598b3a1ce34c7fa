Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkUser3 = New System.Windows.Forms.CheckBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.chkUser2 = New System.Windows.Forms.CheckBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.chkUser1 = New System.Windows.Forms.CheckBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.chkPlus = New System.Windows.Forms.CheckBox
        Me.chkAccess = New System.Windows.Forms.CheckBox
        Me.GetTables = New System.Windows.Forms.Button
        Me.btnCSV = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.btnUser3 = New System.Windows.Forms.Button
        Me.btnUser2 = New System.Windows.Forms.Button
        Me.btnUser1 = New System.Windows.Forms.Button
        Me.btnBarcodePlus = New System.Windows.Forms.Button
        Me.btnBarcodeQty = New System.Windows.Forms.Button
        Me.SendTables2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.SendTables = New System.Windows.Forms.Button
        Me.ImportGroup2 = New System.Windows.Forms.Button
        Me.ImportGroup3 = New System.Windows.Forms.Button
        Me.ImportGroup4 = New System.Windows.Forms.Button
        Me.chkWindows = New System.Windows.Forms.CheckBox
        Me.chkPalm = New System.Windows.Forms.CheckBox
        Me.chkRemoveHeaders = New System.Windows.Forms.CheckBox
        Me.txtImportMap = New System.Windows.Forms.TextBox
        Me.chkImportOverwrite = New System.Windows.Forms.CheckBox
        Me.chkRemoveQuotes = New System.Windows.Forms.CheckBox
        Me.cmboDelimiter = New System.Windows.Forms.ComboBox
        Me.chkClear = New System.Windows.Forms.CheckBox
        Me.chkUpload = New System.Windows.Forms.CheckBox
        Me.chkUpdate = New System.Windows.Forms.CheckBox
        Me.chkOverwrite = New System.Windows.Forms.CheckBox
        Me.chkCreateHeaders = New System.Windows.Forms.CheckBox
        Me.chkTAB = New System.Windows.Forms.CheckBox
        Me.chkCSV = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Synch = New System.Windows.Forms.TabPage
        Me.lblStatus = New System.Windows.Forms.Label
        Me.DirListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.View = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ImportGroup1 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnTab = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.dgData = New System.Windows.Forms.DataGrid
        Me.Group = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.User3 = New System.Windows.Forms.GroupBox
        Me.dgUser3 = New System.Windows.Forms.DataGrid
        Me.User2 = New System.Windows.Forms.GroupBox
        Me.dgUser2 = New System.Windows.Forms.DataGrid
        Me.User1 = New System.Windows.Forms.GroupBox
        Me.dgUser1 = New System.Windows.Forms.DataGrid
        Me.Plus = New System.Windows.Forms.GroupBox
        Me.dgPlus = New System.Windows.Forms.DataGrid
        Me.Configure = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkAppend = New System.Windows.Forms.CheckBox
        Me.chkCombine = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblConfigPath = New System.Windows.Forms.TextBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Timer2 = New System.Timers.Timer
        Me.CfgDialog = New AxMSComDlg.AxCommonDialog
        Me.SatForms = New AxSFrmAXLib70.AxSFrmAX70
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.TabControl1.SuspendLayout()
        Me.Synch.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.View.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.User3.SuspendLayout()
        CType(Me.dgUser3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.User2.SuspendLayout()
        CType(Me.dgUser2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.User1.SuspendLayout()
        CType(Me.dgUser1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Plus.SuspendLayout()
        CType(Me.dgPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Configure.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Timer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CfgDialog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SatForms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkUser3
        '
        Me.chkUser3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser3.ForeColor = System.Drawing.Color.Black
        Me.chkUser3.Location = New System.Drawing.Point(6, 204)
        Me.chkUser3.Name = "chkUser3"
        Me.chkUser3.Size = New System.Drawing.Size(260, 24)
        Me.chkUser3.TabIndex = 34
        Me.chkUser3.Text = "Allow Duplicates"
        Me.ToolTip1.SetToolTip(Me.chkUser3, "Allow duplicates to be scanned.")
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(6, 19)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 24)
        Me.Button5.TabIndex = 30
        Me.Button5.Text = "Change Title"
        Me.ToolTip1.SetToolTip(Me.Button5, "Click to change a group's title. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the " & _
                "Save Settings button to upload" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "changes to the barcode scanner device.")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'chkUser2
        '
        Me.chkUser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser2.ForeColor = System.Drawing.Color.Black
        Me.chkUser2.Location = New System.Drawing.Point(8, 204)
        Me.chkUser2.Name = "chkUser2"
        Me.chkUser2.Size = New System.Drawing.Size(258, 24)
        Me.chkUser2.TabIndex = 34
        Me.chkUser2.Text = "Allow Duplicates"
        Me.ToolTip1.SetToolTip(Me.chkUser2, "Allow duplicates to be scanned.")
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(6, 19)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 24)
        Me.Button4.TabIndex = 30
        Me.Button4.Text = "Change Title"
        Me.ToolTip1.SetToolTip(Me.Button4, "Click to change a group's title. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the " & _
                "Save Settings button to upload" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "changes to the barcode scanner device.")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(8, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 24)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "Change Title"
        Me.ToolTip1.SetToolTip(Me.Button2, "Click to change a group's title. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the " & _
                "Save Settings button to upload" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "changes to the barcode scanner device.")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'chkUser1
        '
        Me.chkUser1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser1.ForeColor = System.Drawing.Color.Black
        Me.chkUser1.Location = New System.Drawing.Point(6, 204)
        Me.chkUser1.Name = "chkUser1"
        Me.chkUser1.Size = New System.Drawing.Size(258, 24)
        Me.chkUser1.TabIndex = 29
        Me.chkUser1.Text = "Allow Duplicates"
        Me.ToolTip1.SetToolTip(Me.chkUser1, "Allow duplicates to be scanned.")
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(6, 19)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 24)
        Me.Button11.TabIndex = 30
        Me.Button11.Text = "Change Title"
        Me.ToolTip1.SetToolTip(Me.Button11, "Click to change a group's title. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click the " & _
                "Save Settings button to upload" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "changes to the barcode scanner device.")
        Me.Button11.UseVisualStyleBackColor = False
        '
        'chkPlus
        '
        Me.chkPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlus.ForeColor = System.Drawing.Color.Black
        Me.chkPlus.Location = New System.Drawing.Point(8, 204)
        Me.chkPlus.Name = "chkPlus"
        Me.chkPlus.Size = New System.Drawing.Size(259, 24)
        Me.chkPlus.TabIndex = 29
        Me.chkPlus.Text = "Allow Duplicates"
        Me.ToolTip1.SetToolTip(Me.chkPlus, "Allow duplicates to be scanned.")
        '
        'chkAccess
        '
        Me.chkAccess.AutoSize = True
        Me.chkAccess.Checked = True
        Me.chkAccess.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAccess.Enabled = False
        Me.chkAccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAccess.Location = New System.Drawing.Point(265, 53)
        Me.chkAccess.Name = "chkAccess"
        Me.chkAccess.Size = New System.Drawing.Size(189, 20)
        Me.chkAccess.TabIndex = 3
        Me.chkAccess.Text = "Access Database  (default)"
        Me.ToolTip1.SetToolTip(Me.chkAccess, "A MS Access Database will be created by default.")
        Me.chkAccess.UseVisualStyleBackColor = True
        '
        'GetTables
        '
        Me.GetTables.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GetTables.Cursor = System.Windows.Forms.Cursors.Default
        Me.GetTables.FlatAppearance.BorderSize = 0
        Me.GetTables.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetTables.ForeColor = System.Drawing.Color.Transparent
        Me.GetTables.Image = CType(resources.GetObject("GetTables.Image"), System.Drawing.Image)
        Me.GetTables.Location = New System.Drawing.Point(214, 216)
        Me.GetTables.Margin = New System.Windows.Forms.Padding(0)
        Me.GetTables.Name = "GetTables"
        Me.GetTables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GetTables.Size = New System.Drawing.Size(164, 146)
        Me.GetTables.TabIndex = 0
        Me.GetTables.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.GetTables, "Click here to synchronize data " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "between the barcode scanner" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and t" & _
                "he desktop.")
        Me.GetTables.UseVisualStyleBackColor = False
        '
        'btnCSV
        '
        Me.btnCSV.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCSV.Location = New System.Drawing.Point(164, 21)
        Me.btnCSV.Name = "btnCSV"
        Me.btnCSV.Size = New System.Drawing.Size(112, 23)
        Me.btnCSV.TabIndex = 13
        Me.btnCSV.Text = "View CSV Format"
        Me.ToolTip1.SetToolTip(Me.btnCSV, "Click to view selected group's Comma Delimited Text File.")
        Me.btnCSV.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(233, 352)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(112, 23)
        Me.Button7.TabIndex = 8
        Me.Button7.Text = "Save Edits"
        Me.ToolTip1.SetToolTip(Me.Button7, "Click to save edited data to the database.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This action will also create new da" & _
                "ta files.")
        Me.Button7.UseVisualStyleBackColor = False
        '
        'btnUser3
        '
        Me.btnUser3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnUser3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser3.Location = New System.Drawing.Point(448, 80)
        Me.btnUser3.Name = "btnUser3"
        Me.btnUser3.Size = New System.Drawing.Size(112, 23)
        Me.btnUser3.TabIndex = 7
        Me.btnUser3.Text = "User 3"
        Me.ToolTip1.SetToolTip(Me.btnUser3, "Click to view data.")
        Me.btnUser3.UseVisualStyleBackColor = False
        '
        'btnUser2
        '
        Me.btnUser2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnUser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser2.Location = New System.Drawing.Point(336, 80)
        Me.btnUser2.Name = "btnUser2"
        Me.btnUser2.Size = New System.Drawing.Size(112, 23)
        Me.btnUser2.TabIndex = 6
        Me.btnUser2.Text = "User 2"
        Me.ToolTip1.SetToolTip(Me.btnUser2, "Click to view data.")
        Me.btnUser2.UseVisualStyleBackColor = False
        '
        'btnUser1
        '
        Me.btnUser1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnUser1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser1.Location = New System.Drawing.Point(224, 80)
        Me.btnUser1.Name = "btnUser1"
        Me.btnUser1.Size = New System.Drawing.Size(112, 23)
        Me.btnUser1.TabIndex = 2
        Me.btnUser1.Text = "User 1"
        Me.ToolTip1.SetToolTip(Me.btnUser1, "Click to view data.")
        Me.btnUser1.UseVisualStyleBackColor = False
        '
        'btnBarcodePlus
        '
        Me.btnBarcodePlus.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnBarcodePlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBarcodePlus.Location = New System.Drawing.Point(112, 80)
        Me.btnBarcodePlus.Name = "btnBarcodePlus"
        Me.btnBarcodePlus.Size = New System.Drawing.Size(112, 23)
        Me.btnBarcodePlus.TabIndex = 1
        Me.btnBarcodePlus.Text = "Barcode+ Standard"
        Me.ToolTip1.SetToolTip(Me.btnBarcodePlus, "Click to view data.")
        Me.btnBarcodePlus.UseVisualStyleBackColor = False
        '
        'btnBarcodeQty
        '
        Me.btnBarcodeQty.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnBarcodeQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBarcodeQty.Location = New System.Drawing.Point(24, 80)
        Me.btnBarcodeQty.Name = "btnBarcodeQty"
        Me.btnBarcodeQty.Size = New System.Drawing.Size(88, 23)
        Me.btnBarcodeQty.TabIndex = 0
        Me.btnBarcodeQty.Text = "Barcode+ QTY"
        Me.ToolTip1.SetToolTip(Me.btnBarcodeQty, "Click to view data.")
        Me.btnBarcodeQty.UseVisualStyleBackColor = False
        '
        'SendTables2
        '
        Me.SendTables2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SendTables2.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendTables2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendTables2.ForeColor = System.Drawing.Color.Black
        Me.SendTables2.Image = CType(resources.GetObject("SendTables2.Image"), System.Drawing.Image)
        Me.SendTables2.Location = New System.Drawing.Point(506, 8)
        Me.SendTables2.Name = "SendTables2"
        Me.SendTables2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendTables2.Size = New System.Drawing.Size(72, 72)
        Me.SendTables2.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.SendTables2, "Click to save changes to the custom Groups and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "upload these changes to the barcode scanner.")
        Me.SendTables2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(16, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 24)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "&Change Location"
        Me.ToolTip1.SetToolTip(Me.Button1, "Click to change the save location for data files.")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'SendTables
        '
        Me.SendTables.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SendTables.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendTables.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendTables.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendTables.Image = CType(resources.GetObject("SendTables.Image"), System.Drawing.Image)
        Me.SendTables.Location = New System.Drawing.Point(506, 8)
        Me.SendTables.Name = "SendTables"
        Me.SendTables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendTables.Size = New System.Drawing.Size(72, 72)
        Me.SendTables.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.SendTables, "Click to save the application settings and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "upload settings to a barcode scanner.")
        Me.SendTables.UseVisualStyleBackColor = False
        '
        'ImportGroup2
        '
        Me.ImportGroup2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImportGroup2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportGroup2.Location = New System.Drawing.Point(153, 60)
        Me.ImportGroup2.Name = "ImportGroup2"
        Me.ImportGroup2.Size = New System.Drawing.Size(131, 24)
        Me.ImportGroup2.TabIndex = 38
        Me.ImportGroup2.Text = "Text File Import"
        Me.ToolTip1.SetToolTip(Me.ImportGroup2, "Click to import a data Text file to this group.")
        Me.ImportGroup2.UseVisualStyleBackColor = False
        '
        'ImportGroup3
        '
        Me.ImportGroup3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImportGroup3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportGroup3.Location = New System.Drawing.Point(290, 60)
        Me.ImportGroup3.Name = "ImportGroup3"
        Me.ImportGroup3.Size = New System.Drawing.Size(131, 24)
        Me.ImportGroup3.TabIndex = 39
        Me.ImportGroup3.Text = "Text File Import"
        Me.ToolTip1.SetToolTip(Me.ImportGroup3, "Click to import a data Text file to this group.")
        Me.ImportGroup3.UseVisualStyleBackColor = False
        '
        'ImportGroup4
        '
        Me.ImportGroup4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImportGroup4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportGroup4.Location = New System.Drawing.Point(427, 60)
        Me.ImportGroup4.Name = "ImportGroup4"
        Me.ImportGroup4.Size = New System.Drawing.Size(131, 24)
        Me.ImportGroup4.TabIndex = 40
        Me.ImportGroup4.Text = "Text File Import"
        Me.ToolTip1.SetToolTip(Me.ImportGroup4, "Click to import a data Text file to this group.")
        Me.ImportGroup4.UseVisualStyleBackColor = False
        '
        'chkWindows
        '
        Me.chkWindows.Checked = Global.BarcodePlus.My.MySettings.Default.Windows
        Me.chkWindows.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWindows.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWindows.Location = New System.Drawing.Point(16, 20)
        Me.chkWindows.Name = "chkWindows"
        Me.chkWindows.Size = New System.Drawing.Size(120, 20)
        Me.chkWindows.TabIndex = 0
        Me.chkWindows.Text = "Windows Mobile"
        Me.ToolTip1.SetToolTip(Me.chkWindows, "Check this box when using a Pocket PC, Windows Mobile or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Windows CE 5.0 device.")
        '
        'chkPalm
        '
        Me.chkPalm.Checked = Global.BarcodePlus.My.MySettings.Default.Palm
        Me.chkPalm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPalm.Location = New System.Drawing.Point(160, 20)
        Me.chkPalm.Name = "chkPalm"
        Me.chkPalm.Size = New System.Drawing.Size(80, 20)
        Me.chkPalm.TabIndex = 1
        Me.chkPalm.Text = "Palm"
        Me.ToolTip1.SetToolTip(Me.chkPalm, "Check this box to use a Palm OS barcode scanner.")
        '
        'chkRemoveHeaders
        '
        Me.chkRemoveHeaders.AutoSize = True
        Me.chkRemoveHeaders.Checked = Global.BarcodePlus.My.MySettings.Default.RemoveHeaders
        Me.chkRemoveHeaders.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "RemoveHeaders", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkRemoveHeaders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemoveHeaders.Location = New System.Drawing.Point(265, 26)
        Me.chkRemoveHeaders.Name = "chkRemoveHeaders"
        Me.chkRemoveHeaders.Size = New System.Drawing.Size(196, 20)
        Me.chkRemoveHeaders.TabIndex = 39
        Me.chkRemoveHeaders.Text = "Remove Text File Headers?"
        Me.ToolTip1.SetToolTip(Me.chkRemoveHeaders, "Check this box to remove the first row of text from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a text file.  This row is sometimes a list of column" & _
                " headers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and not actual data." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chkRemoveHeaders.UseVisualStyleBackColor = True
        '
        'txtImportMap
        '
        Me.txtImportMap.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.BarcodePlus.My.MySettings.Default, "ImportMap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtImportMap.Location = New System.Drawing.Point(265, 87)
        Me.txtImportMap.Name = "txtImportMap"
        Me.txtImportMap.Size = New System.Drawing.Size(117, 21)
        Me.txtImportMap.TabIndex = 42
        Me.txtImportMap.Text = Global.BarcodePlus.My.MySettings.Default.ImportMap
        Me.ToolTip1.SetToolTip(Me.txtImportMap, resources.GetString("txtImportMap.ToolTip"))
        '
        'chkImportOverwrite
        '
        Me.chkImportOverwrite.AutoSize = True
        Me.chkImportOverwrite.Checked = Global.BarcodePlus.My.MySettings.Default.ImportOverwrite
        Me.chkImportOverwrite.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "ImportOverwrite", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkImportOverwrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImportOverwrite.Location = New System.Drawing.Point(16, 26)
        Me.chkImportOverwrite.Name = "chkImportOverwrite"
        Me.chkImportOverwrite.Size = New System.Drawing.Size(176, 20)
        Me.chkImportOverwrite.TabIndex = 40
        Me.chkImportOverwrite.Text = "Overwrite Desktop Data?"
        Me.ToolTip1.SetToolTip(Me.chkImportOverwrite, "Check this box to overwrite Barcode+ data when importing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a text file.  This action will replace a groups cu" & _
                "rrent data with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the data from the text file.")
        Me.chkImportOverwrite.UseVisualStyleBackColor = True
        '
        'chkRemoveQuotes
        '
        Me.chkRemoveQuotes.AutoSize = True
        Me.chkRemoveQuotes.Checked = Global.BarcodePlus.My.MySettings.Default.RemoveQuotes
        Me.chkRemoveQuotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemoveQuotes.Location = New System.Drawing.Point(265, 57)
        Me.chkRemoveQuotes.Name = "chkRemoveQuotes"
        Me.chkRemoveQuotes.Size = New System.Drawing.Size(179, 20)
        Me.chkRemoveQuotes.TabIndex = 27
        Me.chkRemoveQuotes.Text = "Remove Double Quotes?"
        Me.ToolTip1.SetToolTip(Me.chkRemoveQuotes, "Check this box to remove double quotes from data fields.")
        Me.chkRemoveQuotes.UseVisualStyleBackColor = True
        '
        'cmboDelimiter
        '
        Me.cmboDelimiter.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.BarcodePlus.My.MySettings.Default, "Delimiter", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmboDelimiter.Items.AddRange(New Object() {",", "Tab", ";", "|"})
        Me.cmboDelimiter.Location = New System.Drawing.Point(16, 55)
        Me.cmboDelimiter.Name = "cmboDelimiter"
        Me.cmboDelimiter.Size = New System.Drawing.Size(56, 23)
        Me.cmboDelimiter.TabIndex = 0
        Me.cmboDelimiter.Text = Global.BarcodePlus.My.MySettings.Default.Delimiter
        Me.ToolTip1.SetToolTip(Me.cmboDelimiter, "Choose a delimiter for seperating data in the Text File.")
        '
        'chkClear
        '
        Me.chkClear.Checked = Global.BarcodePlus.My.MySettings.Default.ClearScanner
        Me.chkClear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClear.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "ClearScanner", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClear.Location = New System.Drawing.Point(262, 24)
        Me.chkClear.Name = "chkClear"
        Me.chkClear.Size = New System.Drawing.Size(234, 24)
        Me.chkClear.TabIndex = 25
        Me.chkClear.Text = "Clear Scanner Data after Sync?"
        Me.ToolTip1.SetToolTip(Me.chkClear, "Check this box to clear scanned data from " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the scanner after synchron" & _
                "ization.  This action" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cannot be performed in conjunction with the Uplo" & _
                "ad " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Group Data to Device action.")
        '
        'chkUpload
        '
        Me.chkUpload.Checked = Global.BarcodePlus.My.MySettings.Default.UploadGroups
        Me.chkUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpload.Location = New System.Drawing.Point(16, 24)
        Me.chkUpload.Name = "chkUpload"
        Me.chkUpload.Size = New System.Drawing.Size(240, 24)
        Me.chkUpload.TabIndex = 24
        Me.chkUpload.Text = "Upload Data to Device?"
        Me.ToolTip1.SetToolTip(Me.chkUpload, "Check this box to upload desktop data to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the device.  This action cannot be used in conjunction with " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Cl" & _
                "ear Scanner Data after Sync option.")
        '
        'chkUpdate
        '
        Me.chkUpdate.AutoSize = True
        Me.chkUpdate.Checked = Global.BarcodePlus.My.MySettings.Default.UpdateDesktop
        Me.chkUpdate.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "UpdateDesktop", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpdate.Location = New System.Drawing.Point(16, 26)
        Me.chkUpdate.Name = "chkUpdate"
        Me.chkUpdate.Size = New System.Drawing.Size(165, 20)
        Me.chkUpdate.TabIndex = 23
        Me.chkUpdate.Text = "Update Desktop Data?"
        Me.ToolTip1.SetToolTip(Me.chkUpdate, "Check this box to update desktop data, using the first field as the identifier..")
        Me.chkUpdate.UseVisualStyleBackColor = True
        '
        'chkOverwrite
        '
        Me.chkOverwrite.Checked = Global.BarcodePlus.My.MySettings.Default.Overwrite
        Me.chkOverwrite.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "Overwrite", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkOverwrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOverwrite.Location = New System.Drawing.Point(264, 24)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(232, 24)
        Me.chkOverwrite.TabIndex = 22
        Me.chkOverwrite.Text = "Overwrite Desktop Data?"
        Me.ToolTip1.SetToolTip(Me.chkOverwrite, "Check this box to overwrite data on the desktop with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "data from the scanner.  This action wi" & _
                "ll erase the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "desktop data.")
        '
        'chkCreateHeaders
        '
        Me.chkCreateHeaders.AutoSize = True
        Me.chkCreateHeaders.Checked = Global.BarcodePlus.My.MySettings.Default.CreateHeaders
        Me.chkCreateHeaders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateHeaders.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "CreateHeaders", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkCreateHeaders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreateHeaders.Location = New System.Drawing.Point(16, 53)
        Me.chkCreateHeaders.Name = "chkCreateHeaders"
        Me.chkCreateHeaders.Size = New System.Drawing.Size(178, 20)
        Me.chkCreateHeaders.TabIndex = 4
        Me.chkCreateHeaders.Text = "Create Column Headers?"
        Me.ToolTip1.SetToolTip(Me.chkCreateHeaders, "Check this box to use the predefined group field names" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as the Text File column headers.")
        Me.chkCreateHeaders.UseVisualStyleBackColor = True
        '
        'chkTAB
        '
        Me.chkTAB.Checked = Global.BarcodePlus.My.MySettings.Default.Tab
        Me.chkTAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTAB.Location = New System.Drawing.Point(265, 24)
        Me.chkTAB.Name = "chkTAB"
        Me.chkTAB.Size = New System.Drawing.Size(128, 24)
        Me.chkTAB.TabIndex = 2
        Me.chkTAB.Text = "Tab Delimitted"
        Me.ToolTip1.SetToolTip(Me.chkTAB, "Check this box to create a data file seperated by Tab characters.")
        '
        'chkCSV
        '
        Me.chkCSV.Checked = Global.BarcodePlus.My.MySettings.Default.CSV
        Me.chkCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCSV.Location = New System.Drawing.Point(16, 24)
        Me.chkCSV.Name = "chkCSV"
        Me.chkCSV.Size = New System.Drawing.Size(232, 24)
        Me.chkCSV.TabIndex = 1
        Me.chkCSV.Text = "Comma Seperated Value (CSV)"
        Me.ToolTip1.SetToolTip(Me.chkCSV, "Check this box to create a data file seperated by commas.")
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(298, 119)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 24)
        Me.Button3.TabIndex = 39
        Me.Button3.Text = "&FTP Settings"
        Me.ToolTip1.SetToolTip(Me.Button3, "Click to change the save location for data files.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Synch)
        Me.TabControl1.Controls.Add(Me.View)
        Me.TabControl1.Controls.Add(Me.Group)
        Me.TabControl1.Controls.Add(Me.Configure)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(151, 25)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(600, 664)
        Me.TabControl1.TabIndex = 2
        '
        'Synch
        '
        Me.Synch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Synch.Controls.Add(Me.lblStatus)
        Me.Synch.Controls.Add(Me.DirListBox1)
        Me.Synch.Controls.Add(Me.Label8)
        Me.Synch.Controls.Add(Me.PictureBox2)
        Me.Synch.Controls.Add(Me.GetTables)
        Me.Synch.Location = New System.Drawing.Point(4, 29)
        Me.Synch.Name = "Synch"
        Me.Synch.Size = New System.Drawing.Size(592, 631)
        Me.Synch.TabIndex = 2
        Me.Synch.Text = "Syncronize Scanner     "
        Me.Synch.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(16, 372)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(568, 48)
        Me.lblStatus.TabIndex = 30
        Me.lblStatus.Text = "Synchronize Barcode Scanner"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DirListBox1
        '
        Me.DirListBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DirListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DirListBox1.Enabled = False
        Me.DirListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DirListBox1.FormattingEnabled = True
        Me.DirListBox1.IntegralHeight = False
        Me.DirListBox1.Location = New System.Drawing.Point(200, 452)
        Me.DirListBox1.Name = "DirListBox1"
        Me.DirListBox1.Size = New System.Drawing.Size(216, 112)
        Me.DirListBox1.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(32, 420)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(552, 24)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Text and Data File Location"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(47, 32)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(504, 136)
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'View
        '
        Me.View.BackColor = System.Drawing.Color.WhiteSmoke
        Me.View.Controls.Add(Me.GroupBox3)
        Me.View.Controls.Add(Me.GroupBox4)
        Me.View.Controls.Add(Me.PictureBox6)
        Me.View.Controls.Add(Me.btnUser3)
        Me.View.Controls.Add(Me.btnUser2)
        Me.View.Controls.Add(Me.btnUser1)
        Me.View.Controls.Add(Me.btnBarcodePlus)
        Me.View.Controls.Add(Me.btnBarcodeQty)
        Me.View.Controls.Add(Me.GroupBox5)
        Me.View.Location = New System.Drawing.Point(4, 29)
        Me.View.Name = "View"
        Me.View.Size = New System.Drawing.Size(592, 631)
        Me.View.TabIndex = 1
        Me.View.Text = "View Data          "
        Me.View.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ImportGroup4)
        Me.GroupBox3.Controls.Add(Me.ImportGroup3)
        Me.GroupBox3.Controls.Add(Me.ImportGroup2)
        Me.GroupBox3.Controls.Add(Me.ProgressBar1)
        Me.GroupBox3.Controls.Add(Me.ImportGroup1)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 504)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(576, 100)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Text File Import"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(16, 30)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(542, 24)
        Me.ProgressBar1.TabIndex = 37
        '
        'ImportGroup1
        '
        Me.ImportGroup1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImportGroup1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportGroup1.Location = New System.Drawing.Point(16, 60)
        Me.ImportGroup1.Name = "ImportGroup1"
        Me.ImportGroup1.Size = New System.Drawing.Size(131, 24)
        Me.ImportGroup1.TabIndex = 36
        Me.ImportGroup1.Text = "Text File Import"
        Me.ImportGroup1.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnTab)
        Me.GroupBox4.Controls.Add(Me.btnCSV)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 443)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(576, 55)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "View Data Files"
        '
        'btnTab
        '
        Me.btnTab.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTab.Location = New System.Drawing.Point(303, 21)
        Me.btnTab.Name = "btnTab"
        Me.btnTab.Size = New System.Drawing.Size(112, 23)
        Me.btnTab.TabIndex = 12
        Me.btnTab.Text = "View TAB Format"
        Me.btnTab.UseVisualStyleBackColor = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(15, 15)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(172, 33)
        Me.PictureBox6.TabIndex = 26
        Me.PictureBox6.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.dgData)
        Me.GroupBox5.Controls.Add(Me.Button7)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(576, 381)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Scanned Data"
        '
        'dgData
        '
        Me.dgData.DataMember = ""
        Me.dgData.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgData.Location = New System.Drawing.Point(16, 53)
        Me.dgData.Name = "dgData"
        Me.dgData.Size = New System.Drawing.Size(536, 293)
        Me.dgData.TabIndex = 0
        '
        'Group
        '
        Me.Group.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Group.Controls.Add(Me.Label11)
        Me.Group.Controls.Add(Me.RichTextBox1)
        Me.Group.Controls.Add(Me.PictureBox1)
        Me.Group.Controls.Add(Me.User3)
        Me.Group.Controls.Add(Me.User2)
        Me.Group.Controls.Add(Me.User1)
        Me.Group.Controls.Add(Me.Plus)
        Me.Group.Controls.Add(Me.SendTables2)
        Me.Group.Location = New System.Drawing.Point(4, 29)
        Me.Group.Name = "Group"
        Me.Group.Size = New System.Drawing.Size(592, 631)
        Me.Group.TabIndex = 3
        Me.Group.Text = "Data Group Settings        "
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(482, 83)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 16)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Upload Settings"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(16, 64)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(472, 24)
        Me.RichTextBox1.TabIndex = 34
        Me.RichTextBox1.Text = "Custom Data groups can contain 1-8 customized data fields.  "
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(184, 30)
        Me.PictureBox1.TabIndex = 24
        Me.PictureBox1.TabStop = False
        '
        'User3
        '
        Me.User3.Controls.Add(Me.chkUser3)
        Me.User3.Controls.Add(Me.Button5)
        Me.User3.Controls.Add(Me.dgUser3)
        Me.User3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User3.ForeColor = System.Drawing.Color.Black
        Me.User3.Location = New System.Drawing.Point(312, 352)
        Me.User3.Name = "User3"
        Me.User3.Size = New System.Drawing.Size(272, 251)
        Me.User3.TabIndex = 12
        Me.User3.TabStop = False
        Me.User3.Text = "User Defined 3"
        '
        'dgUser3
        '
        Me.dgUser3.AllowNavigation = False
        Me.dgUser3.AllowSorting = False
        Me.dgUser3.AlternatingBackColor = System.Drawing.Color.WhiteSmoke
        Me.dgUser3.BackgroundColor = System.Drawing.Color.Silver
        Me.dgUser3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgUser3.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgUser3.CaptionVisible = False
        Me.dgUser3.DataMember = ""
        Me.dgUser3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgUser3.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgUser3.Location = New System.Drawing.Point(8, 49)
        Me.dgUser3.Name = "dgUser3"
        Me.dgUser3.Size = New System.Drawing.Size(256, 174)
        Me.dgUser3.TabIndex = 35
        '
        'User2
        '
        Me.User2.Controls.Add(Me.chkUser2)
        Me.User2.Controls.Add(Me.Button4)
        Me.User2.Controls.Add(Me.dgUser2)
        Me.User2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User2.ForeColor = System.Drawing.Color.Black
        Me.User2.Location = New System.Drawing.Point(16, 352)
        Me.User2.Name = "User2"
        Me.User2.Size = New System.Drawing.Size(272, 251)
        Me.User2.TabIndex = 11
        Me.User2.TabStop = False
        Me.User2.Text = "User Defined 2"
        '
        'dgUser2
        '
        Me.dgUser2.AllowNavigation = False
        Me.dgUser2.AllowSorting = False
        Me.dgUser2.AlternatingBackColor = System.Drawing.Color.WhiteSmoke
        Me.dgUser2.BackgroundColor = System.Drawing.Color.Silver
        Me.dgUser2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgUser2.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgUser2.CaptionVisible = False
        Me.dgUser2.DataMember = ""
        Me.dgUser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgUser2.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgUser2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgUser2.Location = New System.Drawing.Point(8, 49)
        Me.dgUser2.Name = "dgUser2"
        Me.dgUser2.Size = New System.Drawing.Size(256, 174)
        Me.dgUser2.TabIndex = 35
        '
        'User1
        '
        Me.User1.Controls.Add(Me.Button2)
        Me.User1.Controls.Add(Me.chkUser1)
        Me.User1.Controls.Add(Me.dgUser1)
        Me.User1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.User1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User1.ForeColor = System.Drawing.Color.Black
        Me.User1.Location = New System.Drawing.Point(312, 96)
        Me.User1.Name = "User1"
        Me.User1.Size = New System.Drawing.Size(272, 240)
        Me.User1.TabIndex = 10
        Me.User1.TabStop = False
        Me.User1.Text = "User Defined 1"
        '
        'dgUser1
        '
        Me.dgUser1.AllowNavigation = False
        Me.dgUser1.AllowSorting = False
        Me.dgUser1.AlternatingBackColor = System.Drawing.Color.WhiteSmoke
        Me.dgUser1.BackgroundColor = System.Drawing.Color.Silver
        Me.dgUser1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgUser1.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgUser1.CaptionVisible = False
        Me.dgUser1.DataMember = ""
        Me.dgUser1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgUser1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgUser1.Location = New System.Drawing.Point(8, 49)
        Me.dgUser1.Name = "dgUser1"
        Me.dgUser1.Size = New System.Drawing.Size(256, 174)
        Me.dgUser1.TabIndex = 31
        '
        'Plus
        '
        Me.Plus.Controls.Add(Me.Button11)
        Me.Plus.Controls.Add(Me.chkPlus)
        Me.Plus.Controls.Add(Me.dgPlus)
        Me.Plus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Plus.ForeColor = System.Drawing.Color.Black
        Me.Plus.Location = New System.Drawing.Point(16, 96)
        Me.Plus.Name = "Plus"
        Me.Plus.Size = New System.Drawing.Size(272, 240)
        Me.Plus.TabIndex = 5
        Me.Plus.TabStop = False
        Me.Plus.Text = "Standard Fields"
        '
        'dgPlus
        '
        Me.dgPlus.AllowNavigation = False
        Me.dgPlus.AllowSorting = False
        Me.dgPlus.AlternatingBackColor = System.Drawing.Color.WhiteSmoke
        Me.dgPlus.BackgroundColor = System.Drawing.Color.Silver
        Me.dgPlus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgPlus.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgPlus.CaptionVisible = False
        Me.dgPlus.DataMember = ""
        Me.dgPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgPlus.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgPlus.Location = New System.Drawing.Point(8, 49)
        Me.dgPlus.Name = "dgPlus"
        Me.dgPlus.Size = New System.Drawing.Size(256, 174)
        Me.dgPlus.TabIndex = 35
        '
        'Configure
        '
        Me.Configure.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Configure.Controls.Add(Me.Button3)
        Me.Configure.Controls.Add(Me.GroupBox9)
        Me.Configure.Controls.Add(Me.GroupBox8)
        Me.Configure.Controls.Add(Me.GroupBox7)
        Me.Configure.Controls.Add(Me.RichTextBox2)
        Me.Configure.Controls.Add(Me.GroupBox6)
        Me.Configure.Controls.Add(Me.Label1)
        Me.Configure.Controls.Add(Me.GroupBox1)
        Me.Configure.Controls.Add(Me.PictureBox5)
        Me.Configure.Controls.Add(Me.GroupBox2)
        Me.Configure.Controls.Add(Me.SendTables)
        Me.Configure.Location = New System.Drawing.Point(4, 29)
        Me.Configure.Name = "Configure"
        Me.Configure.Size = New System.Drawing.Size(592, 631)
        Me.Configure.TabIndex = 0
        Me.Configure.Text = "Configure          "
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.chkWindows)
        Me.GroupBox9.Controls.Add(Me.chkPalm)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.Black
        Me.GroupBox9.Location = New System.Drawing.Point(15, 102)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(256, 54)
        Me.GroupBox9.TabIndex = 38
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Scanner Device Type"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkRemoveHeaders)
        Me.GroupBox8.Controls.Add(Me.txtImportMap)
        Me.GroupBox8.Controls.Add(Me.chkImportOverwrite)
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.chkRemoveQuotes)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.cmboDelimiter)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox8.Location = New System.Drawing.Point(15, 459)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(504, 125)
        Me.GroupBox8.TabIndex = 37
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Text File Import Options"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(30, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(234, 16)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Select These Columns From Text File:"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(78, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(194, 24)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "File Data Field Seperator"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkClear)
        Me.GroupBox7.Controls.Add(Me.chkUpload)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox7.Location = New System.Drawing.Point(15, 397)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(504, 56)
        Me.GroupBox7.TabIndex = 36
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Upload to Scanner Options"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.Location = New System.Drawing.Point(15, 64)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(456, 32)
        Me.RichTextBox2.TabIndex = 35
        Me.RichTextBox2.Text = "Device, data and download settings:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkAppend)
        Me.GroupBox6.Controls.Add(Me.chkCombine)
        Me.GroupBox6.Controls.Add(Me.chkUpdate)
        Me.GroupBox6.Controls.Add(Me.chkOverwrite)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox6.Location = New System.Drawing.Point(15, 309)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(504, 82)
        Me.GroupBox6.TabIndex = 34
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Scanner Download to Desktop Options"
        '
        'chkAppend
        '
        Me.chkAppend.AutoSize = True
        Me.chkAppend.Checked = Global.BarcodePlus.My.MySettings.Default.AppendDesktop
        Me.chkAppend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAppend.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "AppendDesktop", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkAppend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAppend.Location = New System.Drawing.Point(265, 52)
        Me.chkAppend.Name = "chkAppend"
        Me.chkAppend.Size = New System.Drawing.Size(168, 20)
        Me.chkAppend.TabIndex = 25
        Me.chkAppend.Text = "Append Desktop Data?"
        Me.chkAppend.UseVisualStyleBackColor = True
        '
        'chkCombine
        '
        Me.chkCombine.AutoSize = True
        Me.chkCombine.Checked = Global.BarcodePlus.My.MySettings.Default.MergeQtys
        Me.chkCombine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCombine.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "MergeQtys", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkCombine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCombine.Location = New System.Drawing.Point(16, 52)
        Me.chkCombine.Name = "chkCombine"
        Me.chkCombine.Size = New System.Drawing.Size(205, 20)
        Me.chkCombine.TabIndex = 24
        Me.chkCombine.Text = "Combine Barcode Quantities?"
        Me.chkCombine.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(499, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Save Settings"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblConfigPath)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(15, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(504, 56)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data File Save Location"
        '
        'lblConfigPath
        '
        Me.lblConfigPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.BarcodePlus.My.MySettings.Default, "MyPath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblConfigPath.Location = New System.Drawing.Point(147, 25)
        Me.lblConfigPath.Name = "lblConfigPath"
        Me.lblConfigPath.Size = New System.Drawing.Size(349, 21)
        Me.lblConfigPath.TabIndex = 9
        Me.lblConfigPath.Text = Global.BarcodePlus.My.MySettings.Default.MyPath
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(15, 15)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(172, 24)
        Me.PictureBox5.TabIndex = 23
        Me.PictureBox5.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkCreateHeaders)
        Me.GroupBox2.Controls.Add(Me.chkAccess)
        Me.GroupBox2.Controls.Add(Me.chkTAB)
        Me.GroupBox2.Controls.Add(Me.chkCSV)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(15, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(504, 79)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "File Types To Create"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.MenuItem1, Me.MenuItem6})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5})
        Me.mnuFile.Text = " &File"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "Exit"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3})
        Me.MenuItem1.Text = "Install Barcode+ To Scanner"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Install to Palm Device"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "Install to Win CE Device"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7, Me.MenuItem8, Me.MenuItem9})
        Me.MenuItem6.Text = "About"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 0
        Me.MenuItem7.Text = "About Barcode+"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 2
        Me.MenuItem9.Text = "View the Manual"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.SynchronizingObject = Me
        '
        'CfgDialog
        '
        Me.CfgDialog.Enabled = True
        Me.CfgDialog.Location = New System.Drawing.Point(256, 8)
        Me.CfgDialog.Name = "CfgDialog"
        Me.CfgDialog.OcxState = CType(resources.GetObject("CfgDialog.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CfgDialog.Size = New System.Drawing.Size(32, 32)
        Me.CfgDialog.TabIndex = 1
        '
        'SatForms
        '
        Me.SatForms.Location = New System.Drawing.Point(0, 0)
        Me.SatForms.Name = "SatForms"
        Me.SatForms.OcxState = CType(resources.GetObject("SatForms.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SatForms.Size = New System.Drawing.Size(32, 32)
        Me.SatForms.TabIndex = 3
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Nothing
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        '
        'Form1
        '
        Me.AcceptButton = Me.GetTables
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(620, 714)
        Me.Controls.Add(Me.SatForms)
        Me.Controls.Add(Me.CfgDialog)
        Me.Controls.Add(Me.TabControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 57)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(628, 741)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(628, 741)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Raltetec Barcode+"
        Me.TabControl1.ResumeLayout(False)
        Me.Synch.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.View.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.User3.ResumeLayout(False)
        CType(Me.dgUser3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.User2.ResumeLayout(False)
        CType(Me.dgUser2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.User1.ResumeLayout(False)
        CType(Me.dgUser1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Plus.ResumeLayout(False)
        CType(Me.dgPlus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Configure.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Timer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CfgDialog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SatForms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
