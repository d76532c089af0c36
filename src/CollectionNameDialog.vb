' Skeleton: finished by the issue that names its job.
Public Class CollectionNameDialog
    Inherits Form
    Public Sub New(ByVal client As DocumentsClient, ByVal parent As Google.Documents.Document)
    End Sub
    Public Function GetResultText() As String
        Return Nothing
    End Function
    Public Function GetEnteredName() As String
        Return Nothing
    End Function
End Class
