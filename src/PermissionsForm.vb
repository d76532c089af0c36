''' <summary>
''' Lists who has access to a file (isItem) or a collection, and how: the owner first.
''' </summary>
Public NotInheritable Class PermissionsForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal client As DocumentsClient, ByVal doc As Google.Documents.Document, ByVal isItem As Boolean)
        InitializeComponent()
        Me.Text = If(isItem, "Sharing of file ", "Sharing of collection ") & doc.Title
        For Each acl As Google.GData.AccessControl.AclEntry In client.GetService().GetAcl(doc.DocumentEntry)
            AccessList.Items.Add(New ListViewItem(New String() {acl.Scope, acl.Role}))
        Next
    End Sub

End Class
