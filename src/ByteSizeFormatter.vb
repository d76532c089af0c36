''' <summary>
''' Has only shared members, and NotInheritable means it cannot be a base class.
''' </summary>
Public NotInheritable Class ByteSizeFormatter

    ''' <summary>
    ''' A byte count as people read it: "512 B", "1.5 KB", "2.3 MB".
    ''' </summary>
    Public Shared Function FormatBytes(ByVal bytes As Long) As String
        Dim units As String() = {"B", "KB", "MB", "GB", "TB"}
        Dim size As Double = bytes
        Dim unit As Integer = 0
        While size >= 1024 AndAlso unit < units.Length - 1
            size /= 1024
            unit += 1
        End While
        Return size.ToString("0.#", Globalization.CultureInfo.InvariantCulture) & " " & units(unit)
    End Function

End Class
