<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.Lst_BackupTrack = New System.Windows.Forms.ListBox()
        Me.Btn_Restore = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Drive1 = New System.Windows.Forms.ListBox()
        Me.Lst_DrivesInBackup = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_NoOfFiles = New System.Windows.Forms.Label()
        Me.Lbl_TotalSize = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lst_MainBackupFolders = New System.Windows.Forms.ListBox()
        Me.Lbl_Average = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Lst_RestoreToDrive = New System.Windows.Forms.ListBox()
        Me.Btn_AddMap = New System.Windows.Forms.Button()
        Me.Btn_RemoveMap = New System.Windows.Forms.Button()
        Me.Grp_Password = New System.Windows.Forms.GroupBox()
        Me.Btn_Ok = New System.Windows.Forms.Button()
        Me.Btn_Exit = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Txt_InputPass = New System.Windows.Forms.TextBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Lbl_ProcessesFiles = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Lbl_TimePassed = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Lbl_Copying = New System.Windows.Forms.Label()
        Me.Lbl_TimeLeftAverage = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Lbl_CopiedFiles = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Btn_Pause = New System.Windows.Forms.Button()
        Me.Btn_Continue = New System.Windows.Forms.Button()
        Me.Btn_Stop = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Btn_Refresh = New System.Windows.Forms.Button()
        Me.Grp_Password.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lst_BackupTrack
        '
        Me.Lst_BackupTrack.Enabled = False
        Me.Lst_BackupTrack.FormattingEnabled = True
        Me.Lst_BackupTrack.ItemHeight = 15
        Me.Lst_BackupTrack.Location = New System.Drawing.Point(29, 137)
        Me.Lst_BackupTrack.Name = "Lst_BackupTrack"
        Me.Lst_BackupTrack.Size = New System.Drawing.Size(331, 334)
        Me.Lst_BackupTrack.TabIndex = 0
        '
        'Btn_Restore
        '
        Me.Btn_Restore.Enabled = False
        Me.Btn_Restore.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_Restore.Location = New System.Drawing.Point(29, 477)
        Me.Btn_Restore.Name = "Btn_Restore"
        Me.Btn_Restore.Size = New System.Drawing.Size(141, 59)
        Me.Btn_Restore.TabIndex = 1
        Me.Btn_Restore.Text = "5- Start Restore"
        Me.Btn_Restore.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(366, 508)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(415, 28)
        Me.ProgressBar1.TabIndex = 2
        '
        'Drive1
        '
        Me.Drive1.BackColor = System.Drawing.Color.Honeydew
        Me.Drive1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Drive1.FormattingEnabled = True
        Me.Drive1.Location = New System.Drawing.Point(532, 259)
        Me.Drive1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(125, 212)
        Me.Drive1.TabIndex = 3
        '
        'Lst_DrivesInBackup
        '
        Me.Lst_DrivesInBackup.BackColor = System.Drawing.Color.Honeydew
        Me.Lst_DrivesInBackup.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lst_DrivesInBackup.FormattingEnabled = True
        Me.Lst_DrivesInBackup.Location = New System.Drawing.Point(531, 137)
        Me.Lst_DrivesInBackup.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Lst_DrivesInBackup.Name = "Lst_DrivesInBackup"
        Me.Lst_DrivesInBackup.Size = New System.Drawing.Size(126, 84)
        Me.Lst_DrivesInBackup.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(366, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Number Of Backup Files"
        '
        'Lbl_NoOfFiles
        '
        Me.Lbl_NoOfFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_NoOfFiles.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_NoOfFiles.Location = New System.Drawing.Point(366, 137)
        Me.Lbl_NoOfFiles.Name = "Lbl_NoOfFiles"
        Me.Lbl_NoOfFiles.Size = New System.Drawing.Size(159, 28)
        Me.Lbl_NoOfFiles.TabIndex = 6
        Me.Lbl_NoOfFiles.Text = "0"
        Me.Lbl_NoOfFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_TotalSize
        '
        Me.Lbl_TotalSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_TotalSize.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_TotalSize.Location = New System.Drawing.Point(367, 190)
        Me.Lbl_TotalSize.Name = "Lbl_TotalSize"
        Me.Lbl_TotalSize.Size = New System.Drawing.Size(159, 28)
        Me.Lbl_TotalSize.TabIndex = 8
        Me.Lbl_TotalSize.Text = "0"
        Me.Lbl_TotalSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(367, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Total Backup Size"
        '
        'Lst_MainBackupFolders
        '
        Me.Lst_MainBackupFolders.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lst_MainBackupFolders.FormattingEnabled = True
        Me.Lst_MainBackupFolders.Location = New System.Drawing.Point(221, 344)
        Me.Lst_MainBackupFolders.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Lst_MainBackupFolders.Name = "Lst_MainBackupFolders"
        Me.Lst_MainBackupFolders.Size = New System.Drawing.Size(88, 52)
        Me.Lst_MainBackupFolders.TabIndex = 9
        Me.Lst_MainBackupFolders.Visible = False
        '
        'Lbl_Average
        '
        Me.Lbl_Average.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Average.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_Average.Location = New System.Drawing.Point(367, 240)
        Me.Lbl_Average.Name = "Lbl_Average"
        Me.Lbl_Average.Size = New System.Drawing.Size(159, 28)
        Me.Lbl_Average.TabIndex = 11
        Me.Lbl_Average.Text = "0"
        Me.Lbl_Average.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(367, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Average  File Size"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(531, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 15)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "2- Drives From Backup"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(532, 243)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 15)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "3- Available Drives"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(670, 242)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 15)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "4- Restore To Drive"
        '
        'Lst_RestoreToDrive
        '
        Me.Lst_RestoreToDrive.BackColor = System.Drawing.Color.OldLace
        Me.Lst_RestoreToDrive.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lst_RestoreToDrive.FormattingEnabled = True
        Me.Lst_RestoreToDrive.Location = New System.Drawing.Point(672, 258)
        Me.Lst_RestoreToDrive.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Lst_RestoreToDrive.Name = "Lst_RestoreToDrive"
        Me.Lst_RestoreToDrive.Size = New System.Drawing.Size(109, 212)
        Me.Lst_RestoreToDrive.TabIndex = 14
        '
        'Btn_AddMap
        '
        Me.Btn_AddMap.Enabled = False
        Me.Btn_AddMap.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_AddMap.Location = New System.Drawing.Point(718, 475)
        Me.Btn_AddMap.Name = "Btn_AddMap"
        Me.Btn_AddMap.Size = New System.Drawing.Size(63, 29)
        Me.Btn_AddMap.TabIndex = 16
        Me.Btn_AddMap.Text = "+"
        Me.Btn_AddMap.UseVisualStyleBackColor = True
        '
        'Btn_RemoveMap
        '
        Me.Btn_RemoveMap.Enabled = False
        Me.Btn_RemoveMap.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_RemoveMap.Location = New System.Drawing.Point(672, 475)
        Me.Btn_RemoveMap.Name = "Btn_RemoveMap"
        Me.Btn_RemoveMap.Size = New System.Drawing.Size(40, 29)
        Me.Btn_RemoveMap.TabIndex = 17
        Me.Btn_RemoveMap.Text = "-"
        Me.Btn_RemoveMap.UseVisualStyleBackColor = True
        '
        'Grp_Password
        '
        Me.Grp_Password.Controls.Add(Me.Btn_Ok)
        Me.Grp_Password.Controls.Add(Me.Btn_Exit)
        Me.Grp_Password.Controls.Add(Me.Label39)
        Me.Grp_Password.Controls.Add(Me.Txt_InputPass)
        Me.Grp_Password.Location = New System.Drawing.Point(169, 178)
        Me.Grp_Password.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Grp_Password.Name = "Grp_Password"
        Me.Grp_Password.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Grp_Password.Size = New System.Drawing.Size(150, 102)
        Me.Grp_Password.TabIndex = 163
        Me.Grp_Password.TabStop = False
        '
        'Btn_Ok
        '
        Me.Btn_Ok.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.Btn_Ok.Location = New System.Drawing.Point(194, 165)
        Me.Btn_Ok.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Btn_Ok.Name = "Btn_Ok"
        Me.Btn_Ok.Size = New System.Drawing.Size(134, 38)
        Me.Btn_Ok.TabIndex = 1
        Me.Btn_Ok.Text = "Ok"
        Me.Btn_Ok.UseVisualStyleBackColor = True
        '
        'Btn_Exit
        '
        Me.Btn_Exit.Image = CType(resources.GetObject("Btn_Exit.Image"), System.Drawing.Image)
        Me.Btn_Exit.Location = New System.Drawing.Point(260, 29)
        Me.Btn_Exit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Btn_Exit.Name = "Btn_Exit"
        Me.Btn_Exit.Size = New System.Drawing.Size(68, 62)
        Me.Btn_Exit.TabIndex = 161
        Me.Btn_Exit.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.Label39.Location = New System.Drawing.Point(20, 29)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(161, 33)
        Me.Label39.TabIndex = 158
        Me.Label39.Text = "Passwords"
        '
        'Txt_InputPass
        '
        Me.Txt_InputPass.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt_InputPass.Location = New System.Drawing.Point(26, 106)
        Me.Txt_InputPass.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Txt_InputPass.Name = "Txt_InputPass"
        Me.Txt_InputPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Txt_InputPass.Size = New System.Drawing.Size(302, 24)
        Me.Txt_InputPass.TabIndex = 0
        '
        'PictureBox8
        '
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(29, 12)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(379, 79)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 164
        Me.PictureBox8.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(416, 58)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(322, 27)
        Me.Label7.TabIndex = 165
        Me.Label7.Text = "Restoring From EasyBackup"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(687, 456)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 43)
        Me.Label8.TabIndex = 166
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(743, 455)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 43)
        Me.Label9.TabIndex = 167
        '
        'Lbl_ProcessesFiles
        '
        Me.Lbl_ProcessesFiles.BackColor = System.Drawing.Color.OldLace
        Me.Lbl_ProcessesFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_ProcessesFiles.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Lbl_ProcessesFiles.Location = New System.Drawing.Point(367, 290)
        Me.Lbl_ProcessesFiles.Name = "Lbl_ProcessesFiles"
        Me.Lbl_ProcessesFiles.Size = New System.Drawing.Size(159, 28)
        Me.Lbl_ProcessesFiles.TabIndex = 169
        Me.Lbl_ProcessesFiles.Text = "Idle"
        Me.Lbl_ProcessesFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(367, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(133, 15)
        Me.Label11.TabIndex = 168
        Me.Label11.Text = "Number Processed Files"
        '
        'Lbl_TimePassed
        '
        Me.Lbl_TimePassed.BackColor = System.Drawing.Color.OldLace
        Me.Lbl_TimePassed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_TimePassed.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Lbl_TimePassed.Location = New System.Drawing.Point(367, 389)
        Me.Lbl_TimePassed.Name = "Lbl_TimePassed"
        Me.Lbl_TimePassed.Size = New System.Drawing.Size(159, 28)
        Me.Lbl_TimePassed.TabIndex = 171
        Me.Lbl_TimePassed.Text = "Idle"
        Me.Lbl_TimePassed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(367, 424)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 15)
        Me.Label12.TabIndex = 170
        Me.Label12.Text = "Estimate Remaining Time"
        '
        'Lbl_Copying
        '
        Me.Lbl_Copying.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Copying.Location = New System.Drawing.Point(29, 548)
        Me.Lbl_Copying.Name = "Lbl_Copying"
        Me.Lbl_Copying.Size = New System.Drawing.Size(752, 70)
        Me.Lbl_Copying.TabIndex = 172
        Me.Lbl_Copying.Text = "Idle"
        '
        'Lbl_TimeLeftAverage
        '
        Me.Lbl_TimeLeftAverage.BackColor = System.Drawing.Color.OldLace
        Me.Lbl_TimeLeftAverage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_TimeLeftAverage.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Lbl_TimeLeftAverage.Location = New System.Drawing.Point(366, 442)
        Me.Lbl_TimeLeftAverage.Name = "Lbl_TimeLeftAverage"
        Me.Lbl_TimeLeftAverage.Size = New System.Drawing.Size(159, 28)
        Me.Lbl_TimeLeftAverage.TabIndex = 173
        Me.Lbl_TimeLeftAverage.Text = "Idle"
        Me.Lbl_TimeLeftAverage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(368, 373)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 15)
        Me.Label10.TabIndex = 174
        Me.Label10.Text = "Elapsed Time"
        '
        'Lbl_CopiedFiles
        '
        Me.Lbl_CopiedFiles.BackColor = System.Drawing.Color.OldLace
        Me.Lbl_CopiedFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_CopiedFiles.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Lbl_CopiedFiles.Location = New System.Drawing.Point(367, 339)
        Me.Lbl_CopiedFiles.Name = "Lbl_CopiedFiles"
        Me.Lbl_CopiedFiles.Size = New System.Drawing.Size(159, 28)
        Me.Lbl_CopiedFiles.TabIndex = 176
        Me.Lbl_CopiedFiles.Text = "Idle"
        Me.Lbl_CopiedFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(367, 324)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(134, 15)
        Me.Label14.TabIndex = 175
        Me.Label14.Text = "Number Of Copied Files"
        '
        'Btn_Pause
        '
        Me.Btn_Pause.Enabled = False
        Me.Btn_Pause.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_Pause.Location = New System.Drawing.Point(176, 477)
        Me.Btn_Pause.Name = "Btn_Pause"
        Me.Btn_Pause.Size = New System.Drawing.Size(92, 28)
        Me.Btn_Pause.TabIndex = 177
        Me.Btn_Pause.Text = "Pause"
        Me.Btn_Pause.UseVisualStyleBackColor = True
        '
        'Btn_Continue
        '
        Me.Btn_Continue.Enabled = False
        Me.Btn_Continue.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_Continue.Location = New System.Drawing.Point(176, 508)
        Me.Btn_Continue.Name = "Btn_Continue"
        Me.Btn_Continue.Size = New System.Drawing.Size(92, 28)
        Me.Btn_Continue.TabIndex = 178
        Me.Btn_Continue.Text = "Continue"
        Me.Btn_Continue.UseVisualStyleBackColor = True
        '
        'Btn_Stop
        '
        Me.Btn_Stop.Enabled = False
        Me.Btn_Stop.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_Stop.Location = New System.Drawing.Point(274, 477)
        Me.Btn_Stop.Name = "Btn_Stop"
        Me.Btn_Stop.Size = New System.Drawing.Size(86, 59)
        Me.Btn_Stop.TabIndex = 179
        Me.Btn_Stop.Text = "Stop"
        Me.Btn_Stop.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(29, 119)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(139, 15)
        Me.Label13.TabIndex = 180
        Me.Label13.Text = "1- List Of Backup Indexes"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(642, 215)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 52)
        Me.Label15.TabIndex = 181
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(642, 355)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 12)
        Me.Label16.TabIndex = 182
        '
        'Btn_Refresh
        '
        Me.Btn_Refresh.Enabled = False
        Me.Btn_Refresh.Image = CType(resources.GetObject("Btn_Refresh.Image"), System.Drawing.Image)
        Me.Btn_Refresh.Location = New System.Drawing.Point(706, 137)
        Me.Btn_Refresh.Name = "Btn_Refresh"
        Me.Btn_Refresh.Size = New System.Drawing.Size(75, 60)
        Me.Btn_Refresh.TabIndex = 183
        Me.Btn_Refresh.UseVisualStyleBackColor = True
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(814, 651)
        Me.Controls.Add(Me.Btn_Refresh)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Btn_Stop)
        Me.Controls.Add(Me.Btn_Continue)
        Me.Controls.Add(Me.Btn_Pause)
        Me.Controls.Add(Me.Lbl_CopiedFiles)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Lbl_TimeLeftAverage)
        Me.Controls.Add(Me.Grp_Password)
        Me.Controls.Add(Me.Lbl_Copying)
        Me.Controls.Add(Me.Lbl_TimePassed)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Lbl_ProcessesFiles)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.Btn_RemoveMap)
        Me.Controls.Add(Me.Btn_AddMap)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Lst_RestoreToDrive)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Lbl_Average)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lst_MainBackupFolders)
        Me.Controls.Add(Me.Lbl_TotalSize)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Lbl_NoOfFiles)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lst_DrivesInBackup)
        Me.Controls.Add(Me.Drive1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Btn_Restore)
        Me.Controls.Add(Me.Lst_BackupTrack)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Main"
        Me.Text = "Restoring From EasyBackup"
        Me.Grp_Password.ResumeLayout(False)
        Me.Grp_Password.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Lst_BackupTrack As ListBox
    Friend WithEvents Btn_Restore As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Drive1 As ListBox
    Friend WithEvents Lst_DrivesInBackup As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Lbl_NoOfFiles As Label
    Friend WithEvents Lbl_TotalSize As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Lst_MainBackupFolders As ListBox
    Friend WithEvents Lbl_Average As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Lst_RestoreToDrive As ListBox
    Friend WithEvents Btn_AddMap As Button
    Friend WithEvents Btn_RemoveMap As Button
    Friend WithEvents Grp_Password As GroupBox
    Friend WithEvents Btn_Ok As Button
    Friend WithEvents Btn_Exit As Button
    Friend WithEvents Label39 As Label
    Friend WithEvents Txt_InputPass As TextBox
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Lbl_ProcessesFiles As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Lbl_TimePassed As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Lbl_Copying As Label
    Friend WithEvents Lbl_TimeLeftAverage As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Lbl_CopiedFiles As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Btn_Pause As Button
    Friend WithEvents Btn_Continue As Button
    Friend WithEvents Btn_Stop As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label13 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Btn_Refresh As Button
End Class
