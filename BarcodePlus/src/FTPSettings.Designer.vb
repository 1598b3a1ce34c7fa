<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTPSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTPSettings))
        Me.Button4 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtFTPUserName = New System.Windows.Forms.TextBox
        Me.txtFTPPassword = New System.Windows.Forms.TextBox
        Me.txtFTPServer = New System.Windows.Forms.TextBox
        Me.chkUseFTP = New System.Windows.Forms.CheckBox
        Me.chkFTPMode = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtFTPPort = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button4.Location = New System.Drawing.Point(257, 246)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(119, 28)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "Save FTP Settings"
        Me.ToolTip1.SetToolTip(Me.Button4, "Save changes and close this form.")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'txtFTPUserName
        '
        Me.txtFTPUserName.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FTPUserName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFTPUserName.Location = New System.Drawing.Point(78, 91)
        Me.txtFTPUserName.Name = "txtFTPUserName"
        Me.txtFTPUserName.Size = New System.Drawing.Size(215, 20)
        Me.txtFTPUserName.TabIndex = 9
        Me.txtFTPUserName.Text = My.MySettings.Default.FTPUserName
        Me.ToolTip1.SetToolTip(Me.txtFTPUserName, "Enter FTP Username.")
        '
        'txtFTPPassword
        '
        Me.txtFTPPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FTPPassword", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFTPPassword.Location = New System.Drawing.Point(78, 117)
        Me.txtFTPPassword.Name = "txtFTPPassword"
        Me.txtFTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtFTPPassword.Size = New System.Drawing.Size(215, 20)
        Me.txtFTPPassword.TabIndex = 10
        Me.txtFTPPassword.Text = My.MySettings.Default.FTPPassword
        Me.ToolTip1.SetToolTip(Me.txtFTPPassword, "Enter FTP Password.")
        '
        'txtFTPServer
        '
        Me.txtFTPServer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FTPServer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFTPServer.Location = New System.Drawing.Point(78, 38)
        Me.txtFTPServer.Name = "txtFTPServer"
        Me.txtFTPServer.Size = New System.Drawing.Size(215, 20)
        Me.txtFTPServer.TabIndex = 8
        Me.txtFTPServer.Text = My.MySettings.Default.FTPServer
        Me.ToolTip1.SetToolTip(Me.txtFTPServer, "Enter FTP Server URL or IP address.")
        '
        'chkUseFTP
        '
        Me.chkUseFTP.AutoSize = True
        Me.chkUseFTP.BackColor = System.Drawing.Color.Transparent
        Me.chkUseFTP.Checked = My.MySettings.Default.UseFTP
        Me.chkUseFTP.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "UseFTP", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkUseFTP.Location = New System.Drawing.Point(77, 19)
        Me.chkUseFTP.Name = "chkUseFTP"
        Me.chkUseFTP.Size = New System.Drawing.Size(75, 17)
        Me.chkUseFTP.TabIndex = 7
        Me.chkUseFTP.Text = "Use FTP"
        Me.ToolTip1.SetToolTip(Me.chkUseFTP, "Check to FTP data file after synch.")
        Me.chkUseFTP.UseVisualStyleBackColor = False
        '
        'chkFTPMode
        '
        Me.chkFTPMode.AutoSize = True
        Me.chkFTPMode.BackColor = System.Drawing.Color.Transparent
        Me.chkFTPMode.Checked = My.MySettings.Default.FTPActive
        Me.chkFTPMode.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "FTPActive", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkFTPMode.Location = New System.Drawing.Point(173, 19)
        Me.chkFTPMode.Name = "chkFTPMode"
        Me.chkFTPMode.Size = New System.Drawing.Size(123, 17)
        Me.chkFTPMode.TabIndex = 13
        Me.chkFTPMode.Text = "Use Active Mode"
        Me.ToolTip1.SetToolTip(Me.chkFTPMode, "Check to use Active FTP Mode instead of Passive")
        Me.chkFTPMode.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(23, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Server:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(4, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Username:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Password:"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.chkFTPMode)
        Me.GroupBox3.Controls.Add(Me.txtFTPPort)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.chkUseFTP)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtFTPServer)
        Me.GroupBox3.Controls.Add(Me.txtFTPPassword)
        Me.GroupBox3.Controls.Add(Me.txtFTPUserName)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(474, 159)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "FTP Settings"
        '
        'txtFTPPort
        '
        Me.txtFTPPort.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FTPPort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFTPPort.Location = New System.Drawing.Point(78, 64)
        Me.txtFTPPort.Name = "txtFTPPort"
        Me.txtFTPPort.Size = New System.Drawing.Size(215, 20)
        Me.txtFTPPort.TabIndex = 12
        Me.txtFTPPort.Text = My.MySettings.Default.FTPPort
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(29, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Port:"
        '
        'FTPSettings
        '
        Me.AcceptButton = Me.Button4
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(498, 312)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(504, 337)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(504, 337)
        Me.Name = "FTPSettings"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtFTPUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkUseFTP As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkFTPMode As System.Windows.Forms.CheckBox
    Friend WithEvents txtFTPPort As System.Windows.Forms.TextBox

End Class
