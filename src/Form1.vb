Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.ComponentModel

Public Class Form1
    ''' <summary>
    ''' Holds the name of the local file without its folder; Upload appends it to TempHostName, so
    ''' it becomes the file's name on the server.
    ''' </summary>
    Public HostResponse As String
    Public UploadFilename As String
    ''' <summary>
    ''' Loop index that GetFiles uses as it walks FileListBox, selecting each entry in turn.
    ''' </summary>
    Public Listcounter As Integer
    Public TempHostName As String
    Public Hostname As String
    ''' <summary>
    ''' Counts double-clicks in OpenFolder through 1, 2 and back to 0. Its value decides how the
    ''' next folder URL is built.
    ''' </summary>
    Public folder_counter As Integer
    ''' <summary>
    ''' Text of the selected remote item, with its padding trimmed. An empty value means nothing is
    ''' selected; it gates menu items and names the target of downloads and deletes.
    ''' </summary>
    Public SelectedString As String
    Public folder_name As String

    Public Selected_Text As String
    Public HostConnected As Boolean
    Public NewFolderName As String
    Public FolderToDelete As String
    Public StopProcess As Boolean
    ''' <summary>
    ''' Seconds elapsed in the current repeat cycle. A transfer runs when it reaches XferInterval,
    ''' and then it is reset to 0.
    ''' </summary>
    Public Countdown As Integer
    Public CounterMinutes As Integer
    ''' <summary>
    ''' Steps 1 to 4 to animate the trailing dots on the countdown label.
    ''' </summary>
    Public TickMark As Integer
    Public TickMarkDot As String
    Public MinutesString As String
    Public connectbuttontoggle As Integer
    Public TextField As String
    Public RecordNumber As Integer
    Public MyPath As String
    Public sw As StreamWriter
    Public writeCounter As Integer
    ''' <summary>
    ''' Full local path of the downloaded file, meaning the chosen folder plus the remote file name.
    ''' While it is empty, Start_Upload asks for a destination before any repeat download.
    ''' </summary>
    Public TargetDirectory As String
    ''' <summary>
    ''' GetFiles waits in a DoEvents loop until Upload sets this to True.
    ''' </summary>
    Public UploadCompleteFlag As Boolean
    Private WithEvents WC As New WebClient
    Public Password As String
    Public Username As String
    Public HostMenuItem As String
    Public readcount As Integer
    Public dummy As String
    ''' <summary>
    ''' False while ConnectToHost runs. It becomes True once the listing has been scheduled, which
    ''' does not mean the listing has succeeded.
    ''' </summary>
    Public ConnectionCheckComplete As Boolean
    Public SingleFileUpload As Boolean
    ''' <summary>
    ''' Full local path of the file that Upload sends. It is set by the GetFiles loop or by clicking
    ''' FileListBox.
    ''' </summary>
    Public FileListBoxSelectedItem As String
    Public TransferType As String
    ''' <summary>
    ''' Set when the user cancels a download destination or declines to overwrite, so Start_Upload
    ''' does not start the repeat timer.
    ''' </summary>
    Public DownloadNotOkay As Boolean
    Public ext As String
    ''' <summary>
    ''' errormessage and subroutineName are filled in just before each WriteErrorLog call, which
    ''' writes them as one log line.
    ''' </summary>
    Public errormessage As String
    Public subroutineName As String
    ''' <summary>
    ''' Percentage shown on PercentageLabel, shared by upload and download.
    ''' </summary>
    Public DownloadPercentage As Integer
    ''' <summary>
    ''' Copy of the file being uploaded, kept in the application folder. FormClosing deletes the
    ''' last one.
    ''' </summary>
    Public TempFileName As String
    Public credentialPath As String
    Public Transferring As Boolean
    ''' <summary>
    ''' Seconds between repeat transfers. It is also used as ProgressBar1.Maximum while the
    ''' countdown is shown.
    ''' </summary>
    Public XferInterval As Integer
    ''' <summary>
    ''' Counts consecutive transfer failures. Failures 1 to 5 schedule a retry through TimerError;
    ''' the sixth is logged and no further retry is scheduled.
    ''' </summary>
    Public errorCount As Integer


    ''' <summary>
    ''' Prepares the application folder and restores the saved interval. It then builds the local
    ''' file list and host menu through PopulateHostList.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FileUploaderV1ToolStripMenuItem.Text = "FileUploader v1.34"

        ' The settings, file list, credentials, error log and temp upload copy all live in this
        ' folder, so it must exist before any of them is written.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader") = False Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader")
        End If

        ' Credentials file, read as three-line records: host, username, password.
        credentialPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader\FileUploaderCredentials.txt"
        Form2.Visible = False
        If My.Settings.c_box1 <> "" Then
            ToolStripComboBox1.Text = My.Settings.c_box1
        End If

        ' This is a first value for the interval. PopulateHostList overwrites it with the second
        ' line of the settings file when that file exists.
        XferInterval = CInt(ToolStripComboBox1.Text)

        Call PopulateHostList()

    End Sub

    ''' <summary>
    ''' Reads up to three files from the application folder: the settings file (repeat state and
    ''' interval), the saved local file list, and the credentials file (host menu). A missing file
    ''' is skipped. An exception stops the remaining steps and is logged.
    ''' </summary>
    Sub PopulateHostList()


        Dim credentialstest As String
        Dim host1 As String
        Dim sr As StreamReader
        Dim objReader As StreamReader
        Dim i As Integer
        Dim sr1 As StreamReader
        Dim objReader1 As StreamReader
        Dim ii As Integer

        Try
            credentialstest = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader\FileUploadersettings.txt"
            ' The line order here matches what SaveSettings writes: first the upload repeat check
            ' state, then the interval.
            If My.Computer.FileSystem.FileExists(credentialstest) Then
                sr = New StreamReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader\FileUploadersettings.txt")
                With sr
                    UploadMenuItem.Checked = .ReadLine
                    XferInterval = .ReadLine
                    .Close()
                End With

            End If

            host1 = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader\FileUploaderListBox.txt"

            If My.Computer.FileSystem.FileExists(host1) Then

                sr = New StreamReader(host1)
                readcount = 0

                ' Counts lines up to the first empty line or the end of the file, then reopens the
                ' file to read that many. A blank line therefore ends the restored list.
                Do While sr.ReadLine <> ""
                    readcount = readcount + 1
                Loop
                sr.Close()
                objReader = New StreamReader(host1)

                If readcount <> 0 Then
                    For i = 0 To readcount - 1
                        FileListBox.Items.Add(objReader.ReadLine)
                    Next
                    ' Shows the folder of the first saved file. For example, "C:\data\a.txt"
                    ' becomes "C:\data" after cutting at the last slash or backslash.
                    lblLocal.Text = FileListBox.Items(0).ToString
                    lblLocal.Text = lblLocal.Text.Remove(lblLocal.Text.LastIndexOfAny("\/"))
                End If
                objReader.Close()
            End If


            If My.Computer.FileSystem.FileExists(credentialPath) Then
                sr1 = New StreamReader(credentialPath)

                readcount = 0

                ' Counts every line of the credentials file. A file with two hosts has 6 lines, so
                ' readcount is 6.
                Do While sr1.ReadLine <> ""
                    readcount = readcount + 1
                Loop
                sr1.Close()
                SelectHostToolStripMenuItem.DropDownItems.Clear()
                objReader1 = New StreamReader(credentialPath)
                ' Each pass consumes one three-line record. With readcount 6, passes 1 and 2 add
                ' hosts; passes 3 to 6 read Nothing, which VB compares equal to "", so no extra
                ' menu items appear.
                For ii = 1 To readcount

                    HostMenuItem = objReader1.ReadLine

                    If HostMenuItem <> "" Then
                        ' Each host's position in the drop-down matches its record number.
                        ' Host1Button_Click relies on this when it maps the clicked item to
                        ' RecordNumber.
                        SelectHostToolStripMenuItem.DropDownItems.Add(HostMenuItem, My.Resources._039)
                    End If
                    dummy = objReader1.ReadLine
                    dummy = objReader1.ReadLine

                Next
                objReader1.Close()
            End If
        Catch ex As Exception
            subroutineName = "Populate Host List"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try
    End Sub


    ''' <summary>
    ''' Finds which host item is highlighted, loads that host's username and password, and connects.
    ''' If no item reports Selected, menuindex stays 0 and the first host is used.
    ''' </summary>
    Sub Host1Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectHostToolStripMenuItem.DropDownItemClicked
        Dim menuindex As Integer
        Dim dropDownItem As ToolStripItem


        Try
            For Each dropDownItem In SelectHostToolStripMenuItem.DropDown.Items

                If dropDownItem.Selected Then

                    menuindex = SelectHostToolStripMenuItem.DropDown.Items.IndexOf(dropDownItem)
                    Exit For
                End If

            Next

            Select Case menuindex

                Case 0
                    RecordNumber = 0
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 1
                    RecordNumber = 1
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 2
                    RecordNumber = 2
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 3
                    RecordNumber = 3
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 4
                    RecordNumber = 4
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 5
                    RecordNumber = 5
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 6
                    RecordNumber = 6
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 7
                    RecordNumber = 7
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 8
                    RecordNumber = 8
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 9
                    RecordNumber = 9
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
                Case 10
                    RecordNumber = 10
                    Call Get_Host_Data()
                    Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString
            End Select
            Call ConnectToHost()
        Catch ex As Exception
            subroutineName = "HostButton1_Click"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the credentials file twice from the start, stopping each time on the wanted line.
    ''' Username ends as the last line read in the first pass, and Password as the last line read in
    ''' the second.
    ''' </summary>
    Sub Get_Host_Data()

        Dim sr As StreamReader
        Dim objReader As StreamReader
        Dim i As Integer
        Dim ii As Integer

        Try
            If My.Computer.FileSystem.FileExists(credentialPath) Then
                sr = New StreamReader(credentialPath)

                For i = 0 To RecordNumber * 3 + 1

                    Username = sr.ReadLine

                Next
                sr.Close()

                objReader = New StreamReader(credentialPath)
                For ii = 0 To RecordNumber * 3 + 2

                    Password = objReader.ReadLine()
                Next
                objReader.Close()

            End If
        Catch ex As Exception
            subroutineName = "Get_Data"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try
    End Sub

    ''' <summary>
    ''' Combines the chosen host with any values typed in Form4, then schedules a listing of the
    ''' host's root folder.
    ''' </summary>
    Sub ConnectToHost()
        Try
            ConnectionCheckComplete = False

            ' The menu supplies the host name only when Form4's host box is empty. Otherwise
            ' Hostname keeps whatever value it already had.
            If Form4.HostnameTextBox.Text = "" Then
                Hostname = SelectHostToolStripMenuItem.DropDownItems.Item(RecordNumber).ToString

            End If

            ' Non-empty username and password boxes in Form4 override the values read from the
            ' credentials file.
            If Form4.UsernameTextBox.Text <> "" Then
                Username = Form4.UsernameTextBox.Text
            End If
            If Form4.PasswordTextBox.Text <> "" Then
                Password = Form4.PasswordTextBox.Text
            End If

            TempHostName = "ftp://" & Hostname

            ' This only schedules the listing. The FTP request runs later, on the Timer_Gif tick,
            ' after this method has returned.
            Call Get_Directory_List()
            ConnectionCheckComplete = True

        Catch ex As Exception
            subroutineName = "ConnectToHost"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the remote view and shows the busy image. The listing itself is deferred to Timer_Gif
    ''' so it happens after the UI has been updated.
    ''' </summary>
    Sub Get_Directory_List()

        Try
            FtpListViewBox.Items.Clear()
            PictureBox1.Visible = True
            ' Lets the busy image paint now, because the FTP listing later blocks the UI thread.
            Application.DoEvents()
            Timer_Gif.Interval = 500
            Timer_Gif.Enabled = True

        Catch ex As Exception
            subroutineName = "Get_Directory_List"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try
    End Sub


    ''' <summary>
    ''' One-shot handler: it lists the folder in TempHostName and then disables itself, so each
    ''' Get_Directory_List call produces one listing.
    ''' </summary>
    Private Sub Timer_Gif_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Gif.Tick
        Call GetDirectory()
        Timer_Gif.Enabled = False
    End Sub


    ''' <summary>
    ''' Lists the folder named by TempHostName with the stored credentials. Each name is classified
    ''' as a folder or a file type by its text, and the view is rebuilt with folders first.
    ''' HostConnected is set only when the listing succeeds. ConnectedLabelTimer is started on both
    ''' the success and credential-failure paths to update the status label.
    ''' </summary>
    Sub GetDirectory()

        Dim largeImageList As ImageList
        Dim hostresponse As FtpWebResponse
        Dim myrequest As FtpWebRequest
        Dim objreader As StreamReader
        Dim line As String
        Dim i As Integer
        Dim y As Integer
        Dim x As Integer
        Dim OrderedItems As List(Of ListViewItem)
        Dim FileItems As List(Of ListViewItem)

        Try

            ' Image indices used below: 0 folder, 1 text, 2 pictures, 3 generic, 4 movie, 5 for
            ' htm, 6 zip, 7 exe/bat. The last image added is not used by this method.
            largeImageList = New ImageList
            largeImageList.Images.Add(My.Resources.FolderIcon)
            largeImageList.Images.Add(My.Resources.Textfile)
            largeImageList.Images.Add(My.Resources.pictures)
            largeImageList.Images.Add(My.Resources.Generic)
            largeImageList.Images.Add(My.Resources.Movie)
            largeImageList.Images.Add(My.Resources._017)
            largeImageList.Images.Add(My.Resources.Tonev_Windows_7_Windows_7_zip)
            largeImageList.Images.Add(My.Resources.Custom_Icon_Design_Flatastic_11_Application)
            largeImageList.Images.Add(My.Resources._0039)
            FtpListViewBox.SmallImageList = largeImageList

            Try
                OrderedItems = New List(Of ListViewItem)
                FileItems = New List(Of ListViewItem)


                myrequest = CType(FtpWebRequest.Create(TempHostName), FtpWebRequest)
                myrequest.Credentials = New NetworkCredential(Username, Password)
                ' ListDirectory returns bare names, one per line, with no type or size. That is
                ' why folders and files are told apart by their names below.
                myrequest.Method = WebRequestMethods.Ftp.ListDirectory
                ' A rejected login or unreachable host raises a WebException here, which goes to
                ' the inner catch and leaves HostConnected unchanged.
                hostresponse = myrequest.GetResponse
                HostLabel.Text = TempHostName

                objreader = New StreamReader(myrequest.GetResponse().GetResponseStream)


                line = objreader.ReadLine

                Do While Not line Is Nothing


                    ' Names are padded to 60 characters. Every reader of item text (the click
                    ' handlers, OpenFolder, DeleteWebFile) trims the trailing spaces off again.
                    line = line.PadRight(60)


                    ' A name without a dot is treated as a folder. So a file with no extension
                    ' shows as a folder, and a folder with a dot in its name shows as a file.
                    If line.Contains(".") = False Then
                        FtpListViewBox.Items.Add(line, 0)
                    End If

                    If line.Contains(".") = True Then

                        ' ext is everything after the first dot, and matching uses Contains.
                        ' "photo.old.jpg" gives "old.jpg", which still matches jpg. "a.txt.zip"
                        ' gives "txt.zip", which matches txt first because the txt check comes
                        ' before zip.
                        ext = line.Substring(line.IndexOf(".") + 1)
                        If ext.Contains("txt") = True Then

                            FtpListViewBox.Items.Add(line, 1)

                        ElseIf ext.Contains("jpg") = True Or ext.Contains("png") = True Or ext.Contains("bmp") = True _
                        Or ext.Contains("tif") = True Or ext.Contains("JPG") = True Or ext.Contains("PNG") = True Then
                            FtpListViewBox.Items.Add(line, 2)

                        ElseIf ext.Contains("htm") = True Then

                            FtpListViewBox.Items.Add(line, 5)

                        ElseIf ext.Contains("mp4") = True Or ext.Contains("wmv") = True Or ext.Contains("avi") = True Or ext.Contains("swf") = True Then

                            FtpListViewBox.Items.Add(line, 4)

                        ElseIf ext.Contains("zip") = True Then

                            FtpListViewBox.Items.Add(line, 6)

                        ElseIf ext.Contains("exe") = True Or ext.Contains("bat") = True Then

                            FtpListViewBox.Items.Add(line, 7)

                        Else

                            FtpListViewBox.Items.Add(line, 3)

                        End If

                    End If
                    line = objreader.ReadLine

                Loop
                objreader.Close()
                OrderedItems.Sort()


                ' Splits the items into folders (image 0) and everything else, keeping the
                ' server's order within each group.
                For i = 0 To FtpListViewBox.Items.Count - 1

                    If FtpListViewBox.Items(i).ImageIndex = 0 Then
                        OrderedItems.Add(FtpListViewBox.Items(i))
                    Else
                        FileItems.Add(FtpListViewBox.Items(i))

                    End If
                Next
                ' The view is emptied before the same ListViewItem objects are added back. An item
                ' cannot be added while it still belongs to a ListView.
                FtpListViewBox.Clear()
                For y = 0 To OrderedItems.Count - 1

                    FtpListViewBox.Items.Add(OrderedItems(y))

                Next

                For x = 0 To FileItems.Count - 1

                    FtpListViewBox.Items.Add(FileItems(x))

                Next

                objreader = Nothing
                myrequest = Nothing
                ' Only a successful listing marks the host as connected. The upload, delete,
                ' refresh and menu-enabling code all check this flag.
                HostConnected = True
                Timer_Gif.Enabled = False
                PictureBox1.Visible = False


            Catch wex As WebException

                ' Any WebException, including a network failure, is reported as a credentials
                ' problem in both the main form and Form4.
                HostResponseLabel.Text = "Check credentials"

                Form4.CheckConnectionLabel.Text = "Check Credentials"
                PictureBox1.Visible = False
            End Try
            ' Runs after both success and WebException. The timer's tick shows "Connected" or "Not
            ' Connected" from HostConnected.
            ConnectedLabelTimer.Start()
        Catch ex As Exception

            Form4.CheckConnectionLabel.Text = "Check Credentials"
            PictureBox1.Visible = False
            subroutineName = "GetDirectory"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try

    End Sub

    Private Sub OpenFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Call Add_Files()

    End Sub

    ''' <summary>
    ''' Lets the user pick several local files, appends their full paths to FileListBox, and shows
    ''' their folder in lblLocal.
    ''' </summary>
    Sub Add_Files()


        Try
            OpenFileDialog1.Multiselect = True
            OpenFileDialog1.Title = "Choose a file to upload"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()

            ' If the dialog is cancelled, FileNames is empty and nothing is added. Trimming the
            ' empty label then throws, and the catch below logs it.
            FileListBox.Items.AddRange(OpenFileDialog1.FileNames)
            ' Removes the file name and then the trailing separator. For example, "C:\data\a.txt"
            ' becomes "C:\data\" and then "C:\data".
            lblLocal.Text = OpenFileDialog1.FileName.Replace(OpenFileDialog1.SafeFileName, "")
            lblLocal.Text = lblLocal.Text.Remove(lblLocal.Text.LastIndexOfAny("\/"))

        Catch ex As Exception
            subroutineName = "Populate Host List"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try

    End Sub

    Private Sub Button_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Start.Click

        Try

            ' The two repeat items are kept mutually exclusive by their Click handlers. If both
            ' were checked, "download" would win because it is assigned last.
            If UploadMenuItem.Checked Then
                TransferType = "upload"
            End If
            If DownloadMenuItem.Checked Then
                TransferType = "download"
            End If
            Call Start_Upload()

        Catch ex As Exception
            subroutineName = "Button_Start_Click"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a local destination folder and confirms any overwrite. It records the destination
    ''' in TargetDirectory and FileListBox, then downloads SelectedString from the current FTP
    ''' folder.
    ''' </summary>
    Sub DownloadItem()

        Dim msg As String
        Dim caption As String
        Dim result As DialogResult

        Try
            FolderBrowserDialog1.ShowNewFolderButton = True
            FolderBrowserDialog1.Description = "Select location to download:"
            PictureBox2.Image = My.Resources.LeftArrow

            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then


                ' Drops everything up to the first slash, so "dir/report.txt" becomes
                ' "report.txt". The remote request and the local name then both use the bare name.
                If SelectedString.Contains("/") Then
                    SelectedString = SelectedString.Remove(0, SelectedString.IndexOfAny("/") + 1)


                End If

                TargetDirectory = Path.Combine(FolderBrowserDialog1.SelectedPath, SelectedString)
                lblLocal.Text = FolderBrowserDialog1.SelectedPath


                ' Declining the overwrite sets DownloadNotOkay and returns without downloading.
                ' Start_Upload reads that flag and does not start the repeat timer.
                If My.Computer.FileSystem.FileExists(TargetDirectory) Then
                    msg = TargetDirectory & " already exists." & vbNewLine & "Do you want to overwrite it?"
                    caption = "File Uploader"
                    result = MessageBox.Show(msg, caption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    Select Case result
                        Case DialogResult.OK
                            DownloadNotOkay = False
                        Case Else

                            DownloadNotOkay = True

                            Exit Sub
                    End Select
                End If
                UploadStatusLabel.Text = "Downloading " & SelectedString
                UploadCompleteFlag = False
                ' The destination path is added to the local list so the downloaded file shows
                ' alongside files chosen for upload.
                FileListBox.Items.Add(TargetDirectory)
                FileListBox.Refresh()


            Else
                ' Cancelling the folder dialog also counts as a refused download.
                DownloadNotOkay = True
                Exit Sub
            End If
            Call Download()


        Catch ex As Exception
            subroutineName = "DownloadItem"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' Fires once a second while a repeat mode is active. It counts down to the next transfer,
    ''' animates the status dots, and starts the upload or download when the count reaches
    ''' XferInterval.
    ''' </summary>
    Private Sub UploadIntervalTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadIntervalTimer.Tick

        Try


            ' Cycles 1, 2, 3, 4 and back to 0, so the label shows one to four dots in turn.
            TickMark = TickMark + 1

            Select Case TickMark
                Case 1
                    TickMarkDot = "."
                Case 2
                    TickMarkDot = ".."
                Case 3
                    TickMarkDot = "..."
                Case 4
                    TickMarkDot = "...."

            End Select
            If TickMark >= 4 Then
                TickMark = 0
            End If

            Countdown = Countdown + 1

            If Countdown >= 0 Then
                ' The bar counts down. With XferInterval 10 and a Maximum of 10, after 3 ticks the
                ' value is 7 and the label reads "Next upload in 7 seconds...".
                ProgressBar1.Value = XferInterval - Countdown
            End If

            ' The transfer runs on the UI thread, so no ticks are processed until it returns.
            ' Countdown is then reset to start a new cycle.
            If Countdown = XferInterval Then
                If UploadMenuItem.Checked Then
                    TransferType = "upload"
                    ' Uploads go through GetFiles, which also resets Countdown and restarts the
                    ' timer through IntervalUploadMethodCheck. Downloads call Download directly.
                    Call GetFiles()

                    Countdown = 0
                End If

                If DownloadMenuItem.Checked Then

                    TransferType = "download"
                    Call Download()
                    Countdown = 0
                End If
            End If

            UploadStatusLabel.Text = "Next " & TransferType & " in " & (XferInterval - Countdown) & " seconds" & TickMarkDot
            PercentageLabel.Text = ""
            UploadStatusLabel.Refresh()

        Catch ex As Exception
            subroutineName = "UploadIntervalTimer"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try
    End Sub

    ''' <summary>
    ''' Downloads SelectedString from the current FTP folder into TargetDirectory. The repeat timer
    ''' is paused during the transfer. A failure schedules a retry through TimerError until the
    ''' sixth consecutive failure. The Finally block always restores the countdown display.
    ''' </summary>
    Sub Download()

        Dim myrequest As FtpWebRequest
        Dim hostresponse As FtpWebResponse
        Dim i As Integer

        Try
            Try
                UploadIntervalTimer.Enabled = False
                ' Maximum is raised to 100 before Value is set to 20. While Maximum still equals
                ' XferInterval, a value above it would throw, for example with an interval of 10.
                ProgressBar1.Maximum = 100
                ProgressBar1.Value = 20
                DownloadPercentage = 20
                PercentageLabel.Text = CStr(DownloadPercentage) & "%"
                ProgressBar1.Refresh()
                PercentageLabel.Refresh()
                UploadStatusLabel.Text = "Downloading " & SelectedString
                UploadStatusLabel.Refresh()

                ' The URL is built from the current folder and the bare file name. The active-mode
                ' setting below differs from Upload, which uses passive mode.
                myrequest = CType(FtpWebRequest.Create(New Uri(TempHostName & "/" & SelectedString)), FtpWebRequest)
                myrequest.Method = WebRequestMethods.Ftp.DownloadFile
                myrequest.Credentials = New NetworkCredential(Username, Password)
                myrequest.UsePassive = False

                hostresponse = CType(myrequest.GetResponse, FtpWebResponse)

                ProgressBar1.Value = 35
                DownloadPercentage = 35
                PercentageLabel.Text = CStr(DownloadPercentage) & "%"
                PercentageLabel.Refresh()

                ' File.Create replaces any existing file. The overwrite question was already asked
                ' in DownloadItem.
                Using localFile As FileStream = File.Create(TargetDirectory)
                    hostresponse.GetResponseStream.CopyTo(localFile)
                End Using
                hostresponse.Close()

                ' The file is fully written before this loop runs. The climb from 35 to 100 is a
                ' timed animation of about 2 seconds (65 steps of 30 ms) and does not track bytes.
                For i = 35 To 99


                    ProgressBar1.Value += 1
                    DownloadPercentage = DownloadPercentage + 1

                    PercentageLabel.Text = CStr(DownloadPercentage) & "%"
                    PercentageLabel.Refresh()
                    Thread.Sleep(30)
                    ' errorCount returns to 0 only after a completed transfer. This lets the
                    ' Finally block show "Transfer complete".
                    errorCount = 0
                Next


            Catch ex As Exception

                ' For example, with errorCount 0, failures 1 to 5 each schedule a retry 2 seconds
                ' later. The sixth failure disables the retry timer and logs "Host Error".
                errorCount = errorCount + 1

                If errorCount < 6 Then

                    TimerError.Interval = 2000
                    TimerError.Enabled = True
                Else

                    TimerError.Enabled = False

                    subroutineName = "download"
                    errormessage = "Host Error"
                    Call WriteErrorLog()

                End If
            End Try
        Finally

            ' Runs after success, failure and retry scheduling alike. Value is reset to 0 before
            ' Maximum shrinks back to XferInterval, so it is never out of range.
            ProgressBar1.Refresh()
            ProgressBar1.Value = 0

            DownloadPercentage = 0
            PercentageLabel.Text = CStr(DownloadPercentage) & "%"
            PercentageLabel.Refresh()
            UploadStatusLabel.Text = ""
            If errorCount = 0 Then UploadStatusLabel.Text = "Transfer complete"
            UploadStatusLabel.Refresh()
            ProgressBar1.Maximum = XferInterval
            'reset interval timer/progress bar if repeat upload is clicked
            If UploadMenuItem.Checked = True Or DownloadMenuItem.Checked = True Then
                UploadIntervalTimer.Enabled = True
                ' Restarts the countdown display one step below full, which matches the value
                ' shown after the first tick of a new cycle.
                ProgressBar1.Value = XferInterval - 1
                ProgressBar1.Refresh()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' One-shot retry handler: it disables itself, then repeats the last direction based on which
    ''' repeat item is checked.
    ''' </summary>
    Private Sub TimerError_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerError.Tick
        TimerError.Enabled = False
        If DownloadMenuItem.Checked = True Then
            Call Download()
        Else
            Call Upload()

        End If

    End Sub


    ''' <summary>
    ''' Stops the repeat countdown only. A transfer already running finishes, because it runs
    ''' synchronously on the UI thread.
    ''' </summary>
    Private Sub StopButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopButton.Click

        PictureBox2.Image = Nothing
        UploadIntervalTimer.Enabled = False
        UploadStatusLabel.Text = "Stopped"
        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Entry point for Start and Upload All. It requires a listed host. Uploads start at once
    ''' through GetFiles. Downloads ask for a destination only while TargetDirectory is empty, then
    ''' arm the repeat timer so later downloads follow every XferInterval seconds.
    ''' </summary>
    Sub Start_Upload()
        Try
            DownloadNotOkay = False

            If HostConnected = False Then
                MessageBox.Show("Not connected to host.", "File Uploader", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Download mode is exempt because its target comes from the remote selection, not from
            ' FileListBox.
            If FileListBox.Items.Count = 0 And DownloadMenuItem.Checked = False Then
                MessageBox.Show("Nothing to transfer. Add files to file list box or select a file to download.", "File Uploader", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If DownloadMenuItem.Checked = False Then

                Call GetFiles()

            Else
                ' When a destination already exists, no download runs here. The first repeat
                ' download happens after one full interval.
                If TargetDirectory = "" Then
                    Call DownloadItem()
                End If

                If DownloadNotOkay = False Then

                    Call IntervalUploadMethodCheck()

                End If
            End If

        Catch ex As Exception
            subroutineName = "Start_Upload"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' Copies FileListBoxSelectedItem to a temp file and sends it as UploadFilename into the
    ''' current FTP folder. On success it sets UploadCompleteFlag. On failure it retries like
    ''' Download, and after the sixth failure it sets the flag so GetFiles can move on.
    ''' </summary>
    Sub Upload()

        Dim stream As Stream

        Dim streambytes() As Byte
        Dim myrequest As FtpWebRequest
        Dim i As Integer

        ' A retry from TimerError can arrive here while download mode is checked, so this return
        ' keeps an upload from starting in download mode.
        If DownloadMenuItem.Checked = True Then
            Exit Sub
        End If

        Try
            PictureBox2.Image = My.Resources.RightArrow

            UploadStatusLabel.Text = "Uploading " & UploadFilename

            Application.DoEvents()

            ' An Exit Sub inside this Try still runs the Finally block, which resets the progress
            ' display and may restart the repeat timer.
            If FileListBoxSelectedItem = "" Then
                MessageBox.Show("Select a file before proceeding.", "File Uploader")
                Exit Sub
            End If

            'copy file to a temp file to avoid 'can't open file' errors caused by file in use 
            TempFileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader\" & "TempFile" & Path.GetExtension(FileListBox.SelectedItem.ToString)
            My.Computer.FileSystem.CopyFile(FileListBoxSelectedItem.ToString, TempFileName, True)
            'disable progress bar countdown
            UploadIntervalTimer.Enabled = False
            ProgressBar1.Maximum = 100
            ProgressBar1.Value = 20
            DownloadPercentage = 20
            PercentageLabel.Text = CStr(DownloadPercentage) & "%"
            ProgressBar1.Refresh()
            PercentageLabel.Refresh()

            myrequest = CType(FtpWebRequest.Create(TempHostName & "/" & UploadFilename), FtpWebRequest)
            myrequest.Method = WebRequestMethods.Ftp.UploadFile
            ' KeepAlive False closes the control connection after each file. Each upload in a
            ' GetFiles loop therefore logs in again.
            myrequest.KeepAlive = False

            myrequest.Credentials = New NetworkCredential(Username, Password)
            myrequest.UsePassive = True
            ' The whole file is loaded into memory and written in one call. Memory use grows with
            ' the file size.
            streambytes = File.ReadAllBytes(TempFileName)

            stream = myrequest.GetRequestStream()
            stream.Write(streambytes, 0, streambytes.Length)
            stream.Close()
            stream.Dispose()
            ProgressBar1.Value = 35
            DownloadPercentage = 35
            PercentageLabel.Text = CStr(DownloadPercentage) & "%"
            PercentageLabel.Refresh()

            For i = 35 To 99

                ProgressBar1.Value += 1
                DownloadPercentage = DownloadPercentage + 1

                PercentageLabel.Text = CStr(DownloadPercentage) & "%"
                PercentageLabel.Refresh()
                Thread.Sleep(30)
                errorCount = 0
            Next

            ' Releases the wait loop in GetFiles. On failure the flag stays False while retries
            ' are pending, so GetFiles keeps waiting and the retries run during its DoEvents
            ' calls.
            UploadCompleteFlag = True

        Catch ex As Exception

            errorCount = errorCount + 1

            If errorCount < 6 Then

                TimerError.Interval = 2000
                TimerError.Enabled = True
            Else

                HostResponseLabel.Text = "An error has occurred"
                ' After the sixth failure the flag is set anyway, so GetFiles continues with the
                ' next file instead of waiting forever.
                UploadCompleteFlag = True

                subroutineName = "upload"
                errormessage = ex.ToString
                Call WriteErrorLog()

            End If


        Finally

            ProgressBar1.Refresh()
            ProgressBar1.Value = 0

            DownloadPercentage = 0
            PercentageLabel.Text = CStr(DownloadPercentage) & "%"
            PercentageLabel.Refresh()
            UploadStatusLabel.Text = ""
            If errorCount = 0 Then UploadStatusLabel.Text = "Transfer complete"
            UploadStatusLabel.Refresh()
            ProgressBar1.Maximum = XferInterval
            'reset interval timer/progress bar if repeat upload is clicked
            If UploadMenuItem.Checked = True Or DownloadMenuItem.Checked = True Then
                UploadIntervalTimer.Enabled = True
                ProgressBar1.Value = XferInterval - 1
                ProgressBar1.Refresh()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Uploads either every path in FileListBox or only the last clicked one, then refreshes the
    ''' remote listing. It first (re)arms the repeat timer, which resets Countdown to 0.
    ''' </summary>
    Sub GetFiles()
        Try
            Call IntervalUploadMethodCheck()
            If HostConnected = False Then
                MessageBox.Show("Not connected to host.", "File Uploader", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' In single-file mode the flag is True before Upload runs, and nothing sets it False.
            ' The wait loop below therefore ends at once even if retries are pending.
            UploadCompleteFlag = True

            If SingleFileUpload = False Then
                ' Selecting each entry also fires SelectedIndexChanged, which updates lblLocal to
                ' that file's folder.
                For Listcounter = 0 To FileListBox.Items.Count - 1
                    UploadCompleteFlag = False
                    FileListBox.SelectedIndex = Listcounter
                    FileListBox.SelectedItem = FileListBox.SelectedIndex
                    FileListBoxSelectedItem = FileListBox.SelectedItem

                    ' Keeps only the text after the last slash or backslash. For example,
                    ' "C:\data\a.txt" becomes "a.txt".
                    UploadFilename = FileListBoxSelectedItem.Remove(0, FileListBoxSelectedItem.LastIndexOfAny("\/") + 1)

                    Call Upload()

                    ' Spins on DoEvents until Upload succeeds or gives up. This keeps the UI
                    ' responsive and lets TimerError retries fire for the current file.
                    While UploadCompleteFlag = False

                        Application.DoEvents()

                    End While

                Next

            Else
                ' Uses the item last clicked in FileListBox. With nothing clicked, UploadFilename
                ' keeps its previous value and Upload asks the user to select a file.
                If FileListBoxSelectedItem <> "" Then
                    UploadFilename = FileListBoxSelectedItem.Remove(0, FileListBoxSelectedItem.LastIndexOfAny("\/") + 1)
                End If

                Call Upload()

                While UploadCompleteFlag = False

                    Application.DoEvents()

                End While
            End If


            Call Get_Directory_List()


        Catch ex As Exception
            subroutineName = "GetFiles"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try
    End Sub

    Private Sub TimerUploadComplete_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerUploadComplete.Tick
        TimerUploadComplete.Enabled = False
        ProgressBar1.Value = 0

        PercentageLabel.Text = ""

    End Sub

    Private Sub UpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpButton.Click
        Call UpOneLevel()
    End Sub

    ''' <summary>
    ''' Moves the view to the parent of the folder shown in HostLabel, staying at the host root when
    ''' already there. It then schedules a new listing and resets the double-click counter.
    ''' </summary>
    Sub UpOneLevel()

        Try
            If HostConnected = False Then
                MessageBox.Show("Not connected to host.", "File Uploader", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If


            FtpListViewBox.Items.Clear()

            If HostLabel.Text <> "ftp://" & Hostname Then
                TempHostName = HostLabel.Text.Remove(HostLabel.Text.LastIndexOf("/"))
            Else
                TempHostName = "ftp://" & Hostname
            End If

            SelectedString = ""
            Call Get_Directory_List()
            folder_counter = 0

        Catch ex As Exception
            subroutineName = "UpOneLevel"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try

    End Sub

    ''' <summary>
    ''' Records the first selected item's name without its padding, which later delete, download and
    ''' menu checks use.
    ''' </summary>
    Private Sub FtpListViewBox_MouseClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FtpListViewBox.MouseClick
        Dim counter As Integer

        For counter = 0 To FtpListViewBox.Items.Count - 1

            If FtpListViewBox.Items(counter).Selected Then

                SelectedString = FtpListViewBox.Items(counter).Text.TrimEnd(" ")

                Exit For

            End If
        Next

    End Sub

    Private Sub FtpListViewBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FtpListViewBox.DoubleClick


        Call OpenFolder()

    End Sub
    ''' <summary>
    ''' Navigates into the double-clicked item, using folder_counter to build the URL. Click 1 goes
    ''' to root/name. Click 2 goes to root/previous/name, or back to the root if the name has a
    ''' slash, and resets the counter. A file selection leaves the URL unchanged and only reloads
    ''' the listing.
    ''' </summary>
    Sub OpenFolder()

        Dim counter As Integer

        Try
            ' The counter advances before the empty-selection check, so a double-click on nothing
            ' still moves it forward.
            folder_counter = folder_counter + 1

            ' This is reached only when click 2 hit a file, which skips the reset at the end of
            ' the second branch. For example: folder "a", then a file, then the next double-click
            ' wraps to 0 and builds no URL.
            If folder_counter > 2 Then
                folder_counter = 0
            End If

            If SelectedString = "" Then
                Exit Sub
            End If

            For counter = 0 To FtpListViewBox.Items.Count - 1

                If FtpListViewBox.Items(counter).Selected Then

                    SelectedString = FtpListViewBox.Items(counter).Text.TrimEnd(" ")

                    Exit For

                End If
            Next
            If SelectedString.Contains(".") = False And folder_counter = 1 Then

                folder_name = SelectedString.TrimEnd(" ")

                TempHostName = "ftp://" & Hostname & "/" & folder_name
            End If

            If SelectedString.Contains(".") = False And folder_counter = 2 Then


                If SelectedString.Contains("/") Then
                    folder_name = ""

                End If

                If folder_name = "" Then
                    TempHostName = "ftp://" & Hostname & "/" & folder_name
                Else
                    TempHostName = "ftp://" & Hostname & "/" & folder_name & "/" & SelectedString

                End If

                folder_counter = 0

            End If
            FtpListViewBox.Items.Clear()
            Call Get_Directory_List()
        Catch ex As Exception
            subroutineName = "Open Folder"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try
    End Sub

    Private Sub ClearListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FileListBox.Items.Clear()
    End Sub

    ''' <summary>
    ''' Creates Form2's folder name inside the current FTP folder and shows the server's reply. It
    ''' then returns to the current folder with a fresh listing.
    ''' </summary>
    Sub CreateNewFolder()


        Dim myrequest As FtpWebRequest
        Dim hostresponse As FtpWebResponse

        Try

            If HostConnected = False Then
                MessageBox.Show("Not connected to host.", "File Uploader", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            NewFolderName = Form2.Newfoldernametextbox.Text

            If Form2.Newfoldernametextbox.Text <> "" Then

                Try

                    myrequest = CType(FtpWebRequest.Create(TempHostName & "/" & NewFolderName), FtpWebRequest)

                    myrequest.Credentials = New NetworkCredential(Username, Password)
                    myrequest.Method = WebRequestMethods.Ftp.MakeDirectory

                    hostresponse = myrequest.GetResponse

                    ' Briefly moves into the new folder. Setting HostLabel to it means the
                    ' UpOneLevel call below strips the new name again, which returns to the parent
                    ' and lists it.
                    TempHostName = TempHostName & "/" & NewFolderName

                    Call Get_Directory_List()

                    HostLabel.Text = TempHostName

                    ' Removes the three-digit FTP reply code. For example, "257 created" becomes "
                    ' created", keeping the leading space.
                    HostResponseLabel.Text = hostresponse.StatusDescription.Remove(0, 3)
                    hostresponse.Close()

                    myrequest = Nothing
                Catch wex As WebException
                    HostResponseLabel.Text = CType(wex.Response, FtpWebResponse).StatusDescription.Remove(0, 3)

                End Try

                Call UpOneLevel()

            End If
        Catch ex As Exception
            subroutineName = "CreateNewFolder"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the selected remote item relative to the URL in HostLabel, after asking for
    ''' confirmation. A name without a dot is removed as a directory; a name with a dot is deleted
    ''' as a file. Both paths show the server's reply without its code and refresh the listing.
    ''' </summary>
    Sub DeleteWebFile()
        Dim IntCount As Integer
        Dim msg As String
        Dim caption As String
        Dim result As DialogResult
        Dim hostresponse As FtpWebResponse
        Dim myrequest As FtpWebRequest
        Dim wex As WebException
        Dim deletemessage As String
        Dim deletecaption As String
        Dim deleteresult As DialogResult
        Dim hostresponse1 As FtpWebResponse
        Dim myrequest1 As FtpWebRequest

        Dim wex1 As WebException


        Try
            If HostConnected = False Then
                MessageBox.Show("Not connected to host.", "File Uploader", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If SelectedString = "" Then
                Exit Sub
            End If

            ' Both delete requests are built from HostLabel, so it is first aligned with the
            ' folder currently in use.
            HostLabel.Text = TempHostName

            For IntCount = 0 To FtpListViewBox.Items.Count - 1

                If FtpListViewBox.Items(IntCount).Selected Then
                    SelectedString = FtpListViewBox.Items(IntCount).Text.TrimEnd(" ")

                    Exit For
                End If
            Next
            'delete folder
            If SelectedString.Contains(".") = False Then
                ' Keeps only the text after the first slash, so a server path like "dir/sub"
                ' becomes "sub" under the current URL.
                If SelectedString.Contains("/") Then

                    SelectedString = SelectedString.Remove(0, SelectedString.IndexOf("/") + 1)

                End If

                msg = "Are you sure you want to delete the folder  '" & SelectedString & "' and all of its contents? "
                caption = "File Uploader"

                result = MessageBox.Show(msg, caption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                If result = DialogResult.OK Then
                    Try

                        myrequest = CType(FtpWebRequest.Create(HostLabel.Text & "/" & SelectedString), FtpWebRequest)

                        myrequest.Credentials = New NetworkCredential(Username, Password)
                        myrequest.Method = WebRequestMethods.Ftp.RemoveDirectory

                        hostresponse = CType(myrequest.GetResponse, FtpWebResponse)
                        HostResponseLabel.Text = hostresponse.StatusDescription.Remove(0, 3)
                        hostresponse.Close()
                        myrequest = Nothing

                    Catch wex
                        HostResponseLabel.Text = CType(wex.Response, FtpWebResponse).StatusDescription.Remove(0, 3)
                    End Try
                    Call Get_Directory_List()
                End If

            End If

            ' The folder branch leaves SelectedString without a dot, so at most one of the two
            ' branches runs.
            If SelectedString.Contains(".") = True Then

                If SelectedString.Contains("/") Then
                    SelectedString = SelectedString.Remove(0, SelectedString.IndexOfAny("/") + 1)

                End If


                deletemessage = "Are you sure you want to delete '" & SelectedString & "' ?"

                deletecaption = "File Uploader"

                deleteresult = MessageBox.Show(deletemessage, deletecaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)


                If deleteresult = DialogResult.OK Then
                    Try
                        myrequest1 = CType(FtpWebRequest.Create(HostLabel.Text & "/" & SelectedString), FtpWebRequest)



                        myrequest1.Credentials = New NetworkCredential(Username, Password)
                        myrequest1.Method = WebRequestMethods.Ftp.DeleteFile

                        hostresponse1 = CType(myrequest1.GetResponse, FtpWebResponse)
                        HostResponseLabel.Text = hostresponse1.StatusDescription.Remove(0, 3)
                        hostresponse1.Close()
                        myrequest1 = Nothing
                    Catch wex1
                        HostResponseLabel.Text = CType(wex1.Response, FtpWebResponse).StatusDescription.Remove(0, 3)
                    End Try
                    Call Get_Directory_List()
                End If
            End If
        Catch ex As Exception
            subroutineName = "DeleteWebFile"
            errormessage = ex.ToString
            Call WriteErrorLog()
        End Try

    End Sub


    ''' <summary>
    ''' Refreshes the listing only when a host is connected, so the request is not sent with empty
    ''' credentials.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        If HostConnected = False Then
            MessageBox.Show("Not connected to host.", "File Uploader", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Call Get_Directory_List()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Call DeleteWebFile()

    End Sub

    ''' <summary>
    ''' Shows Form2, whose text box CreateNewFolder reads as the new folder's name.
    ''' </summary>
    Private Sub NewFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewFolderToolStripMenuItem.Click

        Form2.Visible = True

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        Call DeleteWebFile()
    End Sub

    Private Sub NewHostToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewHostToolStripMenuItem.Click
        Form4.Visible = True
    End Sub

    Private Sub DownloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadToolStripMenuItem.Click
        Call DownloadItem()
    End Sub

    Private Sub UpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpToolStripMenuItem.Click
        Call UpOneLevel()

    End Sub


    Private Sub dLoadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dLoadToolStripMenuItem.Click
        Call DownloadItem()

    End Sub

    Private Sub AddFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFilesToolStripMenuItem.Click

        Call Add_Files()

    End Sub

    Private Sub ClearStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearStripMenuItem1.Click
        FileListBox.Items.Clear()
        lblLocal.Text = ""
    End Sub

    ''' <summary>
    ''' Upload All sends every entry in FileListBox, using Start_Upload's connection and empty-list
    ''' checks.
    ''' </summary>
    Private Sub UploadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadAllToolStripMenuItem.Click

        TransferType = "upload"
        SingleFileUpload = False
        Call Start_Upload()
    End Sub


    Private Sub UploadToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadAllToolStripMenuItem2.Click

        TransferType = "upload"
        SingleFileUpload = False
        Call Start_Upload()
    End Sub


    ''' <summary>
    ''' Records the clicked local path for single-file uploads and shows it in full as a tooltip.
    ''' </summary>
    Private Sub FileListBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListBox.Click
        FileListBoxSelectedItem = FileListBox.SelectedItem
        ToolTip1.Show(FileListBoxSelectedItem, FileListBox)

    End Sub

    ''' <summary>
    ''' Single uploads call GetFiles directly and skip Start_Upload's empty-list check. GetFiles
    ''' still checks the connection.
    ''' </summary>
    Private Sub UploadSingleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadSingleToolStripMenuItem.Click
        TransferType = "upload"
        SingleFileUpload = True
        Call GetFiles()

    End Sub

    Private Sub UploadSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadSelectedToolStripMenuItem.Click

        TransferType = "upload"
        SingleFileUpload = True
        Call GetFiles()

    End Sub

    Private Sub HostLabel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles HostLabel.MouseHover
        ToolTip1.Show(HostLabel.Text, HostLabel)
    End Sub

    ''' <summary>
    ''' Sets the Edit menu items from the selection and connection state. The blocks run in order
    ''' and later ones override earlier ones: a connected host re-enables items the first block
    ''' disabled, and the last block disables download for folder names.
    ''' </summary>
    Private Sub EditToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.DropDownOpening

        Try
            If SelectedString = "" Then

                UploadAllToolStripMenuItem.Enabled = False
                dLoadToolStripMenuItem.Enabled = False
            Else

                UploadAllToolStripMenuItem.Enabled = True
                dLoadToolStripMenuItem.Enabled = True

            End If
            If HostConnected = False Then

                UploadAllToolStripMenuItem.Enabled = False
                dLoadToolStripMenuItem.Enabled = False
                DeleteToolStripMenuItem1.Enabled = False
                UploadSingleToolStripMenuItem.Enabled = False
                UploadSelectedToolStripMenuItem.Enabled = False
                UploadAllToolStripMenuItem2.Enabled = False
                UpToolStripMenuItem.Enabled = False
            Else

                UploadAllToolStripMenuItem.Enabled = True
                dLoadToolStripMenuItem.Enabled = True
                DeleteToolStripMenuItem1.Enabled = True
                UploadSingleToolStripMenuItem.Enabled = True
                UploadSelectedToolStripMenuItem.Enabled = True
                UploadAllToolStripMenuItem2.Enabled = True
                UpToolStripMenuItem.Enabled = True

            End If

            If SelectedString <> "" Then

                If SelectedString.Contains(".") = False Then
                    dLoadToolStripMenuItem.Enabled = False

                Else

                    dLoadToolStripMenuItem.Enabled = True

                End If
            End If
        Catch ex As Exception
            subroutineName = "EditToolStripMenuItem"
            errormessage = ex.ToString
            Call WriteErrorLog()

        End Try

    End Sub

    ''' <summary>
    ''' Sets the remote context menu items from the selection and connection state before it opens.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

        If SelectedString = "" Then

            DeleteToolStripMenuItem.Enabled = False
            DownloadToolStripMenuItem.Enabled = False

        Else

            DeleteToolStripMenuItem.Enabled = True
            DownloadToolStripMenuItem.Enabled = True

        End If

        If HostConnected = False Then
            NewFolderToolStripMenuItem.Enabled = False
            RefreshToolStripMenuItem.Enabled = False
            UpToolStripMenuItem.Enabled = False

        Else
            NewFolderToolStripMenuItem.Enabled = True
            RefreshToolStripMenuItem.Enabled = True
            UpToolStripMenuItem.Enabled = True


        End If
        ' SelectedString is Nothing until the first click. Calling Contains on Nothing would
        ' throw, and this directive skips that statement instead.
        On Error Resume Next

        If SelectedString.Contains(".") = False Then
            DownloadToolStripMenuItem.Enabled = False

        Else
            DownloadToolStripMenuItem.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Deletes the last temp upload copy and persists the settings and the local file list before
    ''' the form closes.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If My.Computer.FileSystem.FileExists(TempFileName) Then
            My.Computer.FileSystem.DeleteFile(TempFileName)
        End If
        Call SaveSettings()

    End Sub

    ''' <summary>
    ''' Saves the interval combo through My.Settings. It writes the settings file in the order
    ''' PopulateHostList reads it, and rewrites the file list with one path per line. Because
    ''' reading stops at the first empty line, an empty list restores as empty.
    ''' </summary>
    Sub SaveSettings()

        Dim stringbuilder As StringBuilder
        Dim item As Object
        Dim objwriter As StreamWriter

        Try

            My.Settings.Save()

            objwriter = New StreamWriter(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader\FileUploadersettings.txt")
            With objwriter

                .WriteLine(UploadMenuItem.CheckState)
                .WriteLine(XferInterval)

                .Close()
            End With
            stringbuilder = New StringBuilder(500)

            For Each item In FileListBox.Items
                stringbuilder.AppendLine(item.ToString)
            Next

            ' Append is False, so the saved list always replaces the previous one.
            My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader\FileUploaderListBox.txt", stringbuilder.ToString, False)


        Catch ex As Exception
            subroutineName = "SaveSettings"
            errormessage = ex.ToString
            Call WriteErrorLog()

        End Try
    End Sub

    ''' <summary>
    ''' One-shot: it shows the connection state shortly after each listing attempt, then stops
    ''' itself.
    ''' </summary>
    Private Sub ConnectedLabelTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectedLabelTimer.Tick
        ConnectedLabelTimer.Enabled = False

        If HostConnected = True Then
            HostResponseLabel.Text = "Connected"
        Else
            HostResponseLabel.Text = "Not Connected"
        End If
    End Sub

    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        If HostConnected = False Then

            UploadAllToolStripMenuItem2.Enabled = False
            UploadSingleToolStripMenuItem.Enabled = False
        Else
            UploadAllToolStripMenuItem2.Enabled = True
            UploadSingleToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Unchecking upload repeat stops the countdown and resets the display to idle.
    ''' </summary>
    Private Sub RepeatStripMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UploadMenuItem.CheckedChanged

        If UploadMenuItem.Checked = False Then
            UploadIntervalTimer.Enabled = False
            UploadStatusLabel.Text = "Idle"
            ProgressBar1.Value = 0

        End If
    End Sub

    Private Sub ToolStripMenuItem1_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles IntervalMenuItem.DropDownOpened
        ToolStripComboBox1.Focus()
    End Sub
    ''' <summary>
    ''' Arms a one-second repeat timer and restarts the countdown when either repeat mode is
    ''' checked. Otherwise it stops the timer.
    ''' </summary>
    Sub IntervalUploadMethodCheck()

        If UploadMenuItem.Checked Or DownloadMenuItem.Checked Then

            UploadIntervalTimer.Interval = 1000
            UploadIntervalTimer.Enabled = True
            Countdown = 0
        Else
            UploadIntervalTimer.Enabled = False
        End If
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        Form3.Visible = True
    End Sub

    ''' <summary>
    ''' Checking upload repeat clears download repeat, keeping the two modes mutually exclusive. The
    ''' checked state is read through late binding on sender.
    ''' </summary>
    Private Sub RepeatStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UploadMenuItem.Click
        If sender.checked Then
            DownloadMenuItem.Checked = False
            Button_Start.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Checking download repeat clears upload repeat. Unchecking it only zeroes the bar and does
    ''' not stop the timer.
    ''' </summary>
    Private Sub DownloadMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownloadMenuItem.Click
        If sender.checked Then
            UploadMenuItem.Checked = False
            Button_Start.Enabled = True
        End If
        If sender.checked = False Then
            ProgressBar1.Value = 0

        End If
    End Sub

    ''' <summary>
    ''' Adds one tree node per immediate subdirectory of the node's FullPath. Each new node gets an
    ''' empty-text placeholder child so it shows an expand marker before its contents are loaded.
    ''' </summary>
    Private Sub GetDirectories(node As TreeNode)
        ' FullPath joins node texts with the tree's separator, so the root node's text must be a
        ' usable local path, such as "C:".
        Dim dr As New DirectoryInfo(node.FullPath)
        Dim nodes As System.Collections.Generic.IEnumerable(Of TreeNode)
        Dim arrDirs() As DirectoryInfo = dr.GetDirectories("*.*", SearchOption.TopDirectoryOnly)

        nodes = From sub1 In arrDirs Select New TreeNode(sub1.Name, New TreeNode() {New TreeNode("")})

        node.Nodes.AddRange(nodes.ToArray)
    End Sub

    ''' <summary>
    ''' Loads subfolders only when a node is expanded. The empty placeholder is removed first so it
    ''' does not remain alongside the real entries.
    ''' </summary>
    Private Sub TreeView4_BeforeExpand(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs)
        If e.Node.Nodes(0) IsNot Nothing Then
            If e.Node.Nodes(0).Text = String.Empty Then
                e.Node.Nodes(0).Remove()
            End If
        End If

        GetDirectories(e.Node)
    End Sub

    Private Sub RemoveHostMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveHostMenuItem.Click
        Form5.Visible = True
    End Sub
    ''' <summary>
    ''' Appends one line with errormessage, subroutineName, the time and the date to errorlog.txt in
    ''' the application folder. Any failure while logging is ignored.
    ''' </summary>
    Sub WriteErrorLog()
        Dim path As String
        Dim numlines As Integer
        Dim timenow As DateTime
        Dim strdate As String

        Try

            timenow = DateTime.Now
            strdate = timenow.ToString("h:mm:ss tt")


            path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\gallavex\FileUploader\" & "errorlog.txt"

            If My.Computer.FileSystem.FileExists(path) Then

                numlines = System.IO.File.ReadAllLines(path).Count

                ' Once the log passes 150 lines it is deleted, and this entry starts a new file.
                ' The log therefore never keeps more than 150 earlier lines.
                If numlines > 150 Then
                    My.Computer.FileSystem.DeleteFile(path)
                End If

            End If

            My.Computer.FileSystem.WriteAllText(path, errormessage & " " & subroutineName & " on " &
                                                strdate & " at " & timenow.ToString("MM-dd-yyyy") & vbCrLf, True)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Ignores text that is not numeric while the user is typing. Valid values update XferInterval
    ''' at once and are saved for Form1_Load to restore.
    ''' </summary>
    Private Sub ToolStripComboBox1_TextChanged(sender As Object, e As System.EventArgs) Handles ToolStripComboBox1.TextChanged
        If Not IsNumeric(ToolStripComboBox1.Text) Then Exit Sub
        XferInterval = CInt(ToolStripComboBox1.Text)
        My.Settings.c_box1 = ToolStripComboBox1.Text
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Shows the folder of the selected local file. When the selection is cleared, SelectedItem is
    ''' Nothing and the exception is ignored.
    ''' </summary>
    Private Sub FileListBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FileListBox.SelectedIndexChanged
        Try
            lblLocal.Text = FileListBox.SelectedItem.ToString
            lblLocal.Text = lblLocal.Text.Remove(lblLocal.Text.LastIndexOfAny("\/"))
        Catch ex As Exception

        End Try
    End Sub
End Class
