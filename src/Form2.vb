''' <summary>
''' Dialog that collects a folder name, passes it to Form1 through the public NewFolderName field,
''' and only hides itself on cancel.
''' </summary>
Public Class Form2
    Public NewFolderName As String
    Private Sub Cancelfoldernamebuttoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelfoldernamebuttoin.Click
        Me.Visible = False
    End Sub

    Private Sub SaveFolderNameButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFolderNameButton.Click
        ' Empty text keeps the previous name, yet both Form1 calls still run.
        If Newfoldernametextbox.Text <> "" Then
            NewFolderName = Newfoldernametextbox.Text
        End If
        Form1.CreateNewFolder()
        Form1.SaveSettings()
        Me.Visible = False
    End Sub
End Class
