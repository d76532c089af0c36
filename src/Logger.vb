Imports System.IO

''' <summary>
''' Appends the program's exceptions, with their time, to one log file.
''' </summary>
Public NotInheritable Class Logger

    Public Shared Function GetLogFilePath() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), Application.ProductName, "gExplore.log")
    End Function

    Public Shared Sub WriteException(ByVal ex As Exception)
        Directory.CreateDirectory(Path.GetDirectoryName(GetLogFilePath()))
        File.AppendAllText(GetLogFilePath(), Now.ToString() & " " & ex.ToString() & Environment.NewLine)
    End Sub

End Class
