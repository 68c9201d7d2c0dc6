''' <summary>
''' Runs each of the editor's tag operations on real MP3 files made by MakeMp3, then checks the
''' row's state and cells and, for writes, the tags that TagLibSharp reads back from disk. Each test
''' fills the list with ShowWithFiles and clicks through Run, which waits until AGState is Idle and
''' the grid is enabled, so the assertions only see a finished run. The cells checked are column 0
''' for the state, 1 for the file name, 2 for the artist, 3 for the title, 8 for the track and 9 for
''' the track count.
''' </summary>
Public Class EditorTests
    Inherits Program

    ''' <summary>
    ''' Looks the row up again on each call, so it always gives the grid's current first row.
    ''' </summary>
    Private Function Row() As DataGridViewRow
        Return Editor.Lista.Rows(0)
    End Function

    <Fact>
    Public Sub ReadTagsFillsTheRow()
        ShowWithFiles(Editor, Editor.Lista, AddFiles.Target.Editor, MakeMp3("a.mp3", "Artist", "Title", "3/12"))

        Run(Editor.Button_ReadTags, Editor.Lista)

        ' The "3/12" written by MakeMp3 must be split into track 3 in column 8 and total 12 in
        ' column 9.
        Assert.Equal({"READOK", "a.mp3", "Artist", "Title", "3", "12"}, {Row.Cells(0).Value, Row.Cells(1).Value, Row.Cells(2).Value, Row.Cells(3).Value, Row.Cells(8).Value, Row.Cells(9).Value})
        Assert.Equal(Editor.PictureBox_READOK.BackColor, Row.Cells(0).Style.BackColor)
    End Sub

    <Fact>
    Public Sub SaveTagsWritesTheCells()
        Dim File As String = MakeMp3("b.mp3")
        ShowWithFiles(Editor, Editor.Lista, AddFiles.Target.Editor, File)
        Row.Cells(2).Value = "New Artist"
        Row.Cells(3).Value = "New Title"
        Row.Cells(8).Value = "5"
        Row.Cells(9).Value = "9"

        ' The file starts with no tags, so every value read back from disk must come from the
        ' cells written above.
        Run(Editor.Button_SaveTags, Editor.Lista)

        Assert.Equal("SAVEOK", Row.Cells(0).Value)
        Dim Saved As TagLib.Tag = Tags(File).Tag
        Assert.Equal({"New Artist", "New Title", "5", "9"}, {Saved.FirstPerformer, Saved.Title, CStr(Saved.Track), CStr(Saved.TrackCount)})
    End Sub

    <Fact>
    Public Sub ReplaceTagsDropsTheOldTags()
        Dim File As String = MakeMp3("c.mp3", "Old Artist", "Old Title")
        Using TheFile As TagLib.File = TagLib.File.Create(File)
            ' An APE tag with an album is added next to the tags that MakeMp3 wrote.
            TheFile.GetTag(TagLib.TagTypes.Ape, True).Album = "Old Album"
            TheFile.Save()
        End Using
        ShowWithFiles(Editor, Editor.Lista, AddFiles.Target.Editor, File)
        Row.Cells(2).Value = "New Artist"
        Row.Cells(3).Value = "New Title"

        Run(Editor.Button_ReplaceTags, Editor.Lista)

        Assert.Equal("SAVEOK", Row.Cells(0).Value)
        Dim Replaced As TagLib.File = Tags(File)
        Assert.Equal(TagLib.TagTypes.None, Replaced.TagTypesOnDisk And TagLib.TagTypes.Ape)
        ' Replacing must remove the APE tag altogether, and the old album must not survive into
        ' the new tags.
        Assert.Equal({"New Artist", "New Title", Nothing}, {Replaced.Tag.FirstPerformer, Replaced.Tag.Title, Replaced.Tag.Album})
    End Sub

    <Fact>
    Public Sub RemoveTagsLeavesNoTag()
        Dim File As String = MakeMp3("d.mp3", "Artist", "Title")
        ShowWithFiles(Editor, Editor.Lista, AddFiles.Target.Editor, File)

        Run(Editor.Button_RemoveTags, Editor.Lista)

        Assert.Equal("SAVEOK", Row.Cells(0).Value)
        ' After removing, no tag of any kind may be left on disk.
        Assert.Equal(TagLib.TagTypes.None, Tags(File).TagTypesOnDisk)
    End Sub

    <Fact>
    Public Sub SearchFindsTheRowsWithOneOfThePieces()
        ShowWithFiles(Editor, Editor.Lista, AddFiles.Target.Editor, MakeMp3("k.mp3", "Alpha", "One"), MakeMp3("l.mp3", "Beta", "[Two]"))
        Run(Editor.Button_ReadTags, Editor.Lista)
        Editor.TabControl1.SelectTab(Editor.TabPage5)
        ' A bracket is a plain character, an empty delimiter leaves one piece, and ";;" in ";;;"
        ' splits once.
        Dim Searches(,) As String = {{"Gamma;Two", ";"}, {"Gamma;[Two", ";"}, {"Two", ""}, {"Beta;;;x", ";;"}}

        For i As Integer = 0 To Searches.GetUpperBound(0)
            Editor.TextBox_StringToSearch.Text = Searches(i, 0)
            Editor.TextBox_Delimeter.Text = Searches(i, 1)
            Run(Editor.Button_Search, Editor.Lista)

            Assert.Equal({"NOF", "FOUND"}, {Editor.Lista(0, 0).Value, Editor.Lista(0, 1).Value})
        Next
        Editor.TextBox_Delimeter.Text = ";"
    End Sub

    <Fact>
    Public Sub FilesThatFailAreMarked()
        Dim NotAudio As String = IO.Path.Combine(Folder, "e.mp3")
        ' One file holds no audio at all; the other is deleted after it is listed, so its row
        ' points to a file that no longer exists.
        IO.File.WriteAllText(NotAudio, "no audio here")
        Dim Missing As String = MakeMp3("f.mp3")
        ShowWithFiles(Editor, Editor.Lista, AddFiles.Target.Editor, NotAudio, Missing)
        IO.File.Delete(Missing)

        Run(Editor.Button_ReadTags, Editor.Lista)
        Assert.Equal({"NOTAG", "NOTAG"}, {Editor.Lista(0, 0).Value, Editor.Lista(0, 1).Value})

        Run(Editor.Button_SaveTags, Editor.Lista)
        ' Both kinds of failure must be marked alike: NOTAG when reading, ERROR when saving.
        Assert.Equal({"ERROR", "ERROR"}, {Editor.Lista(0, 0).Value, Editor.Lista(0, 1).Value})
    End Sub

    <Fact>
    Public Sub CaseSelectionWorksOnTheSelectedRowsOnly()
        ShowWithFiles(Editor, Editor.Lista, AddFiles.Target.Editor, MakeMp3("g.mp3", "A", "T"), MakeMp3("h.mp3", "A", "T"))
        Editor.CheckBox_CaseSelection.Checked = True
        Try
            ' With case selection on and no row selected, the click must start no run, so the grid
            ' is still enabled straight afterwards.
            Editor.Button_ReadTags.PerformClick()
            Assert.True(Editor.Lista.Enabled)

            Editor.Lista.Rows(1).Selected = True
            Run(Editor.Button_ReadTags, Editor.Lista)
            ' Only the selected second row may be read.
            Assert.Equal({False, True}, {Editor.Lista(0, 0).Value = "READOK", Editor.Lista(0, 1).Value = "READOK"})
        Finally
            Editor.CheckBox_CaseSelection.Checked = False
        End Try
    End Sub

    <Fact>
    Public Sub StopCancelsTheFilesNotYetDone()
        ShowWithFiles(Editor, Editor.Lista, AddFiles.Target.Editor, MakeMp3("i.mp3", "A", "T"), MakeMp3("j.mp3", "A", "T"))
        ' AGFiles is set up by hand: two entries tied to grid rows 0 and 1, the first without
        ' errors and the second cancelled, and the state is set to SavingFinished as if a save had
        ' just ended.
        Start.AGFiles = New Start.FullFileInfo(1) {}
        Start.AGFiles(0).GridIndex = 0
        Start.AGFiles(1).GridIndex = 1
        Start.AGFiles(0).NoErrors = True
        Start.AGFiles(1).Cancelled = True
        Start.AGState = Start.AudioGenieSate.SavingFinished

        ' Pumping lets the editor handle SavingFinished on its own message loop until it sets Idle
        ' again.
        Pump(Function() Start.AGState = Start.AudioGenieSate.Idle)

        Assert.Equal({"SAVEOK", "CANCEL"}, {Editor.Lista(0, 0).Value, Editor.Lista(0, 1).Value})
    End Sub

End Class
