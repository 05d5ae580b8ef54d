Public Class Form6

    'Display informs user that the update could not be installed and offers the package download link
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hides the window instead of closing it, so the same instance is kept and can be shown
        ' again.
        Me.Visible = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'For updated software package download hyperlink
        Try
            System.Diagnostics.Process.Start("http://gallavex.com/fileuploader.zip")
        Catch Win32ex As System.ComponentModel.Win32Exception
            ' Only this error code shows a message; other Win32 failures are dropped silently.
            If Win32ex.ErrorCode = -2147467259 Then
                MessageBox.Show(Win32ex.Message)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
