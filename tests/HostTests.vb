''' <summary>
''' Tests of adding, selecting and removing saved hosts. Each host is stored as three lines in the
''' credentials file: host, user name and password. New Host shows Form4. AddHost fills it in and
''' saves. A good login closes the form, writes the file and refills Host &gt; Select Host. A wrong
''' password leaves the form open and writes nothing. Remove Host shows Form5, which rewrites the
''' file without the chosen host.
''' </summary>
<Collection("program")>
Public Class HostTests
    ''' <summary>
    ''' The path is fixed. The file itself is made or removed by Run and by the program during each
    ''' test.
    ''' </summary>
    Private ReadOnly Credentials As String = Path.Combine(DataFolder, "FileUploaderCredentials.txt")

    ''' <summary>
    ''' Form4 must already be open from New Host, since this fills in the My.Forms instance.
    ''' </summary>
    Private Sub AddHost(password As String)
        Dim form4 = MyProject.Forms.Form4
        form4.HostnameTextBox.Text = FtpServer.Host
        form4.UsernameTextBox.Text = "user"
        form4.PasswordTextBox.Text = password
        form4.SaveButton.PerformClick()
    End Sub

    <Fact>
    Public Sub AddNewHostSavesAHostThatAnswers()
        Run(Sub()
                Start()
                Serve("top.txt", "t")
                Choose(Main.HostToolStripMenuItem, Main.NewHostToolStripMenuItem)
                Dim form4 = MyProject.Forms.Form4
                Assert.True(form4.Visible)
                ' The eye button toggles masking: the first press shows the text (char 0), the
                ' second brings back '*'.
                form4.ButtonEyeBall.PerformClick()
                Assert.Equal(ChrW(0), form4.PasswordTextBox.PasswordChar)
                form4.ButtonEyeBall.PerformClick()
                Assert.Equal("*"c, form4.PasswordTextBox.PasswordChar)
                AddHost("pass")
                ' Fifteen seconds rather than the default ten, since saving waits on a login to
                ' the server.
                Assert.True(WaitFor(Function() Not form4.Visible, 15))
                ' Exactly three lines, so one host was written once.
                Assert.Equal({FtpServer.Host, "user", "pass"}, File.ReadAllLines(Credentials))
                Assert.Equal({FtpServer.Host}, Main.SelectHostToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                Assert.Equal({"top.txt"}, Listing())
                ' Adding the same host again leaves the file and the menu with one entry.
                Choose(Main.HostToolStripMenuItem, Main.NewHostToolStripMenuItem)
                AddHost("pass")
                Assert.True(WaitFor(Function() Not form4.Visible, 15))
                Assert.Equal({FtpServer.Host, "user", "pass"}, File.ReadAllLines(Credentials))
                Assert.Equal(1, Main.SelectHostToolStripMenuItem.DropDownItems.Count)
            End Sub, "FileUploaderListBox.txt", String.Join(vbCrLf, Enumerable.Repeat("/tmp/x/a.txt", 31)))
    End Sub

    <Fact>
    Public Sub AddNewHostWithAWrongPasswordSavesNothing()
        Run(Sub()
                Start()
                Choose(Main.HostToolStripMenuItem, Main.NewHostToolStripMenuItem)
                AddHost("wrong")
                Dim form4 = MyProject.Forms.Form4
                ' The status label is the only sign of failure here. The form stays open and
                ' nothing is saved.
                Assert.True(WaitFor(Function() form4.CredentialStatusLabel.Text = "Check credentials", 15))
                Assert.True(form4.Visible)
                Assert.False(File.Exists(Credentials))
                Assert.Equal(0, Main.SelectHostToolStripMenuItem.DropDownItems.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub SelectHostConnectsWithThatHostsSavedLogin()
        Run(Sub()
                Start()
                Serve("seen.txt", "s")
                ' Index 1 picks the second saved host, the test server, and skips the unreachable
                ' first.example.
                Connect(1)
                ' The login comes from the lines saved under that host, not from the first host's
                ' lines.
                Assert.Equal("user", Main.Username)
                Assert.Equal("pass", Main.Password)
                Assert.Equal("ftp://" & FtpServer.Host, Main.HostLabel.Text)
                Assert.Equal({"seen.txt"}, Listing())
            End Sub, "FileUploaderCredentials.txt", TwoSavedHosts)
    End Sub

    <Fact>
    Public Sub RemoveHostRewritesTheCredentialsWithoutIt()
        Run(Sub()
                Start()
                Choose(Main.HostToolStripMenuItem, Main.RemoveHostMenuItem)
                Dim form5 = MyProject.Forms.Form5
                ' Form5 lists the hosts in the order of the file.
                Assert.Equal({"first.example", FtpServer.Host}, form5.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                form5.ListView1.Items(1).Selected = True
                ' Removing the second host leaves only the first host's three lines.
                form5.btn_RemoveItem.PerformClick()
                Assert.Equal({"first.example", "u1", "p1"}, File.ReadAllLines(Credentials))
                Assert.Equal({"first.example"}, Main.SelectHostToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                Choose(Main.HostToolStripMenuItem, Main.NewHostToolStripMenuItem)
                AddHost("pass")
                Assert.True(WaitFor(Function() Not MyProject.Forms.Form4.Visible, 15))
                ' The new host is appended after the lines that remain.
                Assert.Equal({"first.example", "u1", "p1", FtpServer.Host, "user", "pass"}, File.ReadAllLines(Credentials))
                ' The menu is rebuilt from the file before the check, so both hosts appear in file
                ' order.
                Main.PopulateHostList()
                Assert.Equal({"first.example", FtpServer.Host}, Main.SelectHostToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            End Sub, "FileUploaderCredentials.txt", TwoSavedHosts)
    End Sub
End Class
