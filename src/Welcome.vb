''' <summary>
''' The welcome note shown at the start while its "show at startup" box is ticked.
''' </summary>
Public NotInheritable Class Welcome

    Private Sub Welcome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowAtStartupCheckBox.Checked = SettingsStore.ShowWelcome()
    End Sub

    Private Sub ShowAtStartupCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAtStartupCheckBox.CheckedChanged
        SettingsStore.SetShowWelcome(ShowAtStartupCheckBox.Checked)
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

End Class
