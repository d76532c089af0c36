' Skeleton: finished by the issue that names its job.
Public Class DocumentViewerForm
    Inherits Form
    Public Sub New(ByVal doc As Google.Documents.Document)
    End Sub
End Class
