' Skeleton: finished by the issue that names its job.
Public Class Proxy
    Inherits Form
End Class
