' Skeleton: finished by the issue that names its job.
Public Class Welcome
    Inherits Form
End Class
