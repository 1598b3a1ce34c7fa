<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportForm))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtErrors = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SFTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SFTableBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TitleInfoDataSet = New BarcodePlus.TitleInfoDataSet()
        Me.SFTableTableAdapter = New BarcodePlus.TitleInfoDataSetTableAdapters.SFTableTableAdapter()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkRemoveHeaders = New System.Windows.Forms.CheckBox()
        Me.txtImportMap = New System.Windows.Forms.TextBox()
        Me.chkImportOverwrite = New System.Windows.Forms.CheckBox()
        Me.chkRemoveQuotes = New System.Windows.Forms.CheckBox()
        Me.cmboDelimiter = New System.Windows.Forms.ComboBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SFTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SFTableBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleInfoDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Location = New System.Drawing.Point(12, 271)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(539, 163)
        Me.DataGridView1.TabIndex = 0
        Me.DataGridView1.VirtualMode = True
        '
        'btnImport
        '
        Me.btnImport.BackColor = System.Drawing.Color.Gainsboro
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(436, 21)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(115, 24)
        Me.btnImport.TabIndex = 1
        Me.btnImport.Text = "Get File"
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.InitialDirectory = "C:\My Local Documents\Archive\2006\Visual Studio 2005\Projects\OOApp"
        Me.OpenFileDialog1.Title = "Please select file to import"
        '
        'txtFilePath
        '
        Me.txtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilePath.Location = New System.Drawing.Point(12, 24)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(418, 20)
        Me.txtFilePath.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Import File path:"
        '
        'txtErrors
        '
        Me.txtErrors.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtErrors.BackColor = System.Drawing.Color.White
        Me.txtErrors.ForeColor = System.Drawing.Color.Red
        Me.txtErrors.Location = New System.Drawing.Point(12, 116)
        Me.txtErrors.Multiline = True
        Me.txtErrors.Name = "txtErrors"
        Me.txtErrors.ReadOnly = True
        Me.txtErrors.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrors.Size = New System.Drawing.Size(539, 136)
        Me.txtErrors.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Import Errors:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 255)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Imported Data:"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(263, 440)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(195, 33)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Save Data to Group and Exit"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(109, 440)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(148, 33)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Exit Without Saving"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 74)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(539, 23)
        Me.ProgressBar1.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Import Progress:"
        '
        'SFTableBindingSource1
        '
        Me.SFTableBindingSource1.DataMember = "SFTable"
        Me.SFTableBindingSource1.DataSource = Me.TitleInfoDataSet
        '
        'TitleInfoDataSet
        '
        Me.TitleInfoDataSet.DataSetName = "TitleInfoDataSet"
        Me.TitleInfoDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SFTableTableAdapter
        '
        Me.SFTableTableAdapter.ClearBeforeFill = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button3)
        Me.GroupBox8.Controls.Add(Me.chkRemoveHeaders)
        Me.GroupBox8.Controls.Add(Me.txtImportMap)
        Me.GroupBox8.Controls.Add(Me.chkImportOverwrite)
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Controls.Add(Me.chkRemoveQuotes)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.cmboDelimiter)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox8.Location = New System.Drawing.Point(12, 489)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(539, 163)
        Me.GroupBox8.TabIndex = 38
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Text File Import Settings"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.Location = New System.Drawing.Point(180, 129)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(161, 28)
        Me.Button3.TabIndex = 43
        Me.Button3.Text = "Save Import Settings"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(30, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(234, 16)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Select These Columns From Text File:"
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
        'chkRemoveHeaders
        '
        Me.chkRemoveHeaders.AutoSize = True
        Me.chkRemoveHeaders.Checked = Global.BarcodePlus.My.Settings.RemoveHeaders
        Me.chkRemoveHeaders.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "RemoveHeaders", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkRemoveHeaders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemoveHeaders.Location = New System.Drawing.Point(265, 26)
        Me.chkRemoveHeaders.Name = "chkRemoveHeaders"
        Me.chkRemoveHeaders.Size = New System.Drawing.Size(196, 20)
        Me.chkRemoveHeaders.TabIndex = 39
        Me.chkRemoveHeaders.Text = "Remove Text File Headers?"
        Me.chkRemoveHeaders.UseVisualStyleBackColor = True
        '
        'txtImportMap
        '
        Me.txtImportMap.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.BarcodePlus.My.MySettings.Default, "ImportMap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtImportMap.Location = New System.Drawing.Point(265, 87)
        Me.txtImportMap.Name = "txtImportMap"
        Me.txtImportMap.Size = New System.Drawing.Size(117, 21)
        Me.txtImportMap.TabIndex = 42
        Me.txtImportMap.Text = Global.BarcodePlus.My.Settings.ImportMap
        '
        'chkImportOverwrite
        '
        Me.chkImportOverwrite.AutoSize = True
        Me.chkImportOverwrite.Checked = Global.BarcodePlus.My.Settings.ImportOverwrite
        Me.chkImportOverwrite.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.BarcodePlus.My.MySettings.Default, "ImportOverwrite", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkImportOverwrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImportOverwrite.Location = New System.Drawing.Point(16, 26)
        Me.chkImportOverwrite.Name = "chkImportOverwrite"
        Me.chkImportOverwrite.Size = New System.Drawing.Size(176, 20)
        Me.chkImportOverwrite.TabIndex = 40
        Me.chkImportOverwrite.Text = "Overwrite Desktop Data?"
        Me.chkImportOverwrite.UseVisualStyleBackColor = True
        '
        'chkRemoveQuotes
        '
        Me.chkRemoveQuotes.AutoSize = True
        Me.chkRemoveQuotes.Checked = Global.BarcodePlus.My.Settings.RemoveQuotes
        Me.chkRemoveQuotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemoveQuotes.Location = New System.Drawing.Point(265, 57)
        Me.chkRemoveQuotes.Name = "chkRemoveQuotes"
        Me.chkRemoveQuotes.Size = New System.Drawing.Size(179, 20)
        Me.chkRemoveQuotes.TabIndex = 27
        Me.chkRemoveQuotes.Text = "Remove Double Quotes?"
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
        Me.cmboDelimiter.Text = Global.BarcodePlus.My.Settings.Delimiter
        '
        'ImportForm
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(563, 664)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtErrors)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(571, 691)
        Me.MinimumSize = New System.Drawing.Size(571, 691)
        Me.Name = "ImportForm"
        Me.Text = "Data File Import"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SFTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SFTableBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleInfoDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtErrors As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SFTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TitleInfoDataSet As BarcodePlus.TitleInfoDataSet
    Friend WithEvents SFTableBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents SFTableTableAdapter As BarcodePlus.TitleInfoDataSetTableAdapters.SFTableTableAdapter
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents chkRemoveHeaders As System.Windows.Forms.CheckBox
    Friend WithEvents txtImportMap As System.Windows.Forms.TextBox
    Friend WithEvents chkImportOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkRemoveQuotes As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmboDelimiter As System.Windows.Forms.ComboBox

End Class
