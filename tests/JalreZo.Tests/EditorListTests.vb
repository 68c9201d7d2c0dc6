''' <summary>
''' Drives the editor's list grid through its menu items, keys, right-clicks and a folder drop, and
''' checks the selection, cell values and row states that follow. Every test starts from States,
''' which shows both shared forms, refills the grid with one row per given state and clears the
''' selection, so the tests share the forms from Program but never each other's rows. Tests that
''' change an editor setting, such as accepted file types, filename syntax or the replace delimiter,
''' set it back before they end, since the forms outlive each test.
''' </summary>
Public Class EditorListTests
    Inherits Program

    ''' <summary>
    ''' Each row gets 11 cells: the state, the value plus ".mp3", eight empty cells and Folder last.
    ''' That is why selecting all of three rows gives 3 * 11 = 33 cells, and why called with no
    ''' values it leaves an empty grid.
    ''' </summary>
    Private Function States(ParamArray Values() As String) As DataGridView
        Editor.Show()
        Renamer.Show()
        Editor.Lista.Rows.Clear()
        ' Rows.Add returns the new row's index, which is used at once to write the state cell a
        ' second time.
        For Each Value As String In Values
            ' The state is written last, as the program does: Mono raises CellValueChanged on adding.
            Editor.Lista(0, Editor.Lista.Rows.Add(Value, Value & ".mp3", "", "", "", "", "", "", "", "", Folder)).Value = Value
        Next
        ' Each test starts with nothing selected, which the Selected string and the SelectedCells
        ' counts rely on.
        Editor.Lista.ClearSelection()
        Return Editor.Lista
    End Function

    ''' <summary>
    ''' Gives the state cells of the selected rows, in grid order and joined by commas, or "" when
    ''' no row is selected; rows A, B, C with A and C selected give "A,C".
    ''' </summary>
    Private Function Selected(ByVal Grid As DataGridView) As String
        Return String.Join(",", From Row As DataGridViewRow In Grid.Rows Where Row.Selected Select CStr(Row.Cells(0).Value))
    End Function

    <Fact>
    Public Sub SelectByStateSelectsThoseRows()
        Dim Grid As DataGridView = States("READOK", "NOTAG", "READOK")
        ' Only the two READOK rows must be selected afterwards, not the NOTAG row between them.
        Editor.READOKToolStripMenuItem.PerformClick()
        Assert.Equal("READOK,READOK", Selected(Grid))
    End Sub

    <Fact>
    Public Sub SelectAllDeselectAndInvert()
        Dim Grid As DataGridView = States("A", "B", "C")
        Editor.AllToolStripMenuItem.PerformClick()
        ' All selects every cell, not just whole rows: 3 rows of 11 cells.
        Assert.Equal(3 * 11, Grid.SelectedCells.Count)
        Editor.ClearSelectionToolStripMenuItem.PerformClick()
        Assert.Equal(0, Grid.SelectedCells.Count)
        Grid.Rows(1).Selected = True
        ' Only row B is selected beforehand, so inverting must leave exactly A and C selected.
        Editor.InvertSelectionToolStripMenuItem.PerformClick()
        Assert.Equal("A,C", Selected(Grid))
    End Sub

    <Fact>
    Public Sub ClearSelectedEmptySelectedAndClearList()
        Dim Grid As DataGridView = States("A", "B", "C")
        Grid.Rows(1).Selected = True
        ' This is a different menu item from the deselecting one above: it removes the selected
        ' row from the grid.
        Editor.ClearSelectionToolStripMenuItem1.PerformClick()
        Assert.Equal({"A", "C"}, From Row As DataGridViewRow In Grid.Rows Select CStr(Row.Cells(0).Value))

        Grid(2, 0).Value = "Artist"
        Grid(2, 0).Selected = True
        ' Emptying writes "" into the selected cell and keeps its row.
        Editor.EmptySelectedToolStripMenuItem.PerformClick()
        Assert.Equal("", Grid(2, 0).Value)

        Editor.ClearAllToolStripMenuItem.PerformClick()
        Assert.Equal(0, Grid.Rows.Count)
    End Sub

    <Fact>
    Public Sub CopyAndPasteGoThroughTheClipboard()
        Dim Grid As DataGridView = States("A", "B", "C")
        Grid(2, 0).Value = "Artist"
        Grid(2, 0).Selected = True
        Editor.CopyToolStripMenuItem.PerformClick()
        Grid.ClearSelection()
        Grid(3, 1).Selected = True
        ' The copied value lands in the one selected cell, even though that cell is in another row
        ' and column.
        Editor.PasteToolStripMenuItem.PerformClick()
        Assert.Equal("Artist", Grid(3, 1).Value)

        ' An empty cell in a copied column stays in its row.
        Grid(2, 1).Value = ""
        Grid(2, 2).Value = "Other"
        Grid.ClearSelection()
        For Row As Integer = 0 To 2
            Grid(2, Row).Selected = True
        Next
        Editor.CopyToolStripMenuItem.PerformClick()
        Grid.ClearSelection()
        ' Pasting starts at the one selected cell and runs down, so the three copied values fill
        ' rows 0 to 2 of column 4 in order.
        Grid(4, 0).Selected = True
        Editor.PasteToolStripMenuItem.PerformClick()
        Assert.Equal({"Artist", "", "Other"}, {Grid(4, 0).Value, Grid(4, 1).Value, Grid(4, 2).Value})
    End Sub

    <Fact>
    Public Sub GridKeysCopyPasteAndEmpty()
        Dim Grid As DataGridView = States("A", "B")
        Grid(2, 0).Value = "Artist"
        Grid(2, 0).Selected = True
        ' Ctrl+C and Ctrl+V, raised through the grid's protected OnKeyDown, must do what the Copy
        ' and Paste menu items do.
        Raise(Grid, "OnKeyDown", New KeyEventArgs(Keys.C Or Keys.Control))
        Grid.ClearSelection()
        Grid(3, 1).Selected = True
        Raise(Grid, "OnKeyDown", New KeyEventArgs(Keys.V Or Keys.Control))
        Assert.Equal("Artist", Grid(3, 1).Value)

        ' Cell (3, 1) is still selected after the paste, so Delete empties that cell.
        Raise(Grid, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Assert.Equal("", Grid(3, 1).Value)
    End Sub

    <Fact>
    Public Sub RightClickShowsTheMenu()
        Dim Grid As DataGridView = States("A", "B")
        Grid.Rows(0).Selected = True
        ' With one row selected the right-click opens ListaMenu, and Open Source Folder is
        ' enabled.
        Raise(Grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.True(Editor.ListaMenu.Visible)
        Assert.True(Editor.OpenSourceFolderToolStripMenuItem.Enabled)
        Editor.ListaMenu.Close()

        ' Row 0 is not deselected first, so this right-click comes with two rows selected, and
        ' Open Source Folder must then be disabled.
        Grid.Rows(1).Selected = True
        Raise(Grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.False(Editor.OpenSourceFolderToolStripMenuItem.Enabled)
        Editor.ListaMenu.Close()
    End Sub

    <Fact>
    Public Sub DroppedFoldersAreAddedByTheEditorsFileTypes()
        Dim Grid As DataGridView = States()
        MakeMp3("a.mp3")
        IO.File.WriteAllText(IO.Path.Combine(Folder, "b.wav"), "")
        Editor.TextBox_AcceptedFileTypes.Text = "wav"
        ' Unchecking and checking again raises CheckedChanged even when the box was already
        ' checked.
        Editor.CheckBox_RestrictFileTypes.Checked = False
        Editor.CheckBox_RestrictFileTypes.Checked = True
        Try
            ' The folder itself is dropped, not its files: only b.wav may enter the grid, so the
            ' "wav" restriction must also apply to a folder's contents and keep a.mp3 out.
            Raise(Grid, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {Folder}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Pump(Function() Start.AGState = Start.AudioGenieSate.Idle AndAlso Grid.Enabled)
        Finally
            ' The editor's accepted file types go back to the default list even if the drop or the
            ' wait throws.
            Editor.TextBox_AcceptedFileTypes.Text = ".mp3;.ogg;.wma;.ape"
        End Try
        Assert.Equal({"b.wav"}, From Row As DataGridViewRow In Grid.Rows Select CStr(Row.Cells(1).Value))
    End Sub

    <Fact>
    Public Sub AnEditedCellMarksItsRow()
        Dim Grid As DataGridView = States("READOK")
        ' Editing a READOK row's album cell must turn its state to USER, coloured with
        ' PictureBox_USER's back colour.
        Grid(4, 0).Value = "Album"
        Assert.Equal("USER", Grid(0, 0).Value)
        Assert.Equal(Editor.PictureBox_USER.BackColor, Grid(0, 0).Style.BackColor)
    End Sub

    <Fact>
    Public Sub SyntaxLabelTellsTheSyntaxAndPreviewReadsTheName()
        ' The label turns each placeholder into a field name; "%7. %1 - %2" shows that %7 is the
        ' track, %1 the artist and %2 the song title.
        Editor.TextBox_FilenameSyntax.Text = "%3 (%0)"
        Assert.Equal("Syntax error!", Editor.Label_FilenameSyntax.Text)
        Editor.TextBox_FilenameSyntax.Text = "%7. %1 - %2"
        Assert.Equal("Track. Artist - Song Title", Editor.Label_FilenameSyntax.Text)

        Dim Grid As DataGridView = States("A")
        Grid(1, 0).Value = "03. Artist - Title.mp3"
        Editor.TabControl1.SelectTab(Editor.TabPage2)
        ' Preview parses "03. Artist - Title" by that syntax: SYNOK, the artist in column 2, the
        ' title in column 3 and the track in column 8, with its leading zero kept and no
        ' extension.
        Editor.Button_Preview.PerformClick()

        Assert.Equal({"SYNOK", "Artist", "Title", "03"}, {Grid(0, 0).Value, Grid(2, 0).Value, Grid(3, 0).Value, Grid(8, 0).Value})

        ' A delimiter missing from the name marks the row, even when a later one is found.
        Editor.TextBox_FilenameSyntax.Text = "%1 - %2 (%3)"
        Grid(1, 0).Value = "Artist (Live).mp3"
        Editor.Button_Preview.PerformClick()
        Assert.Equal("SYNERR", Grid(0, 0).Value)
        ' This leaves the shared editor's syntax at "%1 - %2" for the tests that follow.
        Editor.TextBox_FilenameSyntax.Text = "%1 - %2"
    End Sub

    <Fact>
    Public Sub ReplaceUsesTheReplaceTabsDelimiter()
        Dim Grid As DataGridView = States("A")
        Grid(2, 0).Value = "a;b"
        Editor.TextBox_Replacements.Text = "a|x"
        Editor.TextBox_DelimeterReplace.Text = "|"
        Grid(2, 0).Selected = True
        Editor.TabControl1.SelectTab(Editor.TabPage3)
        Editor.Button_Replace.PerformClick()
        ' The delimiter is restored before the assert, so a failing assert still leaves ";". With
        ' "|" as delimiter the ";" in "a;b" is plain text, and only "a" becomes "x".
        Editor.TextBox_DelimeterReplace.Text = ";"
        Assert.Equal("x;b", Grid(2, 0).Value)
    End Sub

End Class
