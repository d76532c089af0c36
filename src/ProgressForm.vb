''' <summary>
''' Shows how far a download has come.
''' </summary>
Public NotInheritable Class ProgressForm

    Public Sub New(ByVal title As String, ByVal maximum As Integer)
        InitializeComponent()
        Me.Text = title
        MessageLabel.Text = title
        ProgressBar.Maximum = maximum
    End Sub

    ''' <summary>
    ''' Moves the bar on by n, never past its maximum.
    ''' </summary>
    Public Sub AdvanceProgress(ByVal n As Integer)
        ProgressBar.Value = Math.Min(ProgressBar.Value + n, ProgressBar.Maximum)
    End Sub

End Class
