''' <summary>
''' Tests that Form1 restores its state from the data files at start and writes it back at close.
''' Run writes the files before the form exists, so the first Start reads them. Closing and starting
''' again in the same test runs a full save and load.
''' </summary>
<Collection("program")>
Public Class StartTests

    <Fact>
    Public Sub StartReadsWhatAnEarlierRunSaved()
        Run(Sub()
                Start()
                Assert.Equal("File Uploader", Main.Text)
                Assert.Equal({"Host", "Edit", "Settings", "Help"}, Main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                Assert.Equal({"first.example", FtpServer.Host},
                             Main.SelectHostToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                Assert.Equal({"/tmp/x/a.txt"}, Main.FileListBox.Items.Cast(Of String))
                ' The local label shows the folder of the listed file, "/tmp/x".
                Assert.Equal("/tmp/x", Main.lblLocal.Text)
                ' The settings lines "1" and "30" give a checked Upload item and a 30-second
                ' interval.
                Assert.True(Main.UploadMenuItem.Checked)
                Assert.Equal(30, Main.XferInterval)
            End Sub,
            "FileUploaderCredentials.txt", TwoSavedHosts,
            "FileUploaderListBox.txt", "/tmp/x/a.txt" & vbCrLf,
            "FileUploadersettings.txt", "1" & vbCrLf & "30" & vbCrLf)
    End Sub

    <Fact>
    Public Sub CloseSavesTheSettingsAndTheLocalListForTheNextStart()
        Dim local = LocalFile("close.txt", "c")
        Run(Sub()
                Start()
                Assert.True(Directory.Exists(DataFolder))
                Main.UploadMenuItem.PerformClick()
                Main.ToolStripComboBox1.Text = "40"
                ' "4x" is not a number, so the interval stays at the 40 set just before.
                Main.ToolStripComboBox1.Text = "4x"
                Assert.Equal(40, Main.XferInterval)
                Main.FileListBox.Items.Add(local)
                Main.Close()
                ' After Close, Main gives a new Form1, so what it shows can only come from the
                ' files written at close.
                Start()
                Assert.True(Main.UploadMenuItem.Checked)
                Assert.Equal(40, Main.XferInterval)
                Assert.Equal("40", Main.ToolStripComboBox1.Text)
                Assert.Equal({local}, Main.FileListBox.Items.Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsTheUsageTextAndTheVersion()
        Run(Sub()
                Start()
                Choose(Main.HelpToolStripMenuItem, Main.ContentsToolStripMenuItem)
                Dim usage = MyProject.Forms.Form3
                Assert.True(usage.Visible)
                Assert.Contains("Add New Host", usage.RichTextBox1.Text)
                ' The Help menu item carries the version in its text.
                Assert.Equal("FileUploader v1.34", Main.FileUploaderV1ToolStripMenuItem.Text)
            End Sub)
    End Sub
End Class
