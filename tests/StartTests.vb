<Collection("program")>
Public Class StartTests

    <Fact>
    Public Sub StartListsTheSavedHostsUnderSelectHost()
        Run(Sub()
                Start()
                Assert.Equal("File Uploader", Main.Text)
                Assert.Equal({"Host", "Edit", "Settings", "Help"}, Main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                Assert.Equal({"first.example", "127.0.0.1:2121"},
                             Main.SelectHostToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            End Sub,
            "FileUploaderCredentials.txt", "first.example" & vbCrLf & "u1" & vbCrLf & "p1" & vbCrLf & "127.0.0.1:2121" & vbCrLf & "user" & vbCrLf & "pass" & vbCrLf)
    End Sub
End Class
