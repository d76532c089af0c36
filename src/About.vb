''' <summary>
''' Runs the About dialog: on load it shows the application's product name and version, the OK
''' button closes it with DialogResult.OK, and the link label opens a fixed web address through
''' Process.Start.
''' </summary>
Public Class About

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VersionLabel.Text = Application.ProductName & " - Version " & Application.ProductVersion
    End Sub

    Private Sub WebsiteLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebsiteLinkLabel.LinkClicked
        Process.Start("http://velnemex.com/g/")
    End Sub

End Class
