Imports System.IO

''' <summary>
''' Lists the saved hosts from the credentials file and rewrites the file without the chosen host.
''' Each host takes three consecutive lines, and only the first line of each three is shown.
''' </summary>
Public Class Form5

    Public mylist As New List(Of ListViewItem) 'list for holding item data
    Public newItem As String
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Populates list of available hosts into a listbox for user to remove hosts
            Dim objSer As New StreamReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\gallavex\FileUploader\FileUploaderCredentials.txt")
            ' Counts lines up to the first empty line or the end of the file, so anything after an
            ' empty line is never loaded.
            Form1.readcount = 0
            While objSer.ReadLine <> ""
                Form1.readcount += 1
            End While
            objSer.Close()
            Dim f2 = New StreamReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\gallavex\FileUploader\FileUploaderCredentials.txt")

            For i = 0 To Form1.readcount - 1
                newItem = f2.ReadLine
                ListView1.Items.Add(newItem)
            Next
            f2.Close()
            ' mylist keeps every line, so the hidden login lines survive when the display is cut
            ' down to host names.
            For i = 0 To ListView1.Items.Count - 1
                mylist.Add(ListView1.Items(i))
            Next

            'adjust list for proper layout
            ListView1.Items.Clear()
            ' Step 3 picks mylist items 0, 3, 6 and so on, which are the host lines.
            For i = 0 To mylist.Count - 1 Step 3
                ListView1.Items.Add(mylist(i))
            Next

        Catch ex As Exception
            'If error occurs write to error log
            Form1.subroutineName = "Form5_Load"
            Form1.errormessage = ex.ToString()
            Form1.WriteErrorLog()
        End Try
    End Sub

    Private Sub btn_RemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveItem.Click
        Try
            'If item is selected by user remove from list, mylist.removeRange used to remove credential info
            For i As Integer = 0 To ListView1.Items.Count - 1
                If (ListView1.Items(i).Selected) Then
                    ListView1.Items(i).Remove()
                    If (i <> 0) Then
                        mylist.RemoveRange(i * 3, 3)
                    Else
                        mylist.RemoveRange(i, 3)
                    End If

                    ' Only the first selected host is removed, and the loop ends before the
                    ' removal can shift later indices.
                    Exit For
                End If
            Next
            'After removing selected items correctly adjust list for credentials
            ListView1.Items.Clear()
            ' Refills the list with every line so the rewritten file keeps the login lines of the
            ' remaining hosts.
            For i = 0 To mylist.Count - 1
                ListView1.Items.Add(mylist(i))
            Next
            'Write new list to credential text file
            Dim objWriter As New System.IO.StreamWriter(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\gallavex\FileUploader\FileUploaderCredentials.txt")
            For i = 0 To ListView1.Items.Count - 1
                'Writes all items to the credentials file, each with a line break as Form4 writes them
                objWriter.WriteLine(ListView1.Items(i).Text)
            Next
            objWriter.Close()

            'Adjust list for proper display
            ListView1.Clear()
            ' Goes back to showing only the first line of each three-line record.
            For i = 0 To mylist.Count - 1 Step 3
                ListView1.Items.Add(mylist(i))
            Next
            Form1.PopulateHostList()
        Catch ex As Exception
            'If error occurs write to error log
            Form1.subroutineName = "btn_RemoveItem"
            Form1.errormessage = ex.ToString()
            Form1.WriteErrorLog()
        End Try

    End Sub

End Class
