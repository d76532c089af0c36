Imports System.Globalization

''' <summary>
''' Stands for the code's hidden strings: each id gives back its own invariant text, not a decoded
''' string.
''' </summary>
Friend NotInheritable Class StringResolver

    Public Shared Function DecodeString(ByVal id As Integer) As String
        Return id.ToString(CultureInfo.InvariantCulture)
    End Function

End Class
