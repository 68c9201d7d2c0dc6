''' <summary>
''' Runs the renamer's preview and rename steps on MP3 files and checks the state (column 0), the
''' old name (column 2), the proposed name (column 4) and the extension (column 5), plus what is on
''' disk. The constructor sets the syntax to "%1 - %2" and turns off Force Fix, Auto Fix and
''' replacements. The forms are shared, so no test inherits another's settings. Each rename test
''' runs a preview first and then renames.
''' </summary>
Public Class RenamerTests
    Inherits Program

    Private Function Row() As DataGridViewRow
        Return Renamer.Lista.Rows(0)
    End Function

    Public Sub New()
        Renamer.TextBox_FilenameSyntax.Text = "%1 - %2"
        Renamer.CheckBox_ForceFix.Checked = False
        Renamer.CheckBox_AutoFix.Checked = False
        Renamer.TextBox_Replacements.Text = ""
    End Sub

    <Fact>
    Public Sub PreviewNamesTheFileFromItsTags()
        ShowWithFiles(Renamer, Renamer.Lista, AddFiles.Target.Renamer, MakeMp3("old name.MP3", "Artist", "Title"))

        Run(Renamer.Button_StepPreview, Renamer.Lista)

        ' The proposed name comes from the tags, and the ".MP3" extension is lower-cased to
        ' ".mp3".
        Assert.Equal({"TAG", "Artist - Title", ".mp3"}, {Row.Cells(0).Value, Row.Cells(4).Value, Row.Cells(5).Value})
    End Sub

    <Fact>
    Public Sub PreviewWithoutTagsWantsThemOrFixesTheName()
        ShowWithFiles(Renamer, Renamer.Lista, AddFiles.Target.Renamer, MakeMp3("artist_two-song  b.mp3"))

        Run(Renamer.Button_StepPreview, Renamer.Lista)
        ' With no tags and no fixing, placeholders fill the syntax and the row is marked WANTING.
        Assert.Equal({"WANTING", "No Artist - No Song Title"}, {Row.Cells(0).Value, Row.Cells(4).Value})

        Renamer.CheckBox_AutoFix.Checked = True
        Run(Renamer.Button_StepPreview, Renamer.Lista)
        ' Auto Fix builds the name from the old file name instead: "artist_two-song  b" becomes
        ' "Artist Two - Song B", with the underscore turned into a space, "-" spaced out, the
        ' double space cut to one and each word capitalised.
        Assert.Equal({"FIX", "Artist Two - Song B"}, {Row.Cells(0).Value, Row.Cells(4).Value})
    End Sub

    <Fact>
    Public Sub PreviewWithForceFixCleansTheOldName()
        ShowWithFiles(Renamer, Renamer.Lista, AddFiles.Target.Renamer, MakeMp3("artist_two-song  b.mp3", "Artist", "Title"), MakeMp3("Artist - Title.mp3"))
        Renamer.CheckBox_ForceFix.Checked = True

        Run(Renamer.Button_StepPreview, Renamer.Lista)

        ' Force Fix uses the old file name even though this file has tags.
        Assert.Equal({"FIX", "Artist Two - Song B"}, {Row.Cells(0).Value, Row.Cells(4).Value})
        ' The second file's name already fits the syntax, so it is marked OKFIX.
        Assert.Equal("OKFIX", Renamer.Lista(0, 1).Value)
    End Sub

    <Fact>
    Public Sub RenameRenamesTheFileOnDisk()
        Dim File As String = MakeMp3("old name.mp3", "Artist", "Title")
        ShowWithFiles(Renamer, Renamer.Lista, AddFiles.Target.Renamer, File, MakeMp3("x.mp3"))
        Run(Renamer.Button_StepPreview, Renamer.Lista)
        ' A proposed name of only spaces must stop that row from being renamed.
        Renamer.Lista(4, 1).Value = "   "

        Run(Renamer.Button_StepRename, Renamer.Lista)

        ' Column 2 then holds the new name, without its extension.
        Assert.Equal({"RENAMED", "Artist - Title"}, {Row.Cells(0).Value, Row.Cells(2).Value})
        Assert.False(IO.File.Exists(File))
        Assert.Equal("EMPTY", Renamer.Lista(0, 1).Value)
    End Sub

    <Fact>
    Public Sub RenameKeepsAFileWhoseNewNameIsTaken()
        Dim File As String = MakeMp3("old name.mp3", "Artist", "Title")
        MakeMp3("Artist - Title.mp3")
        ShowWithFiles(Renamer, Renamer.Lista, AddFiles.Target.Renamer, File)
        Run(Renamer.Button_StepPreview, Renamer.Lista)

        Run(Renamer.Button_StepRename, Renamer.Lista)

        ' When the target name is taken, the row is marked EXISTS and the original file stays on
        ' disk.
        Assert.Equal("EXISTS", Row.Cells(0).Value)
        Assert.True(IO.File.Exists(File))
    End Sub

    <Fact>
    Public Sub RenameTakesAFileAlreadyNamedFromItsTagsAsDone()
        Dim File As String = MakeMp3("Artist - Title.mp3", "Artist", "Title")
        ShowWithFiles(Renamer, Renamer.Lista, AddFiles.Target.Renamer, File)
        Run(Renamer.Button_StepPreview, Renamer.Lista)

        ' Here the new path equals the old one, which the Rename in VisualBasicRename returns from
        ' at once, so the row still counts as RENAMED.
        Run(Renamer.Button_StepRename, Renamer.Lista)

        Assert.Equal("RENAMED", Row.Cells(0).Value)
        Assert.True(IO.File.Exists(File))
    End Sub

End Class
