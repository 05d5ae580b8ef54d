''' <summary>
''' Tests of downloading, building the local list, and uploading once, on a repeat, and after a
''' failure. Dialogs that follow one another are answered by nesting: an Answer's prepare arms the
''' next Answer before its button is clicked, so the following modal window is caught too. Most
''' checks run straight after the click, because the transfer and its dialogs finish before the
''' click returns. Only listing changes and repeated uploads are awaited.
''' </summary>
<Collection("program")>
Public Class TransferTests

    <Fact>
    Public Sub DownloadWritesTheFileInTheChosenFolderAfterAskingBeforeOverwriting()
        ' The local file already holds "old", so downloading down.txt into this folder meets an
        ' existing file.
        Dim folder = Path.GetDirectoryName(LocalFile("down.txt", "old"))
        Run(Sub()
                Start()
                Serve("down.txt", "new")
                Connect()
                SelectRemote("down.txt")
                ' The folder dialog starts at this path, so clicking OK picks it.
                Main.FolderBrowserDialog1.SelectedPath = folder
                Dim asked As List(Of String) = Nothing
                ' The outer Answer clicks OK in the folder dialog. Its prepare first arms a second
                ' Answer, which then answers the overwrite question raised after the folder is
                ' chosen and keeps its text in asked.
                Answer("OK", Sub(dialog) asked = Answer("OK"))
                Choose(Main.ContextMenuStrip1, Main.DownloadToolStripMenuItem)
                Assert.Equal({Path.Combine(folder, "down.txt") & " already exists." & vbNewLine & "Do you want to overwrite it?"}, asked)
                Assert.Equal("new", File.ReadAllText(Path.Combine(folder, "down.txt")))
                ' The downloaded file is added to the local list.
                Assert.Equal({Path.Combine(folder, "down.txt")}, Main.FileListBox.Items.Cast(Of String))
                Serve("other.txt", "other")
                Choose(Main.ContextMenuStrip1, Main.RefreshToolStripMenuItem)
                Assert.True(WaitFor(Function() Listing().Contains("other.txt")))
                SelectRemote("other.txt")
                ' Cancel in the folder dialog downloads nothing. The old file keeps "new" and the
                ' error timer stays off.
                Answer("Cancel")
                Choose(Main.ContextMenuStrip1, Main.DownloadToolStripMenuItem)
                Assert.Equal("new", File.ReadAllText(Path.Combine(folder, "down.txt")))
                Assert.False(Main.TimerError.Enabled)
            End Sub, "FileUploaderCredentials.txt", SavedHost)
    End Sub

    <Fact>
    Public Sub AddFilesFillsTheLocalListAndClearListEmptiesIt()
        Dim first = LocalFile("add1.txt", "1"), second = LocalFile("add2.txt", "2")
        Run(Sub()
                Start()
                ' The first Open types the files' folder into the dialog's last combo box. The
                ' second Answer, armed before that click, selects the entries starting with "add"
                ' and clicks Open again.
                Answer("Open", Sub(dialog)
                                   dialog.Controls.Cast(Of Control).Where(Function(c) c.GetType() Is GetType(ComboBox)).Last().Text = Path.GetDirectoryName(first)
                                   Answer("Open", Sub(opened)
                                                      For Each item In opened.Controls.OfType(Of ListView).First().Items.Cast(Of ListViewItem)
                                                          item.Selected = item.Text.StartsWith("add")
                                                      Next
                                                  End Sub)
                               End Sub)
                Choose(Main.ContextMenuStrip2, Main.AddFilesToolStripMenuItem)
                ' Sorted, since the order of the picked files is not fixed.
                Assert.Equal({first, second}, Main.FileListBox.Items.Cast(Of String).OrderBy(Function(f) f))
                Assert.Equal(Path.GetDirectoryName(first), Main.lblLocal.Text)
                Choose(Main.ContextMenuStrip2, Main.ClearStripMenuItem1)
                Assert.Equal(0, Main.FileListBox.Items.Count)
                ' Clearing empties both the list and the folder label.
                Assert.Equal("", Main.lblLocal.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub UploadAllStoresEachListedFileUnderItsOwnName()
        ' The second file has no extension, so it is stored under the bare name "up2".
        Dim first = LocalFile("up1.txt", "one"), second = LocalFile("up2", "two")
        Run(Sub()
                Start()
                Connect()
                Choose(Main.EditToolStripMenuItem, Main.UploadAllToolStripMenuItem)
                Assert.Equal("one", Served("up1.txt"))
                Assert.Equal("two", Served("up2"))
                ' The listing is awaited in the exact order the program shows it.
                Assert.True(WaitFor(Function() Listing().SequenceEqual({"up2", "up1.txt"})))
            End Sub, "FileUploaderCredentials.txt", SavedHost, "FileUploaderListBox.txt", first & vbCrLf & second & vbCrLf)
    End Sub

    <Fact>
    Public Sub UploadWithNothingToSendSaysSoAndSendsNothing()
        Run(Sub()
                Start()
                Connect()
                ' Nothing is listed locally and no remote file is selected.
                Dim said = Answer("OK")
                Choose(Main.EditToolStripMenuItem, Main.UploadAllToolStripMenuItem)
                Assert.Equal({"Nothing to transfer. Add files to file list box or select a file to download."}, said)
                ' The file is listed but not selected, so Upload Selected asks for a selection.
                Main.FileListBox.Items.Add(LocalFile("unpicked.txt", "u"))
                said = Answer("OK")
                Choose(Main.EditToolStripMenuItem, Main.UploadSelectedToolStripMenuItem)
                Assert.Equal({"Select a file before proceeding."}, said)
                ' Neither refusal sent anything to the server.
                Assert.Empty(Directory.GetFileSystemEntries(FtpServer.Root))
            End Sub, "FileUploaderCredentials.txt", SavedHost)
    End Sub

    <Fact>
    Public Sub UploadSelectedFileSendsThatFileAloneAndCloseDeletesItsCopy()
        Dim first = LocalFile("one1.txt", "1"), second = LocalFile("one2.txt", "2")
        Run(Sub()
                Start()
                Connect()
                ' Clicking the second local file sets the label to that file's folder.
                SelectLocal(1)
                Assert.Equal(Path.GetDirectoryName(second), Main.lblLocal.Text)
                Choose(Main.ContextMenuStrip2, Main.UploadSingleToolStripMenuItem)
                Assert.Equal({"one2.txt"}, Directory.GetFiles(FtpServer.Root).Select(Function(f) Path.GetFileName(f)))
                ' The upload leaves a copy at TempFileName, which Close deletes.
                Assert.True(File.Exists(Main.TempFileName))
                Main.Close()
                Assert.False(File.Exists(Main.TempFileName))
            End Sub, "FileUploaderCredentials.txt", SavedHost, "FileUploaderListBox.txt", first & vbCrLf & second & vbCrLf)
    End Sub

    <Fact>
    Public Sub RepeatUploadCountsDownAndSendsAgainEachIntervalUntilStop()
        Dim local = LocalFile("again.txt", "first")
        Run(Sub()
                Start()
                Connect()
                Main.DownloadMenuItem.PerformClick()
                ' Checking Upload unchecks Download, so the two settings exclude each other.
                Main.UploadMenuItem.PerformClick()
                Assert.False(Main.DownloadMenuItem.Checked)
                Main.ToolStripComboBox1.Text = "3"
                ' The first upload happens within the click, before any interval passes.
                Main.Button_Start.PerformClick()
                Assert.Equal("first", Served("again.txt"))
                File.WriteAllText(local, "second")
                ' With a 3-second interval, the countdown shows 2 seconds left after one tick.
                Assert.True(WaitFor(Function() Main.UploadStatusLabel.Text.StartsWith("Next upload in 2 seconds")))
                Assert.True(WaitFor(Function() Served("again.txt") = "second"))
                Main.StopButton.PerformClick()
                Assert.Equal("Stopped", Main.UploadStatusLabel.Text)
                File.WriteAllText(local, "third")
                ' After Stop, no upload arrives within five seconds, so WaitFor gives False.
                Assert.False(WaitFor(Function() Served("again.txt") = "third", 5))
            End Sub, "FileUploaderCredentials.txt", SavedHost, "FileUploaderListBox.txt", local & vbCrLf)
    End Sub

    <Fact>
    Public Sub AFailedUploadIsTriedAgainThenWrittenToTheErrorLog()
        ' late.txt sits in the local folder but is deleted first, so it is missing when the upload
        ' starts.
        Dim local = Path.Combine(Path.GetDirectoryName(LocalFile("x.txt", "")), "late.txt")
        File.Delete(local)
        Run(Sub()
                Start()
                Connect()
                ' The file appears a second into the upload. The upload is tried again and
                ' succeeds without writing the error log.
                Threading.Tasks.Task.Delay(1000).ContinueWith(Sub(t) File.WriteAllText(local, "late"))
                Choose(Main.EditToolStripMenuItem, Main.UploadAllToolStripMenuItem)
                Assert.Equal("late", Served("late.txt"))
                Assert.False(File.Exists(Path.Combine(DataFolder, "errorlog.txt")))
                ' This time the file never appears, so the retries fail, the label reports the
                ' error and the log gains an upload entry.
                File.Delete(local)
                Choose(Main.EditToolStripMenuItem, Main.UploadAllToolStripMenuItem)
                Assert.Equal("An error has occurred", Main.HostResponseLabel.Text)
                Assert.Contains(" upload on ", File.ReadAllText(Path.Combine(DataFolder, "errorlog.txt")))
            End Sub, "FileUploaderCredentials.txt", SavedHost, "FileUploaderListBox.txt", local & vbCrLf)
    End Sub
End Class
