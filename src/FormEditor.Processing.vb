' Runs tag work on a background thread and shows it in the grid, and also handles the grid's
' menus, shortcuts, selection tools and window state. StartProcessing copies the chosen rows into
' Start.AGFiles, sets the shared counters and starts one AudioGeniesBoss worker. It then returns
' at once. Timer1_Tick polls Start.AGState on the UI thread and updates progress through
' UpdateProgress; on a finished state it calls AfterReading or AfterSaving, sets Idle and
' re-enables the buttons. Cancelling only sets Start.Canceller, which each start clears. GridIndex
' ties each result to its source row, so rows must keep their positions until the results are
' written back.
Partial Public Class FormEditor
    Inherits System.Windows.Forms.Form

#Region "commons Processing"

    ''' <summary>
    ''' Copies the rows to work on into Start.AGFiles, then starts the worker thread. Grid columns:
    ''' 0 status, 1 file name, 2 to 7 artist, title, album, year, genre and comment, 8 track, 9
    ''' total tracks, 10 folder.
    ''' </summary>
    Private Sub StartProcessing(WhichProcess As Start.AudioGenieSate)
        ' i indexes Start.AGFiles in the order the rows are enumerated; it is not the grid row
        ' index.
        Dim i As Int32 = 0
        Dim TheRows As ICollection

        ' With the checkbox ticked only the selected rows are processed, otherwise every row in
        ' the grid.
        If CheckBox_CaseSelection.Checked Then
            TheRows = Lista.SelectedRows
        Else
            TheRows = Lista.Rows
        End If

        ' With no rows the method returns before the cursor, the buttons or any shared state
        ' change.
        If TheRows.Count <= 0 Then Exit Sub

        If Me.Cursor <> Cursors.AppStarting Then Me.Cursor = Cursors.AppStarting

        ' Cleared so that a cancel request left from an earlier run, by Stop or Escape, does not
        ' end this one at once.
        Start.Canceller = False
        ' Buttons and grid stay disabled until Timer1_Tick sees a finished state.
        ChangeButtonState(False, Buttons.AllButtons, False)

        ' UpdateProgress subtracts this tick count from the current one to show the elapsed
        ' milliseconds.
        Start.AGStartingTime = My.Computer.Clock.TickCount
        ProgressBar_Status.Value = 0
        ' With 3 selected rows, for example, the bar's maximum is 3 and AGFiles gets indexes 0 to
        ' 2 below.
        Start.AGTotalNumbOfFiles = TheRows.Count
        ProgressBar_Status.Maximum = Start.AGTotalNumbOfFiles

        ' ReDim without Preserve makes a fresh array, so the write-back after this run sees only
        ' this run's files.
        ReDim Start.AGFiles(Start.AGTotalNumbOfFiles - 1)

        For Each row As DataGridViewRow In TheRows
            ' The folder is in column 10 and the file name in column 1.
            Start.AGFiles(i).FullFilePath = System.IO.Path.Combine(row.Cells(10).Value, row.Cells(1).Value)
            ' The grid row index is kept so the results can be written back to the correct row.
            Start.AGFiles(i).GridIndex = row.Index
            ' Only saving and replacing carry the grid's tag values; reading and removing send
            ' just the path and the grid index.
            If WhichProcess = Start.AudioGenieSate.SavingTags Or WhichProcess = Start.AudioGenieSate.ReplacingTags Then
                Start.AGFiles(i).Tag.Artist = row.Cells(2).Value
                Start.AGFiles(i).Tag.Title = row.Cells(3).Value
                Start.AGFiles(i).Tag.Album = row.Cells(4).Value
                Start.AGFiles(i).Tag.Year = row.Cells(5).Value
                Start.AGFiles(i).Tag.Genre = row.Cells(6).Value
                Start.AGFiles(i).Tag.Comment = row.Cells(7).Value
                ' The track and total tracks columns are joined into the single track value by
                ' BuildTrackString.
                Start.AGFiles(i).Tag.Track = BuildTrackString(row.Cells(8).Value, row.Cells(9).Value)
            End If
            i += 1
        Next row

        Dim WorkerThread As System.Threading.Thread = Nothing
        ' Each of the four processing states maps to its own AudioGeniesBoss method.
        Select Case WhichProcess
            Case Start.AudioGenieSate.ReadingTags
                WorkerThread = New System.Threading.Thread(AddressOf AudioGeniesBoss.AGReadTags)
            Case Start.AudioGenieSate.SavingTags
                WorkerThread = New System.Threading.Thread(AddressOf AudioGeniesBoss.AGSaveTags)
            Case Start.AudioGenieSate.ReplacingTags
                WorkerThread = New System.Threading.Thread(AddressOf AudioGeniesBoss.AGReplaceTags)
            Case Start.AudioGenieSate.RemovingTags
                WorkerThread = New System.Threading.Thread(AddressOf AudioGeniesBoss.AGRemoveTags)
        End Select
        ' IsBackground lets the process end without waiting for this thread; the lowest priority
        ' leaves the UI thread ahead of it.
        WorkerThread.Priority = Threading.ThreadPriority.Lowest
        WorkerThread.IsBackground = True
        ' There is no join. Timer1_Tick learns of the end only through Start.AGState.
        WorkerThread.Start()

    End Sub

    ''' <summary>
    ''' Polls the shared state on the UI thread, as the renamer's Timer1_Tick does. A finished state
    ''' writes the results back to the rows once and goes back to Idle.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The "00000000" format pads to eight digits, so 42 shows as 00000042.
        Dim Processed As String = "Files processed: " & Format(Start.AGWorkingWithFileNumb, "00000000") & "      Total Files: " & Format(Start.AGTotalNumbOfFiles, "00000000")
        ' Finished states get one last progress update too, so the final count is shown before the
        ' state goes back to Idle below.
        Select Case Start.AGState
            Case Start.AudioGenieSate.ReadingTags, Start.AudioGenieSate.ReadingFinished
                UpdateProgress("Reading ...", Processed)
            Case Start.AudioGenieSate.SavingTags, Start.AudioGenieSate.SavingFinished
                UpdateProgress("Saving ...", Processed)
            Case Start.AudioGenieSate.ReplacingTags, Start.AudioGenieSate.ReplacingFinished
                UpdateProgress("Replacing ...", Processed)
            Case Start.AudioGenieSate.RemovingTags, Start.AudioGenieSate.RemovingFinished
                UpdateProgress("Removing ...", Processed)
            Case Start.AudioGenieSate.AddingFilesToEditor, Start.AudioGenieSate.AddingFilesToEditorFinished
                ' Adding files reports AddFiles' own counters instead of the per-file counts.
                UpdateProgress("Adding files ...", "Files added: " & Format(AddFiles.FilesAddedEditor, "00000000") & "      Files searched: " & Format(AddFiles.FilesSearchedEditor, "00000000"))
        End Select

        Select Case Start.AGState
            Case Start.AudioGenieSate.ReadingFinished, Start.AudioGenieSate.SavingFinished, Start.AudioGenieSate.ReplacingFinished, _
                 Start.AudioGenieSate.RemovingFinished, Start.AudioGenieSate.AddingFilesToEditorFinished

                ' Only a read brings tag values back. Save, replace and remove just mark rows, and
                ' a finished add writes nothing back here.
                If Start.AGState = Start.AudioGenieSate.ReadingFinished Then
                    AfterReading()
                    Legend.SelectTab(0)
                ElseIf Start.AGState <> Start.AudioGenieSate.AddingFilesToEditorFinished Then
                    AfterSaving()
                    Legend.SelectTab(2)
                End If
                ' Setting Idle right after the write-back makes this branch run once per run,
                ' since the next tick no longer sees a finished state.
                Start.AGState = Start.AudioGenieSate.Idle

                Label_Status.Text = "Idle!"
                ChangeButtonState(True, Buttons.AllButtons, False)
        End Select

        ' Stop is enabled only while busy and not already cancelling, so after a click it greys
        ' out from the next tick until the next run.
        StopButton.Enabled = Start.AGState <> Start.AudioGenieSate.Idle And Start.Canceller = False

        ' The cursor is restored only if it is still the busy one that StartProcessing set.
        If Start.AGState = Start.AudioGenieSate.Idle AndAlso Me.Cursor = Cursors.AppStarting Then Me.Cursor = Cursors.Default
    End Sub

    Private Sub UpdateProgress(StatusText As String, CountsText As String)
        ' The maximum is set before the value, because a ProgressBar rejects a value above its
        ' maximum.
        ProgressBar_Status.Maximum = Start.AGTotalNumbOfFiles
        ProgressBar_Status.Value = Start.AGWorkingWithFileNumb

        ' While a cancel is pending the label shows Cancelling instead of the stage text.
        Label_Status.Text = IIf(Start.Canceller, "Cancelling ...", StatusText)
        ' The tick count difference is in milliseconds, which MilliSecsToTime turns into text.
        Label_Status2.Text = CountsText & "      Time Elapsed: " & GlobalThings.MilliSecsToTime(My.Computer.Clock.TickCount - Start.AGStartingTime)
        ' Refresh repaints the status strip at once instead of on the next paint.
        ToolStrip_Status.Refresh()
    End Sub

    ''' <summary>
    ''' Writes the tags read into each row. The state cell is written last, so it overrides the
    ''' USER mark that the tag cells' changes set.
    ''' </summary>
    Public Sub AfterReading()
        For Each aFile As Start.FullFileInfo In Start.AGFiles
            ' Cancelled is checked before NoErrors, so a cancelled file is marked CANCEL whatever
            ' its error flag.
            If aFile.Cancelled Then
                MarkRow(aFile.GridIndex, "CANCEL", PictureBox_USER)
            ElseIf aFile.NoErrors Then
                Lista(2, aFile.GridIndex).Value = aFile.Tag.Artist
                Lista(3, aFile.GridIndex).Value = aFile.Tag.Title
                Lista(4, aFile.GridIndex).Value = aFile.Tag.Album
                Lista(5, aFile.GridIndex).Value = aFile.Tag.Year
                Lista(6, aFile.GridIndex).Value = aFile.Tag.Genre
                Lista(7, aFile.GridIndex).Value = aFile.Tag.Comment
                ' The single track value is split back into the track and total tracks columns.
                Lista(8, aFile.GridIndex).Value = ExtractTrack(aFile.Tag.Track)
                Lista(9, aFile.GridIndex).Value = ExtractTotalTracks(aFile.Tag.Track)
                ' A missing artist or title counts as no tag even if other fields were read; a
                ' file with only an album shows NOTAG.
                If aFile.Tag.Artist = "" Or aFile.Tag.Title = "" Then
                    MarkRow(aFile.GridIndex, "NOTAG", PictureBox_NOTAG)
                Else
                    MarkRow(aFile.GridIndex, "READOK", PictureBox_READOK)
                End If
            Else
                ' A file that failed to read also shows NOTAG, with its tag cells left as they
                ' were.
                MarkRow(aFile.GridIndex, "NOTAG", PictureBox_NOTAG)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Marks each row saved, replaced or removed SAVEOK, or ERROR where the file failed.
    ''' </summary>
    Public Sub AfterSaving()
        ' Same order as in AfterReading: cancelled first, then success, then error.
        For Each aFile As Start.FullFileInfo In Start.AGFiles
            If aFile.Cancelled Then
                MarkRow(aFile.GridIndex, "CANCEL", PictureBox_USER)
            ElseIf aFile.NoErrors Then
                MarkRow(aFile.GridIndex, "SAVEOK", PictureBox_SAVEOK)
            Else
                MarkRow(aFile.GridIndex, "ERROR", PictureBox_ERROR)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The state cell takes its colour from the legend's picture box, so grid and legend match.
    ''' </summary>
    Private Sub MarkRow(ByVal GridIndex As Integer, ByVal StateText As String, ByVal LegendBox As PictureBox)
        ' Writing column 0 does not set the USER mark, since Lista_CellValueChanged ignores column
        ' 0.
        Lista(0, GridIndex).Style.BackColor = LegendBox.BackColor
        Lista(0, GridIndex).Value = StateText
    End Sub

    Private Sub StopButton_Click(sender As Object, e As EventArgs) Handles StopButton.Click
        ' Only the flag is set. UpdateProgress shows Cancelling and Timer1_Tick disables Stop on
        ' its next tick.
        Start.Canceller = True
    End Sub

#End Region

#Region "Context & Clipboard Menu"

    Private Sub Lista_KeyDown(sender As Object, e As KeyEventArgs) Handles Lista.KeyDown
        ' Shortcuts do nothing while the grid is disabled during a run, so no edit or paste lands
        ' in rows being processed.
        If Lista.Enabled = True Then
            If (e.KeyCode = Keys.C) And (e.Control = True) Then GlobalThings.CopyFromGrid(Lista)
            If (e.KeyCode = Keys.V) And (e.Control = True) Then GlobalThings.PasteToGrid(Lista)
            If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then ListEmptySelected(Lista)
        End If
    End Sub

    Private Sub Lista_MouseDown(sender As Object, e As MouseEventArgs) Handles Lista.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The folder item needs exactly one selected row, because its click handler reads
            ' SelectedRows(0).
            OpenSourceFolderToolStripMenuItem.Enabled = (Lista.SelectedRows.Count = 1)
            ListaMenu.Show(sender, e.X, e.Y)
        End If
    End Sub

    Private Sub OpenSourceFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenSourceFolderToolStripMenuItem.Click
        ' Uses the same folder and file name columns, 10 and 1, as StartProcessing.
        Dim SelectedFile As String = System.IO.Path.Combine(Lista.SelectedRows(0).Cells(10).Value, Lista.SelectedRows(0).Cells(1).Value)
        ' explorer /select opens the folder with the file highlighted.
        Shell("explorer /select, """ & SelectedFile & """", AppWinStyle.NormalFocus)
    End Sub

    Private Sub Menu_Help_Manual_Click(sender As Object, e As EventArgs) Handles Menu_Help_Manual.Click
        GlobalThings.OpenManual()
    End Sub

    Private Sub EmptySelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmptySelectedToolStripMenuItem.Click
        ListEmptySelected(Lista)
    End Sub
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        GlobalThings.CopyFromGrid(Lista)
    End Sub
    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        GlobalThings.PasteToGrid(Lista)
    End Sub

#End Region

#Region "Selection Tools"

    Private Sub AllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllToolStripMenuItem.Click
        Lista.SelectAll()
    End Sub
    Private Sub ClearSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearSelectionToolStripMenuItem.Click
        Lista.ClearSelection()
    End Sub
    Private Sub ClearAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearAllToolStripMenuItem.Click
        Lista.Rows.Clear()
    End Sub
    Private Sub InvertSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InvertSelectionToolStripMenuItem.Click
        ' Each row's selection flips, so selected rows become unselected and the rest selected.
        For Each CurrentRow As DataGridViewRow In Lista.Rows
            CurrentRow.Selected = Not CurrentRow.Selected
        Next
    End Sub
    Private Sub ClearSelectionToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ClearSelectionToolStripMenuItem1.Click
        For Each CurrentRow As DataGridViewRow In Lista.SelectedRows
            Lista.Rows.Remove(CurrentRow)
        Next
        ListEmptySelected(Lista)
    End Sub

    ''' <summary>
    ''' Each of these items passes a state text as it appears in column 0; MarkRow writes READOK,
    ''' NOTAG, SAVEOK, ERROR and CANCEL.
    ''' </summary>
    Private Sub READOKToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles READOKToolStripMenuItem.Click
        SelectTheseRows(Lista, "READOK")
    End Sub
    Private Sub NOTAGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NOTAGToolStripMenuItem.Click
        SelectTheseRows(Lista, "NOTAG")
    End Sub
    Private Sub SYNOKToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SYNOKToolStripMenuItem.Click
        SelectTheseRows(Lista, "SYNOK")
    End Sub
    Private Sub SYNERRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SYNERRToolStripMenuItem.Click
        SelectTheseRows(Lista, "SYNERR")
    End Sub
    Private Sub FOUNDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FOUNDToolStripMenuItem.Click
        SelectTheseRows(Lista, "FOUND")
    End Sub
    Private Sub NOFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NOFToolStripMenuItem.Click
        SelectTheseRows(Lista, "NOF")
    End Sub
    Private Sub SAVEOKToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SAVEOKToolStripMenuItem.Click
        SelectTheseRows(Lista, "SAVEOK")
    End Sub
    Private Sub ERRORToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ERRORToolStripMenuItem.Click
        SelectTheseRows(Lista, "ERROR")
    End Sub
    Private Sub EMPTYToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EMPTYToolStripMenuItem.Click
        SelectTheseRows(Lista, "EMPTY")
    End Sub

#End Region

#Region "Grid and settings"

    Private Sub Lista_DragDrop(sender As Object, e As DragEventArgs) Handles Lista.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' FileDrop data holds the dropped paths, which go to AddFiles with the editor as
            ' target.
            Dim DroppedItems() As Object = e.Data.GetData(DataFormats.FileDrop)
            Call New AddFiles().AddItems(DroppedItems, Lista, AddFiles.Target.Editor)
        End If
    End Sub
    Private Sub Lista_DragEnter(sender As Object, e As DragEventArgs) Handles Lista.DragEnter
        'See if the data includes a list of files. If so, let the user drop them...
        If e.Data.GetDataPresent(DataFormats.FileDrop) And Button_AddFiles.Enabled Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub Lista_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Lista.CellValueChanged
        ' A changed cell other than the state marks its row as altered by the user.
        If e.ColumnIndex > 0 Then
            Try
                Lista.Rows(e.RowIndex).Cells(0).Style.BackColor = PictureBox_USER.BackColor
                Lista.Rows(e.RowIndex).Cells(0).Value = "USER"
            Catch
            End Try
        End If
    End Sub
    Private Sub Lista_EnabledChanged(sender As Object, e As EventArgs) Handles Lista.EnabledChanged
        ' Growing and then shrinking by one pixel forces a repaint after re-enabling.
        If Lista.Enabled Then
            Lista.Size = New Size(Lista.Size.Width + 1, Lista.Size.Height + 1)
            Lista.Size = New Size(Lista.Size.Width - 1, Lista.Size.Height - 1)
        End If
    End Sub
    Private Sub TextBox_FilenameSyntax_TextChanged(sender As Object, e As EventArgs) Handles TextBox_FilenameSyntax.TextChanged
        ' The label describes the filename syntax in words and is updated on every change to the
        ' text.
        Label_FilenameSyntax.Text = FilenameSyntaxInWords(TextBox_FilenameSyntax.Text)
    End Sub
    Private Sub TextBox_AcceptedFileTypes_TextChanged(sender As Object, e As EventArgs) Handles TextBox_AcceptedFileTypes.TextChanged
        ' Shared AddFiles fields hold these settings, so AddItems reads the editor's current
        ' values.
        AddFiles.FormEditorTextBox_AcceptedFileTypes = TextBox_AcceptedFileTypes.Text
    End Sub
    Private Sub CheckBox_RestrictFileTypes_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_RestrictFileTypes.CheckedChanged
        AddFiles.FormEditorCheckBox_RestrictFileTypes = CheckBox_RestrictFileTypes.Checked
    End Sub

#End Region

#Region "Form State"

    Private Sub FormEditor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' As in the renamer, the form is only hidden, keeping its list and settings; the program
        ' ends once both windows are hidden.
        Start.SaveSizes(Start.WhichForm.FormEditor)
        ' Cancelling the close keeps the form object alive, so My.Forms hands back the same
        ' instance with its rows.
        e.Cancel = True
        Me.Hide()
        ' The editor is recorded as not last, and then CheckIfUserExits decides whether the
        ' program should end.
        Start.LastFormOpenWasFormRenamer = False
        Start.CheckIfUserExits()
    End Sub
    Private Sub FormEditor_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Closing Start, the launcher, ends nothing while a work window is open.
        If Not FormRenamer.Visible() Then Start.Close()
    End Sub
    Private Sub FormEditor_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Resize and LocationChanged also fire while the form is being set up.
        If FormHasLoaded Then My.Forms.Start.UpdateWindowState(Start.WhichForm.FormEditor)
    End Sub
    Private Sub FormEditor_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        If FormHasLoaded Then My.Forms.Start.UpdateWindowState(Start.WhichForm.FormEditor)
    End Sub
    Private Sub FormEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape works like Stop; the Stop button greys out on the next tick.
        If e.KeyCode = Keys.Escape Then Start.Canceller = True
    End Sub

#End Region

End Class
