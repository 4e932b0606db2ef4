Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Each test starts Form_Main as the program does, in a fresh current folder that holds an Info.Lst
' written by the stand-in (stubs/WriteInfoLst), backed-up files in bk/ and the indexes it writes.
' Message boxes are answered by a timer that notes their captions.
Public Class FormMainTests
    Implements IDisposable
    ''' <summary>
    ''' A random folder name under the temp path, so each test gets its own folder; Dispose deletes
    ''' it with everything in it.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Titles of the message boxes that AnswerBoxes clicked, in the order they were shown; tests
    ''' compare the whole sequence, so a missing or extra box fails them.
    ''' </summary>
    Private ReadOnly Captions As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so it can only fire while a message loop runs,
    ''' such as the one a modal message box runs while it waits.
    ''' </summary>
    Private ReadOnly Answerer As New Timer With {.Interval = 50}
    Private Main As Form_Main
    ' The button pressed on a Retry/Cancel box.
    Private Choice As String = "Retry"

    ''' <summary>
    ''' The three backed-up files hold 3, 4 and 1 bytes, 8 in all, which the GetFolderSize test
    ''' counts.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Folder & "/bk")
        ' The current folder belongs to the whole process, and Info.Lst and the indexes are
        ' written to it by relative name.
        Directory.SetCurrentDirectory(Folder)
        File.WriteAllText("bk/a.txt", "aaa")
        File.WriteAllText("bk/b.txt", "bbbb")
        File.WriteAllText("bk/d.txt", "d")
        AddHandler Answerer.Tick, AddressOf AnswerBoxes
        Answerer.Start()
    End Sub

    ''' <summary>
    ''' The timer is disposed first so no tick lands during teardown, and the current folder is
    ''' moved away before Folder is deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Dispose()
        ' Main is Nothing when a test failed before creating the form.
        Main?.Dispose()
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(Folder, True)
    End Sub

    Private Sub AnswerBoxes(sender As Object, e As EventArgs)
        ' The open forms are copied to a list first, because clicking a box closes it and changes
        ' Application.OpenForms during the loop.
        For Each Box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Box Is Main Then Continue For
            ' Plain boxes are answered with OK and Retry/Cancel boxes with Choice; a form with
            ' neither button is left open.
            Dim Answer = Box.Controls.OfType(Of Button)().FirstOrDefault(Function(B) B.Text = "OK" OrElse B.Text = Choice)
            ' The caption is noted before the click, so Captions follows the order in which the
            ' boxes appeared.
            If Answer IsNot Nothing Then Captions.Add(Box.Text) : Answer.PerformClick()
        Next
    End Sub

    ' Writes Info.Lst through the stand-in, with NoPassword as its second field, and shows the form.
    Private Sub Start(NoPassword As String)
        ' The entry point takes args As String(), so Invoke gets one argument, a string array:
        ' size 1000, the no-password flag, the password "secret" and the folder.
        Assembly.Load("WriteInfoLst").EntryPoint.Invoke(Nothing, {New String() {"1000", NoPassword, "secret", "/tmp"}})
        Main = New Form_Main
        ' Show rather than ShowDialog, so the test goes on while the form stays open.
        Main.Show()
    End Sub

    ' An index line: the original path on Drive under out/, then the backed-up file in bk/.
    Private Function Entry(Drive As String, FileName As String) As String
        ' On a folder starting with "/", Entry("C:", "a.txt") gives "C:/tmp/x/out/a.txt", a tab,
        ' then "/tmp/x/bk/a.txt"; mapping "C:/" to "/" turns the first path back into
        ' Folder/out/a.txt.
        Return $"{Drive}{Folder}/out/{FileName}{vbTab}{Folder}/bk/{FileName}"
    End Function

    ' Writes Backup.Ebt, starts with no password, reads the index and maps "C:/" to "/".
    Private Sub StartMapped(ParamArray Lines As String())
        File.WriteAllLines("Backup.Ebt", Lines)
        Start("1")
        ' Selecting the index reads it, which shows a Success box.
        Main.Lst_BackupTrack.SelectedIndex = 0
        Main.Lst_DrivesInBackup.SelectedItem = "C:/"
        Main.Drive1.SelectedItem = "/"
        Main.Btn_AddMap.PerformClick()
    End Sub

    Private Function Restored(FileName As String) As Boolean
        Return File.Exists($"{Folder}/out/{FileName}")
    End Function

    <Fact>
    Public Sub Start_ListsIndexesAndDrives_AndAsksThePassword()
        File.WriteAllLines("Backup.Ebt", {Entry("C:", "a.txt"), "3"})
        Start("0")
        Assert.Equal({Path.Combine(Folder, "Backup.Ebt")}, Main.Lst_BackupTrack.Items.Cast(Of String)())
        Assert.Contains("/", Main.Drive1.Items.Cast(Of String)())
        ' With the flag "0", the password box shows and the index list stays disabled until the
        ' right password is given.
        Assert.True(Main.Grp_Password.Visible)
        Assert.False(Main.Lst_BackupTrack.Enabled)
    End Sub

    <Fact>
    Public Sub Password_WrongIsRefused_RightRemovesTheBox()
        File.WriteAllLines("Backup.Ebt", {Entry("C:", "a.txt"), "3"})
        Start("0")
        Main.Txt_InputPass.Text = "wrong"
        Main.Btn_Ok.PerformClick()
        ' A wrong password gives exactly one Error box and keeps the password box.
        Assert.Equal({"Error"}, Captions)
        Assert.True(Main.Grp_Password.Visible)
        Main.Txt_InputPass.Text = "secret"
        Main.Btn_Ok.PerformClick()
        Assert.False(Main.Grp_Password.Visible)
        Assert.True(Main.Lst_BackupTrack.Enabled)
    End Sub

    <Fact>
    Public Sub NoPassword_ShowsNoBox_AndAnIndexCanBeRead()
        File.WriteAllLines("Backup.Ebt", {Entry("C:", "a.txt"), "3"})
        Start("1")
        Assert.False(Main.Grp_Password.Visible)
        Assert.True(Main.Lst_BackupTrack.Enabled)
        Main.Lst_BackupTrack.SelectedIndex = 0
        Assert.Equal({"Success"}, Captions)
    End Sub

    <Fact>
    Public Sub ReadIndex_ShowsItsFilesSizeAndDrives_AndRefusesOneWithoutFiles()
        ' A bare name after an entry counts as one more file, so there are 3 files; the last line
        ' is the total, 3072 bytes, shown as "3.0 KB", and 3072 / 3 = 1024 gives "1.0 KB".
        File.WriteAllLines("Backup.Ebt", {Entry("C:", "a.txt"), "b.txt", Entry("D:", "d.txt"), "3072"})
        ' An index holding only a total of 0 lists no files, so reading it gives an Error box and
        ' leaves Restore disabled.
        File.WriteAllLines("Empty.Ebt", {"0"})
        Start("1")
        Main.Lst_BackupTrack.SelectedItem = Path.Combine(Folder, "Backup.Ebt")
        Assert.Equal("3", Main.Lbl_NoOfFiles.Text)
        Assert.Equal("3.0 KB", Main.Lbl_TotalSize.Text)
        Assert.Equal("1.0 KB", Main.Lbl_Average.Text)
        Assert.Equal({"C:/", "D:/"}, Main.Lst_DrivesInBackup.Items.Cast(Of String)())
        Main.Lst_BackupTrack.SelectedItem = Path.Combine(Folder, "Empty.Ebt")
        Assert.Equal({"Success", "Error"}, Captions)
        Assert.False(Main.Btn_Restore.Enabled)
    End Sub

    <Fact>
    Public Sub Maps_PlusAddsOne_MinusRemovesTheSelectedOnly()
        StartMapped(Entry("C:", "a.txt"), "3")
        Assert.Equal({"C:/ To /"}, Main.Lst_RestoreToDrive.Items.Cast(Of String)())
        ' With no map selected, the minus button removes nothing.
        Main.Btn_RemoveMap.PerformClick()
        Assert.Equal(1, Main.Lst_RestoreToDrive.Items.Count)
        Main.Lst_RestoreToDrive.SelectedIndex = 0
        Main.Btn_RemoveMap.PerformClick()
        Assert.Equal(0, Main.Lst_RestoreToDrive.Items.Count)
    End Sub

    <Fact>
    Public Sub Refresh_ReadsIndexesAgain_AndClearsTheMaps()
        StartMapped(Entry("C:", "a.txt"), "3")
        File.WriteAllLines("Other.Ebt", {"0"})
        Main.Btn_Refresh.PerformClick()
        ' Other.Ebt was written after the form started, so only a refresh lists it beside
        ' Backup.Ebt.
        Assert.Equal(2, Main.Lst_BackupTrack.Items.Count)
        Assert.Contains("/", Main.Drive1.Items.Cast(Of String)())
        Assert.Equal(0, Main.Lst_RestoreToDrive.Items.Count)
    End Sub

    <Fact>
    Public Sub Restore_CopiesTheMappedDrivesFiles_ThenOnlyThoseThatChanged()
        File.SetLastWriteTime("bk/a.txt", Now.AddHours(-1))
        ' Only C:/ is mapped, so d.txt on D:/ is counted as processed but not copied: 3 processed,
        ' 2 copied, and the progress bar ends at 3.
        StartMapped(Entry("C:", "a.txt"), "b.txt", Entry("D:", "d.txt"), "8")
        Main.Btn_Restore.PerformClick()
        Assert.Equal("aaa", File.ReadAllText(Folder & "/out/a.txt"))
        Assert.Equal("bbbb", File.ReadAllText(Folder & "/out/b.txt"))
        Assert.False(Restored("d.txt"))
        Assert.Equal("2", Main.Lbl_CopiedFiles.Text)
        Assert.Equal("3", Main.Lbl_ProcessesFiles.Text)
        Assert.Equal(3, Main.ProgressBar1.Value)
        ' A second restore with unchanged targets copies nothing.
        Main.Btn_Restore.PerformClick()
        Assert.Equal("0", Main.Lbl_CopiedFiles.Text)
        File.WriteAllText(Folder & "/out/a.txt", "changed")
        ' The target keeps the backup's write time but has other contents and size, yet it is
        ' copied again.
        File.SetLastWriteTime(Folder & "/out/a.txt", File.GetLastWriteTime("bk/a.txt"))
        Main.Btn_Restore.PerformClick()
        Assert.Equal("1", Main.Lbl_CopiedFiles.Text)
        Assert.Equal("aaa", File.ReadAllText(Folder & "/out/a.txt"))
        ' One Success box for reading the index, then one for each of the three restores.
        Assert.Equal({"Success", "Success", "Success", "Success"}, Captions)
    End Sub

    <Fact>
    Public Sub Restore_WithNoMap_Cautions()
        StartMapped(Entry("C:", "a.txt"), "3")
        Main.Lst_RestoreToDrive.Items.Clear()
        Main.Btn_Restore.PerformClick()
        Assert.Equal({"Success", "Caution"}, Captions)
        Assert.False(Restored("a.txt"))
    End Sub

    <Fact>
    Public Sub Restore_MissingBackedUpFile_CancelAborts_RetrySkipsIt()
        StartMapped(Entry("C:", "lost.txt"), "a.txt", "3")
        Choice = "Cancel"
        ' Cancel on the Error box aborts, so a.txt is not copied; Retry then skips the missing
        ' file and goes on.
        Main.Btn_Restore.PerformClick()
        Assert.False(Restored("a.txt"))
        Choice = "Retry"
        Main.Btn_Restore.PerformClick()
        Assert.True(Restored("a.txt"))
        ' Its target is there now, so the missing file is found before the copy.
        File.WriteAllText(Folder & "/out/lost.txt", "old")
        Choice = "Cancel"
        Main.Btn_Restore.PerformClick()
        ' After an abort, the index list is enabled again.
        Assert.True(Main.Lst_BackupTrack.Enabled)
        Assert.Equal({"Success", "Error", "Aborted", "Error", "Success", "Error", "Aborted"}, Captions)
    End Sub

    ' Pauses at the first file; once the Pause caption has blinked, runs Press.
    Private Sub RestorePausedThen(Press As Action)
        StartMapped(Entry("C:", "a.txt"), "b.txt", "7")
        Dim Paused As Boolean
        AddHandler Main.Lbl_Copying.TextChanged, Sub()
                                                     ' Pause is clicked only on the first change of the
                                                     ' copying label, when the first file starts; Paused
                                                     ' keeps later changes from clicking again.
                                                     If Not Paused Then Paused = True : Main.Btn_Pause.PerformClick()
                                                 End Sub
        AddHandler Main.Btn_Pause.TextChanged, Sub()
                                                   ' Press runs once the paused caption has gone blank.
                                                   If Main.Btn_Pause.Text = "" Then Press()
                                               End Sub
        ' The click returns only when the restore has finished or aborted, so the asserts below
        ' see its end state.
        Main.Btn_Restore.PerformClick()
        ' In every pause case, a.txt is copied before the pause takes effect.
        Assert.True(Restored("a.txt"))
    End Sub

    <Fact>
    Public Sub PauseThenStop_AbortsTheRestore()
        RestorePausedThen(Sub() Main.Btn_Stop.PerformClick())
        Assert.Equal("Pause", Main.Btn_Pause.Text)
        Assert.False(Restored("b.txt"))
        Assert.Equal({"Success", "Aborted"}, Captions)
    End Sub

    <Fact>
    Public Sub StopWithoutPause_AbortsTheRestore()
        StartMapped(Entry("C:", "a.txt"), "b.txt", "7")
        ' Stop is clicked when the first file starts; a.txt is still finished, but b.txt is not
        ' begun.
        AddHandler Main.Lbl_Copying.TextChanged, Sub() Main.Btn_Stop.PerformClick()
        Main.Btn_Restore.PerformClick()
        Assert.True(Restored("a.txt"))
        Assert.False(Restored("b.txt"))
        Assert.Equal({"Success", "Aborted"}, Captions)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowWhilePaused_AbortsTheRestore()
        Dim Waits As Integer
        ' A restore that still waits a second after the window has gone fails here, not hangs.
        AddHandler Answerer.Tick, Sub()
                                      ' Counts ticks after the window is disposed; 21 ticks at 50
                                      ' ms is about one second, and the exception thrown in the
                                      ' tick ends the test.
                                      If Main.IsDisposed Then Waits += 1
                                      If Waits > 20 Then Throw New TimeoutException("The restore goes on after the window is closed")
                                  End Sub
        RestorePausedThen(Sub() Main.Close())
        Assert.False(Restored("b.txt"))
        Assert.Equal({"Success", "Aborted"}, Captions)
    End Sub

    <Fact>
    Public Sub PauseThenContinue_FinishesTheRestore()
        RestorePausedThen(Sub() Main.Btn_Continue.PerformClick())
        Assert.Equal("Pause", Main.Btn_Pause.Text)
        Assert.True(Restored("b.txt"))
        Assert.Equal({"Success", "Success"}, Captions)
    End Sub

    <Fact>
    Public Sub GetFolderSize_CountsTheBytesUnderAFolder_AndNothingForAMissingOne()
        Main = New Form_Main
        ' 3 + 4 + 1 bytes from the files the constructor wrote.
        Assert.Equal(8L, Main.GetFolderSize(Folder & "/bk"))
        Assert.Null(Main.GetFolderSize(Folder & "/missing"))
    End Sub

    <Fact>
    Public Sub FormatFileSize_PicksTheUnit()
        ' 1023 stays in bytes, 1536 / 1024 gives 1.5 KB, and 2L << 30 is 2 × 1024³ bytes, shown as
        ' "2.0 GB".
        Assert.Equal("1023.0 Bytes", Glb.FormatFileSize(1023))
        Assert.Equal("1.5 KB", Glb.FormatFileSize(1536))
        Assert.Equal("2.0 GB", Glb.FormatFileSize(2L << 30))
    End Sub
End Class
