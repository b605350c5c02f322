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
        Me.SuspendLayout()
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(129, 90)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(75, 23)
        Me.btnBackup.TabIndex = 0
        Me.btnBackup.Text = "&Backup"
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'btnRestore
        '
        Me.btnRestore.Location = New System.Drawing.Point(227, 90)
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
        Me.txtProfilesPath.Location = New System.Drawing.Point(95, 38)
        Me.txtProfilesPath.Name = "txtProfilesPath"
        Me.txtProfilesPath.Size = New System.Drawing.Size(347, 20)
        Me.txtProfilesPath.TabIndex = 2
        '
        'txtInstallPath
        '
        Me.txtInstallPath.Location = New System.Drawing.Point(95, 12)
        Me.txtInstallPath.Name = "txtInstallPath"
        Me.txtInstallPath.Size = New System.Drawing.Size(347, 20)
        Me.txtInstallPath.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Install Path:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Profiles Path:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Backup to:"
        '
        'txtBackupto
        '
        Me.txtBackupto.Location = New System.Drawing.Point(95, 64)
        Me.txtBackupto.Name = "txtBackupto"
        Me.txtBackupto.Size = New System.Drawing.Size(347, 20)
        Me.txtBackupto.TabIndex = 7
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(329, 90)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnBackupto
        '
        Me.btnBackupto.Location = New System.Drawing.Point(444, 62)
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
        Me.lblBug.Location = New System.Drawing.Point(17, 95)
        Me.lblBug.Name = "lblBug"
        Me.lblBug.Size = New System.Drawing.Size(72, 13)
        Me.lblBug.TabIndex = 10
        Me.lblBug.Text = "Submit a bug!"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 123)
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
        Me.MaximumSize = New System.Drawing.Size(490, 157)
        Me.MinimumSize = New System.Drawing.Size(490, 157)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Call of Duty 4 Backup by Telviza"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
