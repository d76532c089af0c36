''' <summary>
''' Has no members, and NotInheritable means it cannot be a base class.
''' </summary>
Public NotInheritable Class ReservedClass

End Class
