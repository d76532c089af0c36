' Skeleton: finished by the issue that names its job.
Public Class DocumentPropertiesDialog
    Inherits Form
    Public FoldersChanged As Boolean
    Public Sub New(ByVal client As DocumentsClient, ByVal parentUris As List(Of String), ByVal doc As Google.Documents.Document, ByVal shownFolder As Google.Documents.Document)
    End Sub
End Class
