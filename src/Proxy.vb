''' <summary>
''' Edits the proxy address the next start sends the client's requests through (empty: none).
''' </summary>
Public NotInheritable Class Proxy

    Private Sub Proxy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddressBox.Text = SettingsStore.GetProxyAddress()
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim address As String = AddressBox.Text.Trim()
        ' The start makes a WebProxy of this address, so one it cannot take is refused here.
        If address <> String.Empty Then
            Try
                Dim check As New System.Net.WebProxy(address)
            Catch ex As UriFormatException
                MsgBox("""" & address & """ is not a proxy address.", MsgBoxStyle.Critical)
                Return
            End Try
        End If

        SettingsStore.SetProxyAddress(address)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
