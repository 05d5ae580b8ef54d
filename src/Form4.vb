Imports System.IO

Public Class Form4
    ''' <summary>
    ''' Shared writer used both to create an empty credential file and to append entries; it is
    ''' closed after each use.
    ''' </summary>
    Public sw As StreamWriter
    Public pBarValue As Integer
    Public btnEye As Integer = 1
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset on load so CheckConnection does not act on a success left over from an earlier
        ' attempt.
        Form1.HostConnected = False
        HostnameTextBox.Focus()
    End Sub

    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        Me.Visible = False
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Form1.Hostname = HostnameTextBox.Text
        Form1.Username = UsernameTextBox.Text
        Form1.Password = PasswordTextBox.Text
        CredentialStatusLabel.Visible = False
        ProgressBar2.Visible = True
        CheckConnectionLabel.Text = "Checking Credentials"
        ' Lets the status label and progress bar repaint before the connection attempt starts.
        Application.DoEvents()
        ' CheckConnection runs five seconds later and reads Form1.HostConnected, so the result
        ' depends on what ConnectToHost has set by then.
        Timer1.Interval = 5000
        Timer1.Enabled = True
        Form1.ConnectToHost()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabled first so that one save triggers exactly one check.
        Timer1.Enabled = False
        CheckConnection()
    End Sub
    Public Sub CheckConnection()

        Try
            If Form1.HostConnected = True Then
                If My.Computer.FileSystem.FileExists(Form1.credentialPath) Then
                    Dim sr As New StreamReader(Form1.credentialPath)

                    ' Counts non-empty lines up to the first blank line or the end of file; at the
                    ' end ReadLine returns Nothing, which VB compares as equal to "", so the loop
                    ' exits.
                    Form1.readcount = 0
                    Do
                        If sr.ReadLine <> "" Then
                            Form1.readcount += 1

                        Else
                            Exit Do
                        End If
                    Loop
                    sr.Close()
                Else
                    sw = File.CreateText(Form1.credentialPath)
                    sw.Flush()
                    sw.Close()
                    Form1.readcount = 0

                End If
                Dim listed = Form1.SelectHostToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Any(Function(item) item.Text = Form1.Hostname)
                ' Each save writes three lines, so a file of 30 lines (ten entries) still passes;
                ' appending stops once 31 or more lines are counted, and a host already in the
                ' menu is not written again.
                If Form1.readcount < 31 And Not listed Then
                    sw = File.AppendText(Form1.credentialPath)
                    sw.WriteLine(HostnameTextBox.Text)
                    sw.WriteLine(UsernameTextBox.Text)
                    sw.WriteLine(PasswordTextBox.Text)
                    sw.Flush()
                    sw.Close()
                End If
                ' Adds the host to the menu only when no item already has that text and the menu
                ' holds at most ten items.
                If Not listed _
                    And Form1.SelectHostToolStripMenuItem.DropDownItems.Count <= 10 _
                    And Not Form1.SelectHostToolStripMenuItem.DropDownItems.ToString.Contains("System.Windows.Forms.ToolStripMenuItem") Then
                    Form1.SelectHostToolStripMenuItem.DropDownItems.Add(Form1.Hostname)
                End If

                CredentialStatusLabel.Text = "Connected"
                CredentialStatusLabel.Visible = True
                Application.DoEvents()
                ' Sleeping on the UI thread keeps the Connected label visible for one second
                ' before the form hides, but the form does not respond during that time.
                Threading.Thread.Sleep(1000)
                Me.Visible = False
                HostnameTextBox.Text = ""
                UsernameTextBox.Text = ""
                PasswordTextBox.Text = ""
            Else
                CredentialStatusLabel.Visible = True
                CredentialStatusLabel.Text = "Check credentials"
            End If
            CheckConnectionLabel.Text = ""
            HostnameTextBox.Focus()
            ProgressBar2.Visible = False
        Catch ex As Exception
            Form1.subroutineName = "CheckConnection"
            Form1.errormessage = ex.ToString
            Form1.WriteErrorLog()
        End Try
    End Sub

    Private Sub ButtonEyeBall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEyeBall.Click
        ' Starting from 1, the first click gives 2 and reveals the password, resetting the value
        ' to 0; the next click gives 1 and masks it again.
        btnEye = btnEye + 1
        If btnEye = 1 Then
            ButtonEyeBall.Image = My.Resources.eye_closed
            PasswordTextBox.PasswordChar = "*"
        Else
            ButtonEyeBall.Image = My.Resources.eyeball_2
            PasswordTextBox.PasswordChar = ""
            btnEye = 0
        End If
    End Sub

   
End Class
