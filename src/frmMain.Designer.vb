<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.btnBackup = New System.Windows.Forms.Button
        Me.btnRestore = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.txtProfilesPath = New System.Windows.Forms.TextBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.txtInstallPath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBackupto = New System.Windows.Forms.TextBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnBackupto = New System.Windows.Forms.Button
        Me.lblBug = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboProfiles = New System.Windows.Forms.ComboBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lblProfiles = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(147, 105)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(75, 23)
        Me.btnBackup.TabIndex = 0
        Me.btnBackup.Text = "&Backup"
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'btnRestore
        '
        Me.btnRestore.Location = New System.Drawing.Point(228, 105)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(75, 23)
        Me.btnRestore.TabIndex = 1
        Me.btnRestore.Text = "&Restore"
        Me.btnRestore.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowserDialog1.SelectedPath = "C:\TEMP\Call of Duty Backup"
        '
        'txtProfilesPath
        '
        Me.txtProfilesPath.Location = New System.Drawing.Point(95, 29)
        Me.txtProfilesPath.Name = "txtProfilesPath"
        Me.txtProfilesPath.ReadOnly = True
        Me.txtProfilesPath.Size = New System.Drawing.Size(432, 20)
        Me.txtProfilesPath.TabIndex = 2
        '
        'txtInstallPath
        '
        Me.txtInstallPath.Location = New System.Drawing.Point(95, 3)
        Me.txtInstallPath.Name = "txtInstallPath"
        Me.txtInstallPath.ReadOnly = True
        Me.txtInstallPath.Size = New System.Drawing.Size(432, 20)
        Me.txtInstallPath.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Install Path:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Profiles Path:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Backup to:"
        '
        'txtBackupto
        '
        Me.txtBackupto.Location = New System.Drawing.Point(95, 82)
        Me.txtBackupto.Name = "txtBackupto"
        Me.txtBackupto.ReadOnly = True
        Me.txtBackupto.Size = New System.Drawing.Size(432, 20)
        Me.txtBackupto.TabIndex = 7
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(390, 105)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnBackupto
        '
        Me.btnBackupto.Location = New System.Drawing.Point(523, 82)
        Me.btnBackupto.Name = "btnBackupto"
        Me.btnBackupto.Size = New System.Drawing.Size(26, 22)
        Me.btnBackupto.TabIndex = 9
        Me.btnBackupto.Text = "..."
        Me.btnBackupto.UseVisualStyleBackColor = True
        '
        'lblBug
        '
        Me.lblBug.AutoSize = True
        Me.lblBug.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblBug.Location = New System.Drawing.Point(17, 110)
        Me.lblBug.Name = "lblBug"
        Me.lblBug.Size = New System.Drawing.Size(72, 13)
        Me.lblBug.TabIndex = 10
        Me.lblBug.Text = "Submit a bug!"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(50, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Profile:"
        '
        'cboProfiles
        '
        Me.cboProfiles.FormattingEnabled = True
        Me.cboProfiles.Location = New System.Drawing.Point(95, 55)
        Me.cboProfiles.Name = "cboProfiles"
        Me.cboProfiles.Size = New System.Drawing.Size(432, 21)
        Me.cboProfiles.TabIndex = 12
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(309, 105)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblProfiles
        '
        Me.lblProfiles.AutoSize = True
        Me.lblProfiles.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblProfiles.Location = New System.Drawing.Point(508, 110)
        Me.lblProfiles.Name = "lblProfiles"
        Me.lblProfiles.Size = New System.Drawing.Size(41, 13)
        Me.lblProfiles.TabIndex = 15
        Me.lblProfiles.Text = "Profiles"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.Call_of_Duty_4_Backup.My.Resources.Resources.cod4_1650
        Me.ClientSize = New System.Drawing.Size(571, 134)
        Me.Controls.Add(Me.lblProfiles)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.cboProfiles)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblBug)
        Me.Controls.Add(Me.btnBackupto)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtBackupto)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInstallPath)
        Me.Controls.Add(Me.txtProfilesPath)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnBackup)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(579, 189)
        Me.MinimumSize = New System.Drawing.Size(8, 157)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Call of Duty 4 Backup by Telviza"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtProfilesPath As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtInstallPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBackupto As System.Windows.Forms.TextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnBackupto As System.Windows.Forms.Button
    Friend WithEvents lblBug As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboProfiles As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblProfiles As System.Windows.Forms.Label

End Class
