' Skeleton: finished by the issue that names its job.
Public Class ShareDialog
    Inherits Form
    Public Sub New(ByVal client As DocumentsClient, ByVal doc As Google.Documents.Document, ByVal isItem As Boolean)
    End Sub
End Class
