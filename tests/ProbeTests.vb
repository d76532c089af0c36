Public Class ProbeTests
    <Fact>
    Public Sub FileDialogIsAnswered()
        OnUi(Sub()
                 NewStore()
                 Dim target = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
                 Answer(ChooseFile(target))
                 Dim d As New SaveFileDialog
                 Assert.Equal(DialogResult.OK, d.ShowDialog())
                 Assert.Equal(target, d.FileName)
                 Dim o As New OpenFileDialog With {.Multiselect = True}
                 File.WriteAllText(target, "x")
                 Answer(ChooseFile(target))
                 Assert.Equal(DialogResult.OK, o.ShowDialog())
                 Assert.Equal(target, o.FileNames(0))
             End Sub)
    End Sub
End Class
