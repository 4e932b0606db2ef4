' Restores files listed in a backup index (*.Ebt file) to drives the user chooses, copying each
' backed-up file back under its original folder path on the mapped target drive. On load the form
' lists the index files in the current folder, reads settings from Info.Lst and may ask for a
' password before it enables the controls. Picking an index runs GetBackupDrives, which counts the
' entries, collects the source drives and reads the total size from the last line. Btn_AddMap
' builds the "source To target" map entries, and Btn_Restore then reads the index line by line and
' copies each mapped file. Pause, Continue, Stop and closing the form talk to the running restore
' only through FrmV_PauseContinueStop_Flag, which the restore loop polls between lines.
Imports System.IO
Public Class Form_Main
    ''' <summary>
    ''' Count of file entries in the selected index, not counting the total-size line; set by
    ''' GetBackupDrives and used as the progress maximum and in the average-size estimate.
    ''' </summary>
    Dim FrmV_NoOfFilesIs As Long
    ''' <summary>
    ''' 0 means running, 1 means paused and 2 means stop; only Btn_Restore reads it.
    ''' </summary>
    Dim FrmV_PauseContinueStop_Flag As Long
    Private Sub Form_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Glb.Glb_Developing_Flag = 1 Then Directory.SetCurrentDirectory("f:\EasyBackupTrack") : Me.Location = New Point(2236, 0) Else Me.CenterToScreen()
        Grp_Password.Width = 351
        Grp_Password.Height = 223
        Grp_Password.Left = (Me.Width - Grp_Password.Width) / 2
        Grp_Password.Top = (Me.Height - 30 - Grp_Password.Height) / 2
        Grp_Password.BringToFront() 'Put On The Top Layer
        'Load Backup Indexes
        Dim files() As String = Directory.GetFiles(CurDir(), "*.Ebt")
        ' GetFiles returns full paths, so each list item can be passed straight to FileOpen later.
        Lst_BackupTrack.Items.AddRange(files)
        Glb.GetDrivesList(Drive1)
        ' Must run before GetInfo, because GetInfo decrypts Info.Lst with Glb_DummyIs.
        Glb.Glb_DummyIs = Glb.GetDummy() 'Load Glb_DummyIs Variable Based On PC Name
        GetInfo()
        ' Glb_PassIs is the tab-joined string that GetInfo builds; when its second field is "1" no
        ' password is asked and the controls are enabled at once.
        Dim Array() As String = Split(Glb.Glb_PassIs, vbTab)
        If Array(1) = "1" Then Grp_Password.Visible = False : Enabling()
        If Glb.Glb_Developing_Flag = 1 Then Txt_InputPass.Text = "123456" : Call Btn_Ok_Click(sender, e)

        ' The title shows the last write time of EasyRestore.exe in the current directory.
        Me.Text = "EasyBackup Produced On " & File.GetLastWriteTime("EasyRestore.exe")
    End Sub
    Private Sub Btn_Restore_Click(sender As Object, e As EventArgs) Handles Btn_Restore.Click
        Dim Array() As String
        Dim FileNumberFromIndexIs As Long
        Dim NewPathIs As String 'Check Lst_RestoreToDrive
        Dim DrivesFromBackupListIs As String
        Dim To_DriveToRestoreIs As String
        Dim From_Folder As String
        Dim From_FileName As String
        Dim To_FolderIs As String
        Dim To_FileName As String
        Dim FromTimeIs As String
        Dim ToTimeIs As String
        Dim TimeDifferenceIs As Double
        Dim RestoredFilesIs As Long
        Dim BackedUpSizeIs As Long
        Dim CopiedSizeIs As Long
        Dim ExistingSizeIs As Long
        Dim ErrorMsg As MsgBoxResult
        ' Nothing happens until an index file is selected.
        If Lst_BackupTrack.SelectedIndex = -1 Then Exit Sub
        'Check If You Put At Least One Backup Drive To A Target Drive
        If Lst_RestoreToDrive.Items.Count = 0 Then MessageBox.Show("Must direct at least one backup drive to a target!", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        Dim FreeFileIs As Integer = FreeFile()
        ' Pause, Continue and Stop stay enabled so they can change the flag while the loop below
        ' pumps messages with DoEvents.
        Disabling()
        Lbl_TimePassed.Text = "Idle"
        FrmV_PauseContinueStop_Flag = 0
        'Make A Date At Start
        Dim StartDateIs = DateTime.Now
        Dim StartTimeIs As String = DateTime.Now.ToString("HH:mm:ss")
        'Make The DrivesFromBackupListIs
        If Lst_RestoreToDrive.Items.Count > 0 Then
            ' Map entries are joined with ChrW(14) so one InStr call can search all of them; for
            ' example "C:\ To E:\" and "D:\ To F:\" become one string with that separator between
            ' them.
            DrivesFromBackupListIs = Lst_RestoreToDrive.Items(0)
            For i = 1 To Lst_RestoreToDrive.Items.Count - 1
                DrivesFromBackupListIs += ChrW(14) & Lst_RestoreToDrive.Items(i)
            Next
        End If
        'Prapare Progress Bar
        ProgressBar1.Maximum = FrmV_NoOfFilesIs
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ' The refresh step depends on the number of files: under 1000 every line, under 5000 every
        ' 10th, under 20000 every 100th, otherwise every 200th; for example, 4500 files refresh
        ' every 10th line.
        Dim ShowProcessStateAt_Is As Integer = 200
        If FrmV_NoOfFilesIs < 20000 Then ShowProcessStateAt_Is = 100
        If FrmV_NoOfFilesIs < 5000 Then ShowProcessStateAt_Is = 10
        If FrmV_NoOfFilesIs < 1000 Then ShowProcessStateAt_Is = 1
        'Open File And Read From It 
        Dim TextLine As String
        FileOpen(FreeFileIs, Lst_BackupTrack.SelectedItem, OpenMode.Input)
        Do While Not EOF(FreeFileIs)
            ' Pause and Stop are checked only between index lines, so a copy that is running finishes
            ' first. Continue sets the flag to 0 and Stop sets it to 2.
            If FrmV_PauseContinueStop_Flag > 0 Then
                'Wait To Press Continue Or Press
                Do While FrmV_PauseContinueStop_Flag = 1
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If FrmV_PauseContinueStop_Flag = 2 Then
                    'Stop Pressed
                    Enabling()
                    FileClose()
                    ResetControls()
                    MessageBox.Show("Process aborted ok", "Aborted", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            TextLine = LineInput(FreeFileIs)
            ' A tab line holds the original path first and the backup copy path second; restore
            ' copies from the second to the first. A line without a tab keeps the folders from the
            ' previous line and only changes the file names.
            If InStr(TextLine, vbTab) > 0 Then
                Array = Split(TextLine, vbTab)
                From_Folder = Path.GetDirectoryName(Array(1))
                To_FolderIs = Path.GetDirectoryName(Array(0))
                From_FileName = Path.GetFileName(Array(1))
                To_FileName = Path.GetFileName(Array(0))
            Else
                From_FileName = TextLine
                To_FileName = TextLine
            End If
            'Check If This File Should Be Considered
            NewPathIs = Strings.Left(To_FolderIs, 3) & " To "
            Dim DriveInListFromIndex As Integer = InStr(DrivesFromBackupListIs, NewPathIs)
            If DriveInListFromIndex > 0 Then
                ' Skipping 7 characters passes over "C:\ To " to reach the three-character target
                ' drive. With map "C:\ To E:\" and To_FolderIs "C:\Docs\A", NewPathIs becomes
                ' "E:\Docs\A". When a source drive is mapped twice, only the first entry is used.
                To_DriveToRestoreIs = Mid(DrivesFromBackupListIs, DriveInListFromIndex + 7, 3)
                NewPathIs = To_DriveToRestoreIs & Mid(To_FolderIs, 4, 99999)
            Else
                ' The last line is the total size, not a file, so it is not counted.
                If EOF(FreeFileIs) = True Then Continue Do
                ' Files on unmapped drives are not copied, but they still count toward the
                ' progress counter.
                GoTo NextLine 'Go For Next File Because Current Is For Not Restoring Drive
            End If
            Try
                'Make Anew Destination Folder
                Directory.CreateDirectory(NewPathIs)
                'If Path Is Not Specific, Then Skip Making Copy (Only Create The Destination Folder)
                If EOF(FreeFileIs) = True Then Continue Do
                'Continue For Specific Path: Make Another Path
                Lbl_Copying.Text = From_Folder & "\" & From_FileName & vbNewLine & NewPathIs & "\" & To_FileName
                Application.DoEvents() 'Update The Screen
                'Just Check If Date And Size Is Not The Same Just Skip Copy
                If File.Exists(NewPathIs & "\" & To_FileName) = True Then
                    BackedUpSizeIs = FileLen(From_Folder & "\" & From_FileName)
                    ExistingSizeIs = ExistingSizeIs + BackedUpSizeIs
                    'Convert DateTime To String (This Working OK To Smallest Slice Of Second)
                    FromTimeIs = FileDateTime(From_Folder & "\" & From_FileName).ToString("HHmmss")
                    ToTimeIs = FileDateTime(NewPathIs & "\" & To_FileName).ToString("HHmmss")
                    'Convert String To TimeSpan
                    TimeDifferenceIs = GetTimeDifference(FromTimeIs, ToTimeIs)
                    ' GetTimeDifference returns absolute seconds, so 101500 against 101502 gives 2
                    ' and the copy is skipped when the sizes match.
                    If TimeDifferenceIs < 3 Then
                        If BackedUpSizeIs = FileLen(NewPathIs & "\" & To_FileName) Then GoTo NextLine 'Do Not Copy
                    End If
                End If
            Catch ex As Exception
                ' A folder that cannot be made or a backed-up file that is missing is handled as a
                ' copy that fails: Retry skips the file and Cancel stops the process.
                ErrorMsg = MessageBox.Show($"Error copying file: {ex.Message}" & vbCrLf & "Click (Ok) to continue or (Cancel) to stop process:", "Error", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                If ErrorMsg = MsgBoxResult.Cancel Then
                    FileClose()
                    Enabling()
                    ResetControls()
                    MessageBox.Show("Process aborted ok", "Aborted", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                GoTo NextLine
            End Try
            'Copy File If Date Or Size Is Not The Same
            Do
                Try
                    FileCopy(From_Folder & "\" & From_FileName, NewPathIs & "\" & To_FileName)
                    RestoredFilesIs += 1
                    Exit Do ' Exit the loop if the copy succeeds
                Catch ex As Exception
                    ' Display a specific error message based on the exception
                    If InStr(LCase(ex.Message), "disk is full") > 0 OrElse InStr(LCase(ex.Message), "not enough space") > 0 Then
                        ' Left(NewPathIs, 2) gives the drive text, for example "E:".
                        ErrorMsg = MessageBox.Show("Destination disk (" & Strings.Left(NewPathIs, 2) & ") is full. Clear space and continue?", "Disk Full", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)
                        If ErrorMsg = MsgBoxResult.Cancel Then
                            FileClose()
                            ResetControls()
                            Enabling()
                            MessageBox.Show("Process aborted ok", "Aborted", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            Continue Do
                        End If
                    Else
                        ErrorMsg = MessageBox.Show($"Error copying file: {ex.Message}" & vbCrLf & "Click (Ok) to continue or (Cancel) to stop process:", "Error", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                        If ErrorMsg = MsgBoxResult.Cancel Then
                            FileClose()
                            Enabling()
                            ResetControls()
                            MessageBox.Show("Process aborted ok", "Aborted", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ' Skip this file and go on with the next one
                            Exit Do
                        End If
                    End If
                End Try
            Loop
            'Sum Up
            CopiedSizeIs = CopiedSizeIs + BackedUpSizeIs
' Every entry line comes here once, whether it was copied, skipped or not mapped, so the counter
' tracks lines read and not files copied.
NextLine:
            FileNumberFromIndexIs += 1
            ' True only when the counter is an exact multiple of the refresh step.
            If FileNumberFromIndexIs / ShowProcessStateAt_Is = Fix(FileNumberFromIndexIs / ShowProcessStateAt_Is) Then 'Every ? step refresh time have passed and estimated time
                'Calculate Time Difference
                Dim timeSpan As TimeSpan = DateTime.Now - StartDateIs
                Lbl_TimePassed.Text = String.Format("{0}d {1:D2}:{2:D2}:{3:D2}", timeSpan.Days, timeSpan.Hours, timeSpan.Minutes, timeSpan.Seconds)
                ' Bytes done are estimated as lines done times the average file size, not from the
                ' bytes actually copied.
                Lbl_TimeLeftAverage.Text = GetTimeLeft(StartTimeIs, FileNumberFromIndexIs * (Glb.Glb_BackupSizeIs / FrmV_NoOfFilesIs))
                CopiedSizeIs = 0
                ProgressBar1.Value = FileNumberFromIndexIs
                Lbl_ProcessesFiles.Text = FileNumberFromIndexIs.ToString("N0")
                Lbl_CopiedFiles.Text = RestoredFilesIs.ToString("N0")
                Application.DoEvents()
            End If
        Loop
        ' A normal finish leaves the progress labels showing their last values, whereas Stop and
        ' Cancel clear them through ResetControls.
        FileClose()
        Enabling()
        'Reset Controls
        Lbl_Copying.Text = "Idle"
        Lbl_ProcessesFiles.Text = FileNumberFromIndexIs.ToString("N0")
        Application.DoEvents()
        MessageBox.Show("End of request", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Returns every progress label and the progress bar to their idle state; called after an abort
    ''' and when another index is picked.
    ''' </summary>
    Public Sub ResetControls()
        Lbl_Copying.Text = "Idle"
        ProgressBar1.Value = 0
        Lbl_TimeLeftAverage.Text = "Idle"
        Lbl_TimePassed.Text = "Idle"
        Lbl_ProcessesFiles.Text = "Idle"
        Lbl_CopiedFiles.Text = "Idle"
    End Sub
    ''' <summary>
    ''' Both arguments are "HHmmss" strings. TimeSpan's hh accepts 0 to 23, so only the time of day
    ''' is compared and the dates play no part; Duration makes the result the same whichever
    ''' argument is later.
    ''' </summary>
    Function GetTimeDifference(Time1, Time2)
        Dim TimeSpan1 As TimeSpan = TimeSpan.ParseExact(Time1, "hhmmss", Nothing)
        Dim TimeSpan2 As TimeSpan = TimeSpan.ParseExact(Time2, "hhmmss", Nothing)
        Dim TimeSpanDifference = (TimeSpan2 - TimeSpan1).Duration()
        Return TimeSpanDifference.TotalSeconds
    End Function
    ''' <summary>
    ''' Takes the start time as an "HH:mm:ss" string and the bytes estimated so far. Example:
    ''' Glb_BackupSizeIs 1,000,000 and 200,000 bytes done in 10 seconds gives 20,000 bytes per
    ''' second, 800,000 left and " 0d 0h 0m 40s". If the clock passes midnight the time-of-day
    ''' difference turns negative and "Calculating ..." is shown instead.
    ''' </summary>
    Function GetTimeLeft(CalculateStartFromIs, CopiedSizeIs)
        Dim FromTime As TimeSpan = TimeSpan.Parse(CalculateStartFromIs)
        Dim Nowpassed As TimeSpan = DateTime.Now.TimeOfDay 'Get time passed
        'Calculate Difference Of This Updating Section
        Dim NowTimeDifference As TimeSpan = Nowpassed - FromTime
        Dim secondsDifference As Double = NowTimeDifference.TotalSeconds
        If secondsDifference > 0 AndAlso CopiedSizeIs > 0 Then
            Dim BytesPerSecond As Double = CopiedSizeIs / secondsDifference
            Dim LeftByteIs As Double = Glb.Glb_BackupSizeIs - CopiedSizeIs
            Dim RemainSeconds As Double = LeftByteIs / BytesPerSecond
            Dim EstimatedTime As TimeSpan = TimeSpan.FromSeconds(RemainSeconds)
            Return $" {EstimatedTime.Days}d {EstimatedTime.Hours}h {EstimatedTime.Minutes}m {EstimatedTime.Seconds}s"
        Else
            Return "Calculating ..."
        End If
    End Function
    ''' <summary>
    ''' Reads the whole selected index once to set FrmV_NoOfFilesIs, fill Lst_DrivesInBackup with
    ''' the distinct source drives and set Glb_BackupSizeIs from the last line. It returns no value;
    ''' its results live in that shared state.
    ''' </summary>
    Function GetBackupDrives()
        If Lst_BackupTrack.SelectedIndex = -1 Then Exit Function
        FrmV_NoOfFilesIs = 0
        Lst_DrivesInBackup.Items.Clear()
        Application.DoEvents()
        Dim ListOfDrivesInBackupIs As String
        Dim DriveIs As String
        Dim FreeFileIs As Integer = FreeFile()
        FileOpen(FreeFileIs, Lst_BackupTrack.SelectedItem, OpenMode.Input)
        Dim TextLine As String
        Do While Not EOF(FreeFileIs)
            TextLine = LineInput(FreeFileIs)
            ' Every line is counted here, including the total line, which is taken off again at
            ' the end.
            FrmV_NoOfFilesIs += 1
            If InStr(TextLine, vbTab) > 0 Then
                ' Drives are compared in lower case so "C:\" and "c:\" count as one, and they are
                ' shown in upper case.
                DriveIs = LCase(Strings.Left(TextLine, 3))
                If InStr(ListOfDrivesInBackupIs, DriveIs) = 0 Then
                    If ListOfDrivesInBackupIs = "" Then ListOfDrivesInBackupIs = DriveIs Else ListOfDrivesInBackupIs += ChrW(14) & DriveIs 'FromFolder
                    Lst_DrivesInBackup.Items.Add(UCase(DriveIs))
                End If
            End If
        Loop
        FileClose()
        ' After the loop TextLine still holds the last line of the file, which is the total size;
        ' Val reads its leading number.
        Glb.Glb_BackupSizeIs = Val(TextLine)
        Lbl_TotalSize.Text = Glb.FormatFileSize(Glb.Glb_BackupSizeIs)
        'Because The Last Line Is The Total File Size
        FrmV_NoOfFilesIs -= 1
    End Function
    ''' <summary>
    ''' Old map entries are dropped because they name drives from the index that was selected
    ''' before.
    ''' </summary>
    Private Sub Lst_BackupTrack_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Lst_BackupTrack.SelectedIndexChanged
        Lst_DrivesInBackup.Items.Clear()
        Lst_RestoreToDrive.Items.Clear()
        ResetControls()
        Try
            GetBackupDrives()
            Lbl_NoOfFiles.Text = FrmV_NoOfFilesIs.ToString("N0")
            Lbl_Average.Text = Glb.FormatFileSize(Glb.Glb_BackupSizeIs / FrmV_NoOfFilesIs)
            Application.DoEvents()
            ' An index with no entries or with no tab lines is refused and Restore stays disabled;
            ' any exception while reading it gives the same result.
            If FrmV_NoOfFilesIs = 0 Or Lst_DrivesInBackup.Items.Count = 0 Then
                MessageBox.Show("Restore index file is NOT accepted.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Btn_Restore.Enabled = False
            Else
                MessageBox.Show("Restore index file is accepted.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Enabling()
            End If
        Catch
            MessageBox.Show("Restore index file is NOT accepted.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Btn_Restore.Enabled = False
        End Try
    End Sub
    ''' <summary>
    ''' Adds up the length of every file under the folder and all its subfolders and writes the
    ''' result to the console. Since it is declared with no return type, the exception paths fall
    ''' through and return Nothing.
    ''' </summary>
    Function GetFolderSize(FolderIs)
        Try
            ' Create a DirectoryInfo object for the folder
            Dim directoryInfo As New DirectoryInfo(FolderIs)

            ' Calculate folder size
            Dim folderSize As Long = directoryInfo.EnumerateFiles("*", SearchOption.AllDirectories).Sum(Function(f) f.Length)

            ' Output the result in bytes
            Console.WriteLine($"Folder Size: {folderSize:N0} bytes")

            ' Optionally, convert to megabytes (MB) for better readability
            Dim folderSizeInMB As Double = folderSize / 1024 / 1024
            Console.WriteLine($"Folder Size: {folderSizeInMB:N2} MB")
            Return folderSize
        Catch ex As UnauthorizedAccessException
            ' Handle permission-denied errors
            Console.WriteLine("Error: You do not have permission to access some folders.")
        Catch ex As DirectoryNotFoundException
            ' Handle the case where the folder does not exist
            Console.WriteLine("Error: The specified folder does not exist.")
        Catch ex As Exception
            ' Handle other exceptions
            Console.WriteLine($"An error occurred: {ex.Message}")
        End Try
    End Function

    Private Sub Btn_AddMap_Click(sender As Object, e As EventArgs) Handles Btn_AddMap.Click
        If Lst_DrivesInBackup.SelectedIndex < 0 Then Exit Sub
        If Drive1.SelectedIndex < 0 Then Exit Sub
        ' Builds the "source To target" text that Btn_Restore searches with " To " and a
        ' 7-character offset, so this format and that parsing must change together. The same entry
        ' can be added more than once.
        Lst_RestoreToDrive.Items.Add(Lst_DrivesInBackup.SelectedItem & " To " & Drive1.SelectedItem)
    End Sub

    Private Sub Btn_RemoveMap_Click(sender As Object, e As EventArgs) Handles Btn_RemoveMap.Click
        If Lst_RestoreToDrive.SelectedIndex < 0 Then Exit Sub
        Lst_RestoreToDrive.Items.RemoveAt(Lst_RestoreToDrive.SelectedIndex)
    End Sub

    Private Sub Btn_Ok_Click(sender As Object, e As EventArgs) Handles Btn_Ok.Click
        Dim Array() As String = Split(Glb.Glb_PassIs, vbTab)
        ' No check is made when the second field is "1", because Form_Main_Load has already
        ' enabled the form in that case.
        If Array(1) = "1" Then Exit Sub
        ' The typed text, trimmed, must equal the third tab field of Glb_PassIs.
        If Array(2) <> Trim(Txt_InputPass.Text) Then
            MessageBox.Show("Password is not accepted!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Enabling()
            Grp_Password.Visible = False
            Txt_InputPass.Text = ""
        End If
    End Sub
    Sub GetInfo()
        Dim FreeFileIs As Integer
        Dim TextLine As String
        FreeFileIs = FreeFile()
        Glb.Glb_PassIs = ""
        ' FileClose with no argument closes every file opened with FileOpen before Info.Lst is
        ' opened.
        FileClose()
        FileOpen(FreeFileIs, "Info.Lst", OpenMode.Input, Microsoft.VisualBasic.OpenAccess.Default, Microsoft.VisualBasic.OpenShare.Shared)
        ' Only the first line of Info.Lst is read; after decryption it must hold at least four tab
        ' fields, or the Array indexes below throw.
        TextLine = LineInput(FreeFileIs)
        FileClose()
        TextLine = Glb.DecryptText(TextLine, Glb.Glb_DummyIs)
        Dim Array As Object = Split(TextLine, vbTab)
        Dim MaxSizePerFileByte As String = Array(0)
        Glb.Glb_FastLogIs = Array(1)
        Dim TargetDrive As String = Array(2)
        Dim Folder As String = Array(3)
        ''Array(1) Was PassNeed, I Deactivate It
        'Array(1) Was Maximum Log Count
        Glb.Glb_PassIs = MaxSizePerFileByte & vbTab & Glb.Glb_FastLogIs & vbTab & TargetDrive & vbTab & Folder
        FileClose()
    End Sub
    ''' <summary>
    ''' Enables all the action controls, Pause, Continue and Stop included.
    ''' </summary>
    Sub Enabling()
        Btn_Pause.Enabled = True
        Btn_Continue.Enabled = True
        Btn_Stop.Enabled = True
        Btn_AddMap.Enabled = True
        Btn_RemoveMap.Enabled = True
        Btn_Refresh.Enabled = True
        Btn_Restore.Enabled = True
        Lst_BackupTrack.Enabled = True
    End Sub
    ''' <summary>
    ''' Leaves Pause, Continue and Stop as they were so a running restore can still be controlled.
    ''' </summary>
    Sub Disabling()
        Btn_AddMap.Enabled = False
        Btn_RemoveMap.Enabled = False
        Btn_Restore.Enabled = False
        Lst_BackupTrack.Enabled = False
        Btn_Refresh.Enabled = False
    End Sub

    ''' <summary>
    ''' End stops the program at once, even in the middle of a restore.
    ''' </summary>
    Private Sub Btn_Exit_Click(sender As Object, e As EventArgs) Handles Btn_Exit.Click
        End
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Blinks the Pause caption while paused; Continue and Stop turn the timer off and put the
        ' caption back.
        If Btn_Pause.Text = "Pause" Then Btn_Pause.Text = "" Else Btn_Pause.Text = "Pause"
        Application.DoEvents()
    End Sub

    Private Sub Btn_Continue_Click(sender As Object, e As EventArgs) Handles Btn_Continue.Click
        Me.Timer1.Enabled = False
        Btn_Pause.Text = "Pause"
        ' Lets the restore loop's wait end and go on with the next line.
        FrmV_PauseContinueStop_Flag = 0
    End Sub

    Private Sub Btn_Pause_Click(sender As Object, e As EventArgs) Handles Btn_Pause.Click
        Me.Timer1.Enabled = True
        ' The restore loop sees this before it reads its next line and waits there while pumping
        ' messages.
        FrmV_PauseContinueStop_Flag = 1
    End Sub

    Private Sub Btn_Stop_Click(sender As Object, e As EventArgs) Handles Btn_Stop.Click
        Me.Timer1.Enabled = False
        Btn_Pause.Text = "Pause"
        ' The restore loop sees this before its next line, closes the index and aborts.
        FrmV_PauseContinueStop_Flag = 2
    End Sub

    Private Sub Form_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the window stops a restore, as Stop does, so a paused one does not wait for ever.
        FrmV_PauseContinueStop_Flag = 2
    End Sub

    ''' <summary>
    ''' Reloads the target drives and the list of index files, and clears both drive lists because
    ''' their entries may no longer match.
    ''' </summary>
    Private Sub Btn_Refresh_Click(sender As Object, e As EventArgs) Handles Btn_Refresh.Click
        Glb.GetDrivesList(Drive1)
        Lst_RestoreToDrive.Items.Clear()
        Lst_DrivesInBackup.Items.Clear()
        'Load Backup Indexes
        Lst_BackupTrack.Items.Clear()
        Dim files() As String = Directory.GetFiles(CurDir(), "*.Ebt")
        Lst_BackupTrack.Items.AddRange(files)
    End Sub
End Class
