Public Class WindowTests
    Inherits Program

    <Fact>
    Public Sub ClosingTheEditorSavesItsSizesAndHidesIt()
        Renamer.Show()
        Editor.Show()
        Editor.WindowState = FormWindowState.Normal
        Editor.Bounds = New Rectangle(20, 30, 880, 420)
        Assert.Equal(New Size(880, 420), Start.EditorNormalSize)
        Start.LastFormOpenWasFormRenamer = True

        Editor.Close()

        Assert.False(Editor.Visible)
        Assert.False(Start.LastFormOpenWasFormRenamer)
        Assert.Equal("880;420", IO.File.ReadAllLines(IO.Path.Combine(SettingsFolder, "EditorS.txt"))(0))
        Editor.Show()
    End Sub

    <Fact>
    Public Sub EscCancelsARunInEitherWindow()
        Editor.Show()
        Renamer.Show()
        For Each Window As Form In {Editor, Renamer}
            Start.Canceller = False
            Raise(Window, "OnKeyDown", New KeyEventArgs(Keys.Escape))
            Assert.True(Start.Canceller)
        Next
        Start.Canceller = False
    End Sub

End Class
