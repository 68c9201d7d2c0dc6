''' <summary>
''' Open Source Folder and Help > Manual hand their work to other programs, found on PATH: here a
''' recording explorer and xdg-open, first on PATH, write down what they were given.
''' </summary>
Public Class HostTests
    Inherits Program

    ''' <summary>
    ''' This folder lies inside Folder, so Program's Dispose deletes it along with the scripts.
    ''' </summary>
    Private ReadOnly Hosts As String = IO.Path.Combine(Folder, "bin")
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds PATH before Hosts is put
    ''' in front of it; Dispose puts it back.
    ''' </summary>
    Private ReadOnly OldPath As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub New()
        IO.Directory.CreateDirectory(Hosts)
        For Each Host As String In {"explorer", "xdg-open"}
            Dim Script As String = IO.Path.Combine(Hosts, Host)
            ' Each script writes all its arguments, joined by spaces, into a file beside it; echo
            ' ends that text with a newline.
            IO.File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$*"" > """ & Script & ".txt""" & vbLf)
            Process.Start("chmod", "+x """ & Script & """").WaitForExit()
        Next
        ' Hosts goes first on PATH, so these scripts are found before any real explorer or
        ' xdg-open.
        Environment.SetEnvironmentVariable("PATH", Hosts & ":" & OldPath)
    End Sub

    Public Overrides Sub Dispose()
        Environment.SetEnvironmentVariable("PATH", OldPath)
        MyBase.Dispose()
    End Sub

    Private Function Received(ByVal Host As String) As String
        Dim Said As String = IO.Path.Combine(Hosts, Host & ".txt")
        ' The wait lasts until the text ends in the newline, which means a complete write.
        ' Deleting the file makes the next call wait for a new one.
        Pump(Function() IO.File.Exists(Said) AndAlso IO.File.ReadAllText(Said).EndsWith(vbLf))
        Dim Text As String = IO.File.ReadAllText(Said).Trim()
        IO.File.Delete(Said)
        Return Text
    End Function

    <Fact>
    Public Sub OpenSourceFolderHandsTheSelectedFileToExplorer()
        ShowWithFiles(Editor, Editor.Lista, AddFiles.Target.Editor, MakeMp3("a b.mp3"))
        ShowWithFiles(Renamer, Renamer.Lista, AddFiles.Target.Renamer, MakeMp3("c d.mp3"))
        For Each Grid As DataGridView In {Editor.Lista, Renamer.Lista}
            Grid.Rows(0).Selected = True
            ' Each grid is right-clicked with one row selected, so that Open Source Folder is
            ' enabled in its menu.
            Raise(Grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Next

        Editor.OpenSourceFolderToolStripMenuItem.PerformClick()
        ' The file name contains a space, yet the path must arrive whole, after "/select, ".
        Assert.Equal("/select, " & IO.Path.Combine(Folder, "a b.mp3"), Received("explorer"))
        Renamer.OpenSourceFolderToolStripMenuItem.PerformClick()
        Assert.Equal("/select, " & IO.Path.Combine(Folder, "c d.mp3"), Received("explorer"))
        Editor.ListaMenu.Close()
        Renamer.ListaMenu.Close()
    End Sub

    <Fact>
    Public Sub HelpManualHandsTheManualToTheOpener()
        Editor.Show()
        Renamer.Show()
        ' The manual is expected as Manual.pdf beside the program, and both windows must open that
        ' same file.
        Dim Manual As String = IO.Path.Combine(Application.StartupPath, "Manual.pdf")

        Editor.Menu_Help_Manual.PerformClick()
        Assert.Equal(Manual, Received("xdg-open"))
        Renamer.Menu_Help_Manual.PerformClick()
        Assert.Equal(Manual, Received("xdg-open"))
    End Sub

End Class
