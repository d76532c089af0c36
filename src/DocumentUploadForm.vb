' Skeleton: finished by the issue that names its job.
Public Class DocumentUploadForm
    Inherits Form
    Public Sub New(ByVal client As DocumentsClient, ByVal folder As Google.Documents.Document)
    End Sub
    Public Function GetDocuments() As List(Of Google.Documents.Document)
        Return Nothing
    End Function
End Class
