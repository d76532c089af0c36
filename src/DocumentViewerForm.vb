''' <summary>
''' Shows a document's properties, read only.
''' </summary>
Public NotInheritable Class DocumentViewerForm

    ''' <summary>
    ''' Each property becomes one two-column row, in the order added. The size goes through
    ''' ByteSizeFormatter, so 1536 bytes shows as "1.5 KB".
    ''' </summary>
    Public Sub New(ByVal doc As Google.Documents.Document)
        InitializeComponent()
        Me.Text = doc.Title
        AddProperty("Title", doc.Title)
        AddProperty("Type", doc.Type.ToString())
        AddProperty("Size", ByteSizeFormatter.FormatBytes(doc.QuotaBytesUsed))
        AddProperty("Updated", doc.Updated.ToString())
        AddProperty("Starred", If(doc.DocumentEntry.IsStarred, "Yes", "No"))
        ' Shows how many parent collections there are, not their names.
        AddProperty("Collections", doc.ParentFolders.Count.ToString())
        AddProperty("Resource id", doc.ResourceId)
    End Sub

    Private Sub AddProperty(ByVal name As String, ByVal value As String)
        PropertyList.Items.Add(New ListViewItem(New String() {name, value}))
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

End Class
