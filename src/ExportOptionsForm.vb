Imports System.IO

''' <summary>
''' Saves every document of a collection into a local folder.
''' </summary>
Public NotInheritable Class ExportOptionsForm

    Private ReadOnly client As DocumentsClient
    Private ReadOnly folder As Google.Documents.Document

    Public Sub New(ByVal client As DocumentsClient, ByVal folder As Google.Documents.Document)
        InitializeComponent()
        Me.client = client
        Me.folder = folder
        ' folder must not be Nothing, since its Title is read here.
        Me.Text = "Export " & folder.Title
    End Sub

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        If FolderDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then FolderBox.Text = FolderDialog.SelectedPath
    End Sub

    Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        ' Only a blank path is refused here. A folder that does not exist fails later at
        ' File.Create and is reported by the catch.
        If FolderBox.Text.Trim() = String.Empty Then
            MsgBox("Choose the folder to save into.", MsgBoxStyle.Critical)
            Return
        End If

        Dim saved As Integer = 0
        Try
            client.RefreshDocuments()
            For Each doc As Google.Documents.Document In client.GetRequest().GetFolderContent(folder).Entries
                ' Subcollections are skipped, so only the collection's direct documents are
                ' exported, with no recursion.
                If doc.Type <> Google.Documents.Document.DocumentType.Folder Then
                    ' The export format is the title's extension without its dot, for example
                    ' "plan.pdf" gives "pdf". The local name is the title with invalid file name
                    ' characters removed, and File.Create overwrites a file of that name.
                    Using content As Stream = client.GetRequest().Download(doc, Path.GetExtension(doc.Title).Replace(".", String.Empty)), _
                          target As FileStream = File.Create(Path.Combine(FolderBox.Text.Trim(), TextFilter.RemoveInvalidFileNameChars(doc.Title)))
                        content.CopyTo(target)
                    End Using
                    saved += 1
                End If
            Next
        Catch ex As Exception
            Logger.WriteException(ex)
            MsgBox("Could not export " & folder.Title & ": " & ex.Message, MsgBoxStyle.Critical)
            ' An error stops the export. Files already written stay in the folder, and the count
            ' is not shown.
            Return
        End Try

        MsgBox(saved & " document(s) saved into " & FolderBox.Text.Trim() & ".", MsgBoxStyle.Information)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
