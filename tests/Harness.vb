Imports System.Net.Sockets
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>Debian's pyftpdlib on 127.0.0.1:2121 over a folder of the tests' own, one for the whole run.</summary>
Public Class FtpServer
    Implements IDisposable
    Public Const Host As String = "127.0.0.1:2121"
    Public Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "fileuploader-ftp")
    Private ReadOnly Server As Process

    Public Sub New()
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
        Directory.CreateDirectory(Root)
        Dim start As New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 2121 -u user -P pass -w -d " & Root) With {
            .UseShellExecute = False, .RedirectStandardError = True}
        Server = Process.Start(start)
        Server.BeginErrorReadLine()
        For tries = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", 2121)
                    Return
                End Using
            Catch ex As SocketException
                Thread.Sleep(100)
            End Try
        Next
        Throw New InvalidOperationException("the FTP server did not start")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
    End Sub
End Class

<CollectionDefinition("program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of FtpServer)
End Class

''' <summary>Runs the program's forms on a thread of their own and answers its windows as a user would.</summary>
Public Module Ui
    Public ReadOnly DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "gallavex", "FileUploader")

    ''' <summary>The program's own Form1, as My.Forms makes it on this thread.</summary>
    Public ReadOnly Property Main As File_Uploader.Form1
        Get
            Return MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>Empties the data folder and the FTP folder, writes the given data files, then runs body
    ''' on a new thread, where My.Forms makes new forms, and closes them after.</summary>
    Public Sub Run(body As Action, ParamArray files() As String)
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        If files.Length > 0 Then Directory.CreateDirectory(DataFolder)
        For Each entry In Directory.GetFileSystemEntries(FtpServer.Root)
            If Directory.Exists(entry) Then Directory.Delete(entry, True) Else File.Delete(entry)
        Next
        For i = 0 To files.Length - 1 Step 2
            File.WriteAllText(Path.Combine(DataFolder, files(i)), files(i + 1))
        Next
        Dim failure As Exception = Nothing
        Dim worker As New Thread(
            Sub()
                Try
                    body()
                Catch ex As Exception
                    failure = ex
                Finally
                    For Each open In Application.OpenForms.Cast(Of Form).ToList()
                        open.Dispose()
                    Next
                End Try
            End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        If Not worker.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("the program did not finish")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Shows Form1 as the program starts it, and waits for its start.</summary>
    Public Sub Start()
        Main.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Lets the program's timers and events run until condition holds; False at the time limit.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 10) As Boolean
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > limit Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>The credentials file's lines for the tests' FTP server.</summary>
    Public Const SavedHost As String = FtpServer.Host & vbCrLf & "user" & vbCrLf & "pass" & vbCrLf

    ''' <summary>A credentials file with an unreachable host before the tests' FTP server.</summary>
    Public Const TwoSavedHosts As String = "first.example" & vbCrLf & "u1" & vbCrLf & "p1" & vbCrLf & SavedHost

    ''' <summary>Picks a host under Host > Select Host, as a click on it does, and waits for the listing.</summary>
    Public Sub Connect(Optional index As Integer = 0)
        Dim item = Main.SelectHostToolStripMenuItem.DropDownItems(index)
        item.Select()
        item.PerformClick()
        Assert.True(WaitFor(Function() Main.HostConnected AndAlso Not Main.Timer_Gif.Enabled))
    End Sub

    ''' <summary>Writes a local file for the program to upload, and gives its path.</summary>
    Public Function LocalFile(name As String, text As String) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "fileuploader-local")
        Directory.CreateDirectory(folder)
        Dim file = Path.Combine(folder, name)
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    ''' <summary>Opens a menu as a click on it does, then clicks one of its items.</summary>
    Public Sub Choose(menu As ToolStripDropDownItem, item As ToolStripItem)
        menu.ShowDropDown()
        item.PerformClick()
    End Sub

    ''' <summary>Opens a context menu as a right-click does, then clicks one of its items.</summary>
    Public Sub Choose(menu As ContextMenuStrip, item As ToolStripItem)
        menu.Show(Main, Drawing.Point.Empty)
        item.PerformClick()
    End Sub

    ''' <summary>The listing's texts as Form1 shows them.</summary>
    Public Function Listing() As String()
        Return Main.FtpListViewBox.Items.Cast(Of ListViewItem).Select(Function(item) item.Text.TrimEnd()).ToArray()
    End Function

    ''' <summary>Calls one of Form1's own event handlers, as the event does.</summary>
    Public Sub Handle(handler As String, sender As Object, Optional e As EventArgs = Nothing)
        GetType(File_Uploader.Form1).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(Main, {sender, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Clicks a listed host item.</summary>
    Public Sub SelectRemote(name As String)
        Main.FtpListViewBox.Items.Cast(Of ListViewItem).First(Function(i) i.Text.TrimEnd() = name).Selected = True
        Handle("FtpListViewBox_MouseClick_1", Main.FtpListViewBox, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ''' <summary>Clicks a file in the local list.</summary>
    Public Sub SelectLocal(index As Integer)
        Main.FileListBox.SelectedIndex = index
        Handle("FileListBox_Click", Main.FileListBox)
    End Sub

    ''' <summary>Puts a file in the FTP server's folder.</summary>
    Public Sub Serve(name As String, text As String)
        File.WriteAllText(Path.Combine(FtpServer.Root, name), text)
    End Sub

    ''' <summary>The file's text in the FTP server's folder, or Nothing.</summary>
    Public Function Served(name As String) As String
        Dim file = Path.Combine(FtpServer.Root, name)
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), Nothing)
    End Function

    ''' <summary>Waits for the next modal window, lets prepare fill it in, and clicks its button with this text.
    ''' The returned list gets the window's message once answered.</summary>
    Public Function Answer(buttonText As String, Optional prepare As Action(Of Form) = Nothing) As List(Of String)
        Dim said As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each open In Application.OpenForms.Cast(Of Form).ToList()
                    Dim button = Controls(open).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = buttonText)
                    If open.Modal AndAlso button IsNot Nothing Then
                        timer.Stop()
                        said.Add(MessageOf(open))
                        If prepare IsNot Nothing Then prepare(open)
                        button.PerformClick()
                        Return
                    End If
                Next
            End Sub
        timer.Start()
        Return said
    End Function

    Private Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ''' <summary>The text that Mono's message box draws, or the window's title for other windows.</summary>
    Private Function MessageOf(open As Form) As String
        Dim field = open.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Return If(field Is Nothing, open.Text, CStr(field.GetValue(open)))
    End Function
End Module
