''' <summary>
''' Covers editor closing, moving and copying selected rows between the renamer and the editor, and
''' Esc cancelling a run. The state shared between the windows sits in Start: the normal size, the
''' last-open flag, the AudioGenie state and the Canceller flag.
''' </summary>
Public Class WindowTests
    Inherits Program

    <Fact>
    Public Sub ClosingTheEditorSavesItsSizesAndHidesIt()
        Renamer.Show()
        Editor.Show()
        Editor.WindowState = FormWindowState.Normal
        Editor.Bounds = New Rectangle(20, 30, 880, 420)
        ' Setting Bounds in the normal state updates Start.EditorNormalSize right away.
        Assert.Equal(New Size(880, 420), Start.EditorNormalSize)
        ' Starts true so that closing the editor has to clear it.
        Start.LastFormOpenWasFormRenamer = True

        Editor.Close()

        Assert.False(Editor.Visible)
        Assert.False(Start.LastFormOpenWasFormRenamer)
        ' The first line of EditorS.txt holds the width and height as "880;420".
        Assert.Equal("880;420", IO.File.ReadAllLines(IO.Path.Combine(SettingsFolder, "EditorS.txt"))(0))
        Editor.Show()
    End Sub

    <Fact>
    Public Sub SwitchToMovesOrCopiesTheSelectedRows()
        ShowWithFiles(Renamer, Renamer.Lista, AddFiles.Target.Renamer, MakeMp3("a.mp3"), MakeMp3("b.mp3"))
        Editor.Lista.Rows.Clear()
        Renamer.Lista.Rows(0).Selected = True

        Renamer.Menu_SwitchTo_TagEditor_AndMove.PerformClick()
        ' The move finishes only when AudioGenie is idle and the editor list is enabled again, so
        ' the test waits for both.
        Pump(Function() Start.AGState = Start.AudioGenieSate.Idle AndAlso Editor.Lista.Enabled)
        Assert.Equal({"a.mp3"}, From Row As DataGridViewRow In Editor.Lista.Rows Select CStr(Row.Cells(1).Value))
        ' The renamer shows the name without its extension in column 2, while the editor shows the
        ' full file name in column 1.
        Assert.Equal({"b"}, From Row As DataGridViewRow In Renamer.Lista.Rows Select CStr(Row.Cells(2).Value))

        Editor.Lista.Rows(0).Selected = True
        Editor.Menu_SwitchTo_FileRenamer_AndCopy.PerformClick()
        Pump(Function() Start.AGState = Start.AudioGenieSate.Idle AndAlso Renamer.Lista.Enabled)
        Assert.Equal({"a.mp3"}, From Row As DataGridViewRow In Editor.Lista.Rows Select CStr(Row.Cells(1).Value))
        ' Copying leaves the editor row in place and adds "a" after "b" in the renamer.
        Assert.Equal({"b", "a"}, From Row As DataGridViewRow In Renamer.Lista.Rows Select CStr(Row.Cells(2).Value))
    End Sub

    <Fact>
    Public Sub EscCancelsARunInEitherWindow()
        Editor.Show()
        Renamer.Show()
        For Each Window As Form In {Editor, Renamer}
            ' Cleared before each window so that each assertion proves only that window's Esc
            ' handling.
            Start.Canceller = False
            Raise(Window, "OnKeyDown", New KeyEventArgs(Keys.Escape))
            Assert.True(Start.Canceller)
        Next
        Start.Canceller = False
    End Sub

End Class
