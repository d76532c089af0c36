''' <summary>
''' Holds one private shared integer, buildNumber, and no other members.
''' </summary>
Public NotInheritable Class StateHolder
    Private Shared buildNumber As Integer

End Class
