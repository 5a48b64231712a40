<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NethostGui
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NethostGui))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Path = New System.Windows.Forms.TextBox()
        Me.NethostStart = New System.Windows.Forms.Button()
        Me.Port = New System.Windows.Forms.TextBox()
        Me.FolderLabel = New System.Windows.Forms.Label()
        Me.PortLabel = New System.Windows.Forms.Label()
        Me.PortCheck = New System.Windows.Forms.CheckBox()
        Me.UserCheck = New System.Windows.Forms.CheckBox()
        Me.UserLabel = New System.Windows.Forms.Label()
        Me.User = New System.Windows.Forms.TextBox()
        Me.SCCheck = New System.Windows.Forms.CheckBox()
        Me.Browse = New System.Windows.Forms.Button()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PasswordCheck = New System.Windows.Forms.CheckBox()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.Password = New System.Windows.Forms.TextBox()
        Me.B1 = New System.Windows.Forms.Button()
        Me.SaveMode = New System.Windows.Forms.CheckBox()
        Me.B2 = New System.Windows.Forms.Button()
        Me.B4 = New System.Windows.Forms.Button()
        Me.B3 = New System.Windows.Forms.Button()
        Me.B6 = New System.Windows.Forms.Button()
        Me.B5 = New System.Windows.Forms.Button()
        Me.TT1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'Path
        '
        Me.Path.Location = New System.Drawing.Point(59, 16)
        Me.Path.Name = "Path"
        Me.Path.Size = New System.Drawing.Size(242, 20)
        Me.Path.TabIndex = 1
        '
        'NethostStart
        '
        Me.NethostStart.Location = New System.Drawing.Point(307, 43)
        Me.NethostStart.Name = "NethostStart"
        Me.NethostStart.Size = New System.Drawing.Size(110, 23)
        Me.NethostStart.TabIndex = 2
        Me.NethostStart.Text = "Nethost Start"
        Me.NethostStart.UseVisualStyleBackColor = True
        '
        'Port
        '
        Me.Port.Location = New System.Drawing.Point(59, 42)
        Me.Port.Name = "Port"
        Me.Port.Size = New System.Drawing.Size(67, 20)
        Me.Port.TabIndex = 4
        '
        'FolderLabel
        '
        Me.FolderLabel.AutoSize = True
        Me.FolderLabel.Location = New System.Drawing.Point(14, 19)
        Me.FolderLabel.Name = "FolderLabel"
        Me.FolderLabel.Size = New System.Drawing.Size(39, 13)
        Me.FolderLabel.TabIndex = 5
        Me.FolderLabel.Text = "Folder:"
        '
        'PortLabel
        '
        Me.PortLabel.AutoSize = True
        Me.PortLabel.Location = New System.Drawing.Point(24, 45)
        Me.PortLabel.Name = "PortLabel"
        Me.PortLabel.Size = New System.Drawing.Size(29, 13)
        Me.PortLabel.TabIndex = 6
        Me.PortLabel.Text = "Port:"
        '
        'PortCheck
        '
        Me.PortCheck.AutoSize = True
        Me.PortCheck.Location = New System.Drawing.Point(139, 45)
        Me.PortCheck.Name = "PortCheck"
        Me.PortCheck.Size = New System.Drawing.Size(153, 17)
        Me.PortCheck.TabIndex = 7
        Me.PortCheck.Text = "Include Port in Command ?"
        Me.PortCheck.UseVisualStyleBackColor = True
        '
        'UserCheck
        '
        Me.UserCheck.AutoSize = True
        Me.UserCheck.Location = New System.Drawing.Point(139, 96)
        Me.UserCheck.Name = "UserCheck"
        Me.UserCheck.Size = New System.Drawing.Size(67, 17)
        Me.UserCheck.TabIndex = 11
        Me.UserCheck.Text = "RunAs ?"
        Me.UserCheck.UseVisualStyleBackColor = True
        '
        'UserLabel
        '
        Me.UserLabel.AutoSize = True
        Me.UserLabel.Location = New System.Drawing.Point(21, 97)
        Me.UserLabel.Name = "UserLabel"
        Me.UserLabel.Size = New System.Drawing.Size(32, 13)
        Me.UserLabel.TabIndex = 10
        Me.UserLabel.Text = "User:"
        '
        'User
        '
        Me.User.Location = New System.Drawing.Point(59, 94)
        Me.User.Name = "User"
        Me.User.Size = New System.Drawing.Size(67, 20)
        Me.User.TabIndex = 9
        '
        'SCCheck
        '
        Me.SCCheck.AutoSize = True
        Me.SCCheck.Location = New System.Drawing.Point(211, 96)
        Me.SCCheck.Name = "SCCheck"
        Me.SCCheck.Size = New System.Drawing.Size(190, 17)
        Me.SCCheck.TabIndex = 14
        Me.SCCheck.Text = "savecred Option ? (Only >= XPpro)"
        Me.SCCheck.UseVisualStyleBackColor = True
        '
        'Browse
        '
        Me.Browse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Browse.Location = New System.Drawing.Point(307, 14)
        Me.Browse.Name = "Browse"
        Me.Browse.Size = New System.Drawing.Size(110, 23)
        Me.Browse.TabIndex = 0
        Me.Browse.Text = "Browse Folders"
        Me.Browse.UseVisualStyleBackColor = True
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'PasswordCheck
        '
        Me.PasswordCheck.AutoSize = True
        Me.PasswordCheck.Location = New System.Drawing.Point(139, 70)
        Me.PasswordCheck.Name = "PasswordCheck"
        Me.PasswordCheck.Size = New System.Drawing.Size(117, 17)
        Me.PasswordCheck.TabIndex = 18
        Me.PasswordCheck.Text = "Enable Password ?"
        Me.PasswordCheck.UseVisualStyleBackColor = True
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(6, 71)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(47, 13)
        Me.PasswordLabel.TabIndex = 17
        Me.PasswordLabel.Text = "Passwd:"
        '
        'Password
        '
        Me.Password.Location = New System.Drawing.Point(59, 68)
        Me.Password.Name = "Password"
        Me.Password.Size = New System.Drawing.Size(67, 20)
        Me.Password.TabIndex = 16
        '
        'B1
        '
        Me.B1.Location = New System.Drawing.Point(7, 19)
        Me.B1.Name = "B1"
        Me.B1.Size = New System.Drawing.Size(23, 23)
        Me.B1.TabIndex = 19
        Me.B1.Text = "1"
        Me.B1.UseVisualStyleBackColor = True
        '
        'SaveMode
        '
        Me.SaveMode.AutoSize = True
        Me.SaveMode.Location = New System.Drawing.Point(10, 77)
        Me.SaveMode.Name = "SaveMode"
        Me.SaveMode.Size = New System.Drawing.Size(78, 17)
        Me.SaveMode.TabIndex = 20
        Me.SaveMode.Text = "SaveMode"
        Me.SaveMode.UseVisualStyleBackColor = True
        '
        'B2
        '
        Me.B2.Location = New System.Drawing.Point(36, 19)
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(23, 23)
        Me.B2.TabIndex = 21
        Me.B2.Text = "2"
        Me.B2.UseVisualStyleBackColor = True
        '
        'B4
        '
        Me.B4.Location = New System.Drawing.Point(7, 48)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(23, 23)
        Me.B4.TabIndex = 23
        Me.B4.Text = "4"
        Me.B4.UseVisualStyleBackColor = True
        '
        'B3
        '
        Me.B3.Location = New System.Drawing.Point(65, 19)
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(23, 23)
        Me.B3.TabIndex = 22
        Me.B3.Text = "3"
        Me.B3.UseVisualStyleBackColor = True
        '
        'B6
        '
        Me.B6.Location = New System.Drawing.Point(65, 48)
        Me.B6.Name = "B6"
        Me.B6.Size = New System.Drawing.Size(23, 23)
        Me.B6.TabIndex = 25
        Me.B6.Text = "6"
        Me.B6.UseVisualStyleBackColor = True
        '
        'B5
        '
        Me.B5.Location = New System.Drawing.Point(36, 48)
        Me.B5.Name = "B5"
        Me.B5.Size = New System.Drawing.Size(23, 23)
        Me.B5.TabIndex = 24
        Me.B5.Text = "5"
        Me.B5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.B6)
        Me.GroupBox1.Controls.Add(Me.B5)
        Me.GroupBox1.Controls.Add(Me.B4)
        Me.GroupBox1.Controls.Add(Me.B3)
        Me.GroupBox1.Controls.Add(Me.B2)
        Me.GroupBox1.Controls.Add(Me.SaveMode)
        Me.GroupBox1.Controls.Add(Me.B1)
        Me.GroupBox1.Location = New System.Drawing.Point(428, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(97, 102)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Shortcuts"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 132)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(539, 22)
        Me.StatusStrip1.TabIndex = 27
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel3.Text = "ToolStripStatusLabel3"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel4.Text = "ToolStripStatusLabel4"
        '
        'NethostGui
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 154)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PasswordCheck)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.Password)
        Me.Controls.Add(Me.SCCheck)
        Me.Controls.Add(Me.UserCheck)
        Me.Controls.Add(Me.UserLabel)
        Me.Controls.Add(Me.User)
        Me.Controls.Add(Me.PortCheck)
        Me.Controls.Add(Me.PortLabel)
        Me.Controls.Add(Me.FolderLabel)
        Me.Controls.Add(Me.Port)
        Me.Controls.Add(Me.NethostStart)
        Me.Controls.Add(Me.Path)
        Me.Controls.Add(Me.Browse)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NethostGui"
        Me.Text = "Small NethostGui v0.1 by Northwind"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Browse As System.Windows.Forms.Button
    Friend WithEvents Path As System.Windows.Forms.TextBox
    Friend WithEvents NethostStart As System.Windows.Forms.Button
    Friend WithEvents Port As System.Windows.Forms.TextBox
    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents PortLabel As System.Windows.Forms.Label
    Friend WithEvents PortCheck As System.Windows.Forms.CheckBox
    Friend WithEvents UserCheck As System.Windows.Forms.CheckBox
    Friend WithEvents UserLabel As System.Windows.Forms.Label
    Friend WithEvents User As System.Windows.Forms.TextBox
    Friend WithEvents SCCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PasswordCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents Password As System.Windows.Forms.TextBox
    Friend WithEvents B1 As System.Windows.Forms.Button
    Friend WithEvents SaveMode As System.Windows.Forms.CheckBox
    Friend WithEvents B2 As System.Windows.Forms.Button
    Friend WithEvents B4 As System.Windows.Forms.Button
    Friend WithEvents B3 As System.Windows.Forms.Button
    Friend WithEvents B6 As System.Windows.Forms.Button
    Friend WithEvents B5 As System.Windows.Forms.Button
    Friend WithEvents TT1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel

End Class
