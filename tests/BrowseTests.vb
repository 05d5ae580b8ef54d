''' <summary>
''' Tests of browsing the remote listing against the shared FTP server. Each test seeds the server's
''' folder, starts Form1 on the thread that Run makes, and connects with the saved host. It then
''' drives menus, buttons and list clicks as a user would. Changes to the listing are awaited with
''' WaitFor, because the list may update only after pending events run. Questions from the program
''' are answered by an Answer armed before the click that raises them.
''' </summary>
<Collection("program")>
Public Class BrowseTests

    <Fact>
    Public Sub OpenAFolderGoUpAndRefresh()
        Run(Sub()
                Start()
                ' The folder name has a space, so the later check on HostLabel shows that the path
                ' keeps the name as given.
                Directory.CreateDirectory(Path.Combine(FtpServer.Root, "my docs"))
                Serve("my docs/inner.txt", "i")
                Serve("top.txt", "t")
                Connect()
                SelectRemote("my docs")
                Main.OpenFolder()
                ' After OpenFolder the list holds only the folder's own entry, not the root's.
                Assert.True(WaitFor(Function() Listing().SequenceEqual({"inner.txt"})))
                Assert.Equal("ftp://" & FtpServer.Host & "/my docs", Main.HostLabel.Text)
                Main.UpButton.PerformClick()
                ' Going up returns to the root, whose listing holds both the folder and the root
                ' file.
                Assert.True(WaitFor(Function() Listing().SequenceEqual({"my docs", "top.txt"})))
                ' The file is written after the last listing, so only the refresh below can show
                ' it.
                Serve("later.txt", "l")
                Choose(Main.ContextMenuStrip1, Main.RefreshToolStripMenuItem)
                Assert.True(WaitFor(Function() Listing().Contains("later.txt")))
            End Sub, "FileUploaderCredentials.txt", SavedHost)
    End Sub

    <Fact>
    Public Sub TheListingShowsFoldersFirstWithAnIconForEachKindOfFile()
        ' A name without a dot becomes a folder. The others become files holding their own name as
        ' text.
        Dim names = {"zfolder", "a.txt", "b.jpg", "c.htm", "d.mp4", "e.zip", "f.exe", "g.dat"}
        Run(Sub()
                Start()
                For Each name In names
                    If name.Contains(".") Then Serve(name, name) Else Directory.CreateDirectory(Path.Combine(FtpServer.Root, name))
                Next
                Connect()
                ' Maps each item's text to its ImageIndex, trimmed as in Listing so the keys match
                ' the names.
                Dim icons = Main.FtpListViewBox.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text.TrimEnd(), Function(i) i.ImageIndex)
                ' The folder comes first even though "zfolder" sorts last by name.
                Assert.Equal("zfolder", Listing()(0))
                ' Icons follow the order of names: the folder gets 0, .txt 1, .jpg 2, .htm 5, .mp4
                ' 4, .zip 6, .exe 7 and .dat 3.
                Assert.Equal({0, 1, 2, 5, 4, 6, 7, 3}, names.Select(Function(n) icons(n)))
            End Sub, "FileUploaderCredentials.txt", SavedHost)
    End Sub

    <Fact>
    Public Sub WithoutAHostTheProgramSaysNotConnected()
        ' No data files are given, so Run leaves no saved host and nothing connects.
        Run(Sub()
                Start()
                ' The message box is modal, so the click below returns only once the armed timer
                ' has clicked OK; said then holds the message.
                Dim said = Answer("OK")
                Main.UpButton.PerformClick()
                Assert.Equal({"Not connected to host."}, said)
                said = Answer("OK")
                Main.Button_Start.PerformClick()
                Assert.Equal({"Not connected to host."}, said)
                ' The refused start leaves the animation timer off and the listing empty.
                Assert.False(Main.Timer_Gif.Enabled)
                Assert.Equal(0, Main.FtpListViewBox.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewFolderMakesTheFolderAndListsIt()
        Run(Sub()
                Start()
                Connect()
                Choose(Main.ContextMenuStrip1, Main.NewFolderToolStripMenuItem)
                ' My.Forms on this thread gives the same Form2 that the menu item showed.
                Dim form2 = MyProject.Forms.Form2
                Assert.True(form2.Visible)
                form2.Newfoldernametextbox.Text = "made"
                form2.SaveFolderNameButton.PerformClick()
                ' The folder already exists once the click returns, so it is made within the
                ' click; only the listing is awaited.
                Assert.True(Directory.Exists(Path.Combine(FtpServer.Root, "made")))
                Assert.Contains("created", Main.HostResponseLabel.Text)
                Assert.True(WaitFor(Function() Listing().Contains("made")))
            End Sub, "FileUploaderCredentials.txt", SavedHost)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedFileOrFolderAfterTheQuestion()
        Run(Sub()
                Start()
                Directory.CreateDirectory(Path.Combine(FtpServer.Root, "old"))
                Serve("gone.txt", "g")
                Connect()
                SelectRemote("gone.txt")
                ' Armed before the delete so that it answers the confirmation the delete raises.
                Dim said = Answer("OK")
                Choose(Main.EditToolStripMenuItem, Main.DeleteToolStripMenuItem1)
                Assert.Equal({"Are you sure you want to delete 'gone.txt' ?"}, said)
                ' The file is gone as soon as the menu click returns.
                Assert.Null(Served("gone.txt"))
                Assert.True(WaitFor(Function() Listing().SequenceEqual({"old"})))
                SelectRemote("old")
                ' Deleting a folder asks too; this answer's message is not checked.
                Answer("OK")
                Choose(Main.ContextMenuStrip1, Main.DeleteToolStripMenuItem)
                Assert.False(Directory.Exists(Path.Combine(FtpServer.Root, "old")))
                Assert.True(WaitFor(Function() Listing().Length = 0))
            End Sub, "FileUploaderCredentials.txt", SavedHost)
    End Sub
End Class
