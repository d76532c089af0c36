' Skeleton: finished by the issue that names its job.
Public Class PermissionsForm
    Inherits Form
    Public Sub New()
    End Sub
    Public Sub New(ByVal client As DocumentsClient, ByVal doc As Google.Documents.Document, ByVal isItem As Boolean)
    End Sub
End Class
