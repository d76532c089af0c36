Imports System.IO

''' <summary>
''' Writes the decrypted text of a file that CryptoHelper.Encrypt made beside it, and says where.
''' </summary>
Public NotInheritable Class DecryptFile

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Prefills the path box, so the form can open on a known file without browsing.
    ''' </summary>
    Public Sub New(ByVal path As String)
        InitializeComponent()
        PathBox.Text = path
    End Sub

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        If OpenDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then PathBox.Text = OpenDialog.FileName
    End Sub

    Private Sub DecryptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecryptButton.Click
        Try
            Dim text As String = File.ReadAllText(PathBox.Text)
            ' Only text that CryptoHelper.IsBase64String accepts is passed to Decrypt. Any other
            ' file returns here, before anything is written.
            If Not CryptoHelper.IsBase64String(text) Then
                ResultLabel.Text = "The file is not encrypted; it was left as it is."
                Return
            End If

            ' The output goes beside the source, so the encrypted file itself is kept.
            Dim target As String = DecryptedPath(PathBox.Text)
            ' WriteAllText overwrites any existing file with the target name.
            File.WriteAllText(target, CryptoHelper.Decrypt(text))
            ResultLabel.Text = "The decrypted file was saved to " & target
        Catch ex As Exception
            Logger.WriteException(ex)
            ResultLabel.Text = "Could not decrypt the file: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' "notes.txt.encrypted" gives "notes-decrypted.txt" in the same folder.
    ''' </summary>
    Private Shared Function DecryptedPath(ByVal source As String) As String
        Dim name As String = Path.GetFileName(source)
        ' The suffix from the resource is stripped first, so the extension that is left is the one
        ' before it.
        If name.EndsWith(My.Resources.Form1_OpenToolStripMenuItem_Click_CryptoExtension) Then
            name = name.Substring(0, name.Length - My.Resources.Form1_OpenToolStripMenuItem_Click_CryptoExtension.Length)
        End If
        ' GetFullPath turns a relative path into an absolute one, so that GetDirectoryName yields
        ' a folder. The remaining extension is kept after "-decrypted", and a name without an
        ' extension just gets "-decrypted" appended.
        Return Path.Combine(Path.GetDirectoryName(Path.GetFullPath(source)), Path.GetFileNameWithoutExtension(name) & "-decrypted" & Path.GetExtension(name))
    End Function

End Class
