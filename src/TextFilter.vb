Imports System.Text.RegularExpressions

''' <summary>
''' Checks and cleans text typed or stored by the user.
''' </summary>
Public NotInheritable Class TextFilter

    ''' <summary>
    ''' Leaves out the characters a file name cannot hold.
    ''' </summary>
    Public Shared Function RemoveInvalidFileNameChars(ByVal title As String) As String
        Return Regex.Replace(title, "[\\/:*?""<>|\x00-\x1F]", String.Empty)
    End Function

    ''' <summary>
    ''' True when text holds one or more e-mail addresses, separated by commas or semicolons, and
    ''' each of them is one.
    ''' </summary>
    Public Shared Function IsEmailAddressList(ByVal text As String) As Boolean
        Dim addresses As String() = text.Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
        For Each address As String In addresses
            If Not Regex.IsMatch(address.Trim(), "^[^@\s]+@[^@\s]+\.[^@\s]+$") Then Return False
        Next
        Return addresses.Length > 0
    End Function

End Class
