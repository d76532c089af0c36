' Skeleton: finished by the issue that names its job.
Public Class ExportOptionsForm
    Inherits Form
    Public Sub New(ByVal client As DocumentsClient, ByVal folder As Google.Documents.Document)
    End Sub
End Class
