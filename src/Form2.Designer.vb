<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Newfoldernametextbox = New System.Windows.Forms.TextBox()
        Me.SaveFolderNameButton = New System.Windows.Forms.Button()
        Me.Cancelfoldernamebuttoin = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter new folder name:"
        '
        'Newfoldernametextbox
        '
        Me.Newfoldernametextbox.Location = New System.Drawing.Point(133, 31)
        Me.Newfoldernametextbox.Name = "Newfoldernametextbox"
        Me.Newfoldernametextbox.Size = New System.Drawing.Size(133, 20)
        Me.Newfoldernametextbox.TabIndex = 1
        '
        'SaveFolderNameButton
        '
        Me.SaveFolderNameButton.Location = New System.Drawing.Point(52, 85)
        Me.SaveFolderNameButton.Name = "SaveFolderNameButton"
        Me.SaveFolderNameButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveFolderNameButton.TabIndex = 2
        Me.SaveFolderNameButton.Text = "Save"
        Me.SaveFolderNameButton.UseVisualStyleBackColor = True
        '
        'Cancelfoldernamebuttoin
        '
        Me.Cancelfoldernamebuttoin.Location = New System.Drawing.Point(183, 85)
        Me.Cancelfoldernamebuttoin.Name = "Cancelfoldernamebuttoin"
        Me.Cancelfoldernamebuttoin.Size = New System.Drawing.Size(75, 23)
        Me.Cancelfoldernamebuttoin.TabIndex = 3
        Me.Cancelfoldernamebuttoin.Text = "Cancel"
        Me.Cancelfoldernamebuttoin.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AcceptButton = Me.SaveFolderNameButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.Cancelfoldernamebuttoin)
        Me.Controls.Add(Me.SaveFolderNameButton)
        Me.Controls.Add(Me.Newfoldernametextbox)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Folder Name"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Newfoldernametextbox As System.Windows.Forms.TextBox
    Friend WithEvents SaveFolderNameButton As System.Windows.Forms.Button
    Friend WithEvents Cancelfoldernamebuttoin As System.Windows.Forms.Button
End Class
