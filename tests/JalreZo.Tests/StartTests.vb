''' <summary>
''' Checks the launcher and the saved settings files from the window instances the inherited Program
''' base exposes: which window opens first, saving, loading and resetting options, and writing and
''' reading window sizes. Each test leaves the windows shown or hidden as later tests expect.
''' </summary>
Public Class StartTests
    Inherits Program

    <Fact>
    Public Sub StartOpensTheWindowLastUsed()
        Renamer.Hide()
        Editor.Hide()
        ' With "False" as the first line of LastOpen.txt, the last window open was not the
        ' renamer, so Launcher.Show opens the editor.
        IO.File.WriteAllText(IO.Path.Combine(SettingsFolder, "LastOpen.txt"), "False" & vbCrLf)

        Launcher.Show()

        Assert.True(Editor.Visible)
        Assert.False(Renamer.Visible)
        ' Puts the windows back the way other tests expect them.
        Renamer.Show()
        Launcher.Hide()
    End Sub

    <Fact>
    Public Sub SettingsAreSavedLoadedAndReset()
        Editor.Show()
        Renamer.Show()
        Editor.TextBox_Replacements.Text = "a;b"
        Editor.CheckBox_UseWildcards.Checked = False
        Renamer.TextBox_MaxGroupTagLength.Text = "7"
        Renamer.RadioButton_UCase.Checked = True
        Editor.Menu_Settings_Save.PerformClick()
        Renamer.Menu_Settings_Save.PerformClick()
        ' Changes each saved value so that Load has to bring it back from file.
        Editor.TextBox_Replacements.Text = ""
        Renamer.TextBox_MaxGroupTagLength.Text = ""
        Renamer.RadioButton_LCase.Checked = True

        Editor.Menu_Settings_Load.PerformClick()
        Renamer.Menu_Settings_Load.PerformClick()
        Assert.Equal({"a;b", "False", "7", "True"}, {Editor.TextBox_Replacements.Text, CStr(Editor.CheckBox_UseWildcards.Checked), Renamer.TextBox_MaxGroupTagLength.Text, CStr(Renamer.RadioButton_UCase.Checked)})

        ' The defaults are an empty replacement list, wildcards on, a tag length of 4 and lower
        ' case checked.
        Editor.Menu_Settings_Default.PerformClick()
        Renamer.Menu_Settings_Default.PerformClick()
        Assert.Equal({"", "True", "4", "True"}, {Editor.TextBox_Replacements.Text, CStr(Editor.CheckBox_UseWildcards.Checked), Renamer.TextBox_MaxGroupTagLength.Text, CStr(Renamer.RadioButton_LCase.Checked)})
    End Sub

    <Fact>
    Public Sub WindowSizesAreSavedOnClosingAndReadBack()
        Editor.Show()
        Renamer.Show()
        Renamer.WindowState = FormWindowState.Normal
        Renamer.Bounds = New Rectangle(30, 40, 900, 500)
        Renamer.Lista.Columns("Folder").Width = 123

        Renamer.Close()
        Assert.False(Renamer.Visible)
        ' Changes the size and column width after closing, so only LoadSizes can bring back
        ' 900×500 and 123.
        Renamer.Size = New Size(810, 400)
        Renamer.Lista.Columns("Folder").Width = 50
        Launcher.LoadSizes(Start.WhichForm.FormRenamer)

        Assert.Equal(New Size(900, 500), Renamer.Size)
        Assert.Equal(123, Renamer.Lista.Columns("Folder").Width)
        Renamer.Show()
    End Sub

    <Fact>
    Public Sub BadSizesFileLeavesTheWindowAsItIs()
        Editor.Show()
        Editor.Size = New Size(850, 450)
        ' The height field "x" is not a number, so the size and EditorNormalSize must stay at
        ' 850×450.
        IO.File.WriteAllText(IO.Path.Combine(SettingsFolder, "EditorS.txt"), "850;x" & vbCrLf)

        Launcher.LoadSizes(Start.WhichForm.FormEditor)

        Assert.Equal(New Size(850, 450), Editor.Size)
        Assert.Equal(New Size(850, 450), Start.EditorNormalSize)
    End Sub

End Class
