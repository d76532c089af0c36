#Region " Librerias "
Imports System.Drawing
Imports System.Windows.Forms
Imports Google.GData.Client
Imports Google.GData.Documents
Imports Google.GData.Extensions
#End Region

Partial Public NotInheritable Class MainForm
        Inherits Form

        ''' <summary>
        ''' Both fields are declared WithEvents, so any part of this partial class can attach
        ''' handlers to them with Handles clauses.
        ''' </summary>
        Friend WithEvents copyDropDownMenuItem As ToolStripMenuItem
        Friend WithEvents mainViewMenuItem As ToolStripMenuItem
End Class
