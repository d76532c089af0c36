' Skeleton: finished by the issue that names its job.
Public Class DecryptFile
    Inherits Form
    Public Sub New()
    End Sub
    Public Sub New(ByVal path As String)
    End Sub
End Class
