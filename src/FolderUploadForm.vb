' Skeleton: finished by the issue that names its job.
Public Class FolderUploadForm
    Inherits Form
    Public Sub New(ByVal client As DocumentsClient, ByVal folder As Google.Documents.Document, ByVal mainForm As MainForm)
    End Sub
    Public Function GetDocuments() As List(Of Google.Documents.Document)
        Return Nothing
    End Function
End Class
