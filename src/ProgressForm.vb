' Skeleton: finished by the issue that names its job.
Public Class ProgressForm
    Inherits Form
    Public Sub New(ByVal title As String, ByVal maximum As Integer)
    End Sub
    Public Sub AdvanceProgress(ByVal n As Integer)
    End Sub
End Class
