' Runs the renamer grid's batch work and its grid and menu handlers. StartProcessing copies the
' chosen rows of Lista into the shared Start.AGFiles array, locks the UI and starts a low-priority
' background thread for either previewing or renaming. Timer1_Tick runs on the UI thread and polls
' the shared Start.AGState to refresh progress. When it sees a finished state it writes the
' per-file results back into the grid through AfterPreviewing or AfterRenaming, then resets the
' state to Idle and unlocks the UI. Stopping is cooperative: the stop button and Escape only set
' Start.Canceller, which this file reads to change the status label and the stop button.
Partial Public Class FormRenamer
    Inherits System.Windows.Forms.Form

#Region "commons"

    ' Declarations


#End Region

#Region " Form Stuff "

#End Region

#Region "Context & Clipboard Menu"
    ''' <summary>
    ''' Writes the same clipboard text into every selected cell that is not read-only. The exception
    ''' is caught per cell, so a cell that rejects the value does not stop the remaining cells from
    ''' being filled.
    ''' </summary>
    Private Sub ListPaste()
        Dim cell As DataGridViewCell
        Dim ex As Exception
        For Each cell In Lista.SelectedCells
            Try
                If Not cell.ReadOnly Then
                    cell.Value = My.Computer.Clipboard.GetText()
                End If
            Catch ex
                'do nothing
            End Try
        Next
    End Sub
    Private Sub Lista_KeyDown(sender As Object, e As KeyEventArgs) Handles Lista.KeyDown

        ' The shortcuts act only while the grid is enabled. StartProcessing disables it for a run
        ' and Timer1_Tick enables it again, so the rows captured for the worker cannot be edited
        ' while the worker is running.
        If Lista.Enabled = True Then
            If (e.KeyCode = Keys.C) And (e.Control = True) Then
                GlobalThings.CopyFromGrid(Lista)
            End If
            If (e.KeyCode = Keys.V) And (e.Control = True) Then
                GlobalThings.PasteToGrid(Lista)
            End If
            ' Delete and Backspace empty the selected cells rather than removing rows, the same as
            ' the Empty Selected menu item.
            If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
                ListEmptySelected(Lista)
            End If
        End If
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
    Private Sub ClearSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearSelectionToolStripMenuItem.Click
        Lista.ClearSelection()
    End Sub
    Private Sub AllToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles AllToolStripMenuItem.Click
        Lista.SelectAll()
    End Sub
#End Region

#Region "Form State"
    Private Sub FormRenamer_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The FormHasLoaded guard stops resize and move events that fire before loading has
        ' finished from being reported as the saved window state.
        If FormHasLoaded Then
            My.Forms.Start.UpdateWindowState(Start.WhichForm.FormRenamer)
        End If
    End Sub
    Private Sub FormRenamer_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        If FormHasLoaded Then
            My.Forms.Start.UpdateWindowState(Start.WhichForm.FormRenamer)
        End If
    End Sub
#End Region

#Region "commons Processing"

    Private Sub StartProcessing(WhichProcess As Start.AudioGenieSate)
        Dim i As Int32 = 0
        Dim row As DataGridViewRow

        ' In selection mode there must be at least one selected row; otherwise the grid only needs
        ' to have rows. Either way, the method returns before any state is changed if there is
        ' nothing to process.
        If CheckBox_CaseSelection.Checked Then
            If Lista.SelectedRows.Count <= 0 Then
                Exit Sub
            End If
        Else
            If Lista.Rows.Count <= 0 Then
                Exit Sub
            End If
        End If

        ' The AppStarting cursor stays in place until Timer1_Tick sees the Idle state and restores
        ' the default cursor.
        If Me.Cursor <> Cursors.AppStarting Then Me.Cursor = Cursors.AppStarting

        ' Clears any cancel request left from an earlier run, so the new run does not stop as soon
        ' as it starts.
        Start.Canceller = False
        ' Buttons and grid stay disabled until Timer1_Tick handles a finished state and turns them
        ' back on.
        ChangeButtonState(False, Buttons.AllButtons, False)
        Lista.Enabled = False

        'set progressbar and other things
        Start.AGStartingTime = My.Computer.Clock.TickCount
        ' The tick count taken just above is the base for the elapsed time that UpdateProgress and
        ' UpdateAddProgress show.
        ProgressBar_Status.Value = 0


        If CheckBox_CaseSelection.Checked Then
            Start.AGTotalNumbOfFiles = Lista.Rows.GetRowCount(DataGridViewElementStates.Selected)
            ProgressBar_Status.Maximum = Start.AGTotalNumbOfFiles

            ' The array upper bound is count minus one, and i moves forward once per row. For
            ' example, 3 selected rows give ReDim AGFiles(2), filled at indexes 0, 1 and 2.
            ReDim Start.AGFiles(Start.AGTotalNumbOfFiles - 1)

            ' SelectedRows may not come back in grid order, so each entry stores row.Index as
            ' GridIndex. The after-run handlers use it to put each result back on the right row.
            For Each row In Lista.SelectedRows
                ' Column layout: 1 is the folder, 2 the current name and 3 the current extension.
                ' Name and extension are joined directly, so the extension cell holds its own
                ' separator, e.g. "C:\Music" with "song" and ".mp3" gives "C:\Music\song.mp3".
                Start.AGFiles(i).FullFilePath = System.IO.Path.Combine(row.Cells(1).Value, row.Cells(2).Value & row.Cells(3).Value)
                ' Columns 4 and 5 hold the proposed new name and extension, normally filled by
                ' AfterPreviewing.
                Start.AGFiles(i).FullFilePathNewForRenaming = System.IO.Path.Combine(row.Cells(1).Value, row.Cells(4).Value & row.Cells(5).Value)
                Start.AGFiles(i).GridIndex = row.Index
                If WhichProcess = Start.AudioGenieSate.RenamingFilenames Then
                    ' A new name that is empty or only whitespace sets NoNewNameForRenaming. These
                    ' rename-only fields are filled just for the rename run.
                    If Trim(row.Cells(4).Value) = "" Then Start.AGFiles(i).NoNewNameForRenaming = True Else Start.AGFiles(i).NoNewNameForRenaming = False
                    Start.AGFiles(i).NewFilenameWithExtension = row.Cells(4).Value & row.Cells(5).Value
                End If
                i += 1
            Next row
        Else
            ' Whole-grid mode sizes the array and the progress bar from the count of visible rows.
            Start.AGTotalNumbOfFiles = Lista.Rows.GetRowCount(DataGridViewElementStates.Visible)
            ProgressBar_Status.Maximum = Start.AGTotalNumbOfFiles

            ReDim Start.AGFiles(Start.AGTotalNumbOfFiles - 1)

            For Each row In Lista.Rows
                Start.AGFiles(i).FullFilePath = System.IO.Path.Combine(row.Cells(1).Value, row.Cells(2).Value & row.Cells(3).Value)
                Start.AGFiles(i).FullFilePathNewForRenaming = System.IO.Path.Combine(row.Cells(1).Value, row.Cells(4).Value & row.Cells(5).Value)
                Start.AGFiles(i).GridIndex = row.Index
                If WhichProcess = Start.AudioGenieSate.RenamingFilenames Then
                    If Trim(row.Cells(4).Value) = "" Then Start.AGFiles(i).NoNewNameForRenaming = True Else Start.AGFiles(i).NoNewNameForRenaming = False
                    Start.AGFiles(i).NewFilenameWithExtension = row.Cells(4).Value & row.Cells(5).Value
                End If
                i += 1
            Next row
        End If


        Dim WorkerThread As System.Threading.Thread = Nothing
        ' Only preview and rename have a worker here. Both entry points are AudioGeniesBoss
        ' methods that read the AGFiles array filled above.
        Select Case WhichProcess
            Case Start.AudioGenieSate.PreviewingFilenames
                WorkerThread = New System.Threading.Thread(AddressOf AudioGeniesBoss.AGPreviewFilenames)
            Case Start.AudioGenieSate.RenamingFilenames
                WorkerThread = New System.Threading.Thread(AddressOf AudioGeniesBoss.AGRenameFilenames)
        End Select
        ' Lowest priority keeps the UI thread responsive. As a background thread it does not keep
        ' the process alive when the application exits.
        WorkerThread.Priority = Threading.ThreadPriority.Lowest
        WorkerThread.IsBackground = True
        WorkerThread.Start()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Select Case Start.AGState

            ' Both the running and the finished state refresh the progress display. This way the
            ' final counts appear on the same tick on which the results are applied below.
            Case Start.AudioGenieSate.PreviewingFilenames
                UpdateProgress("Previewing ...")
            Case Start.AudioGenieSate.PreviewingFilenamesFinished
                UpdateProgress("Previewing ...")

            Case Start.AudioGenieSate.RenamingFilenames
                UpdateProgress("Renaming ...")
            Case Start.AudioGenieSate.RenamingFilenamesFinished
                UpdateProgress("Renaming ...")

            ' Adding files to the editor has no display on this form; adding files to the renamer
            ' uses the add-specific progress text.
            Case Start.AudioGenieSate.AddingFilesToEditor
            Case Start.AudioGenieSate.AddingFilesToEditorFinished

            Case Start.AudioGenieSate.AddingFilesToRenamer
                UpdateAddProgress("Adding files ...")
            Case Start.AudioGenieSate.AddingFilesToRenamerFinished
                UpdateAddProgress("Adding files ...")


            Case Start.AudioGenieSate.Idle
        End Select

        ' This block runs only on a finished state. Because it sets the state back to Idle, the
        ' results are applied exactly once per run, even though the timer keeps ticking.
        If Start.AGState = Start.AudioGenieSate.PreviewingFilenamesFinished _
            Or Start.AGState = Start.AudioGenieSate.RenamingFilenamesFinished _
            Or Start.AGState = Start.AudioGenieSate.AddingFilesToRenamerFinished Then

            Select Case Start.AGState
                Case Start.AudioGenieSate.PreviewingFilenamesFinished
                    AfterPreviewing()
                    ' After a preview the first legend tab is shown; after a rename the second one
                    ' is.
                    Legend.SelectTab(0)
                Case Start.AudioGenieSate.RenamingFilenamesFinished
                    AfterRenaming()
                    Legend.SelectTab(1)
                Case Start.AudioGenieSate.AddingFilesToRenamerFinished
                Case Start.AudioGenieSate.AddingFilesToEditorFinished
                Case Start.AudioGenieSate.PreviewingFilenames, Start.AudioGenieSate.AddingFilesToEditor, Start.AudioGenieSate.RenamingFilenames, Start.AudioGenieSate.AddingFilesToRenamer
            End Select
            Start.AGState = Start.AudioGenieSate.Idle

            Label_Status.Text = "Idle!"
            Lista.Enabled = True

            ChangeButtonState(True, Buttons.AllButtons, False)
        End If

        ' The stop button is offered only while a job is running and no cancel has been requested
        ' yet. Once Canceller is set, the button greys out even though the worker may still be
        ' finishing.
        If Start.AGState <> Start.AudioGenieSate.Idle And Start.Canceller = False Then
            StopButton.Enabled = True
        Else
            StopButton.Enabled = False
        End If

        ' Restores the cursor set by StartProcessing once the state is back to Idle.
        If Start.AGState = Start.AudioGenieSate.Idle AndAlso Me.Cursor = Cursors.AppStarting Then Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Walks every entry of AGFiles and writes into the grid row found by GridIndex. Column 0 gets
    ''' a status word plus the matching legend colour, taken from a PictureBox background. Column 4
    ''' gets the proposed name and column 5 the proposed extension.
    ''' </summary>
    Public Sub AfterPreviewing()
        'handle preview results
        Dim aFile As Start.FullFileInfo
        Dim NewFilenameWithExtension As String
        Dim FilenameWithPath As String
        Dim Extension As String = ""
        Dim FilePlusTitleNew As String

        Dim TagFixWanted As Boolean

        ' Cancelled files get only the CANCEL status; their proposed name and extension columns
        ' are left as they were.
        For Each aFile In Start.AGFiles

            If aFile.Cancelled Then
                Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_USER.BackColor
                Lista(0, aFile.GridIndex).Value = "CANCEL"
            Else
                If aFile.NoErrors Then
                    'ok, set the extension
                    NewFilenameWithExtension = ""
                    ' The extension choice follows the radio buttons. For example, ".MP3" with
                    ' lower case selected becomes ".mp3". If none of the four buttons is checked,
                    ' column 5 becomes an empty string.
                    Extension = CStr(Lista.Item(3, aFile.GridIndex).Value)
                    If RadioButton_LCase.Checked Then NewFilenameWithExtension = LCase(Extension)
                    If RadioButton_UCase.Checked Then NewFilenameWithExtension = UCase(Extension)
                    If RadioButton_Custom.Checked Then NewFilenameWithExtension = TextBox_CustomFileExtension.Text
                    If RadioButton_NoChange.Checked Then NewFilenameWithExtension = Extension
                    Lista.Item(5, aFile.GridIndex).Value = NewFilenameWithExtension

                    'ok, set the filename
                    FilenameWithPath = ""
                    ' The current name from column 2 is the baseline. Each result below is
                    ' compared with it to tell an unchanged name (OK...) from one that would
                    ' change.
                    FilePlusTitleNew = CStr(Lista.Item(2, aFile.GridIndex).Value)

                    ' Force fix skips the tag-based name entirely. The current name goes through
                    ' FixFilename, then ReplaceCharacters, then RemoveUnAllowedCharacters. OKFIX
                    ' means the chain left the name unchanged; FIX means it would be renamed.
                    If CheckBox_ForceFix.Checked Then
                        'we want a fixed filename with title only
                        FilenameWithPath = GlobalThings.RemoveUnAllowedCharacters(ReplaceCharacters(FixFilename(FilePlusTitleNew)))

                        If FilePlusTitleNew = FilenameWithPath Then
                            Lista.Item(4, aFile.GridIndex).Value = FilenameWithPath
                            Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_OKFIX.BackColor
                            Lista.Item(0, aFile.GridIndex).Value = "OKFIX"


                        Else
                            Lista.Item(4, aFile.GridIndex).Value = FilenameWithPath
                            Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_FIX.BackColor
                            Lista.Item(0, aFile.GridIndex).Value = "FIX"
                        End If
                    Else
                        ' TagFixWanted is reset for each file because the variable lives across
                        ' loop iterations. It is read after BuildID3Filename, which receives it
                        ' together with the current name plus extension and the folder from column
                        ' 1.
                        TagFixWanted = False
                        'Ok, try tagfilename only
                        FilenameWithPath = GlobalThings.RemoveUnAllowedCharacters(ReplaceCharacters(BuildID3Filename(FilePlusTitleNew & Lista.Item(3, aFile.GridIndex).Value, CStr(Lista.Item(1, aFile.GridIndex).Value), TagFixWanted)))

                        ' OKTAG means the tag-based name equals the current name; TAG means a
                        ' tag-based rename is proposed.
                        If FilePlusTitleNew = FilenameWithPath Then
                            Lista.Item(4, aFile.GridIndex).Value = FilenameWithPath
                            Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_OKTAG.BackColor
                            Lista.Item(0, aFile.GridIndex).Value = "OKTAG"
                        Else
                            Lista.Item(4, aFile.GridIndex).Value = FilenameWithPath
                            Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_TAG.BackColor
                            Lista.Item(0, aFile.GridIndex).Value = "TAG"
                        End If


                        ' When TagFixWanted is set and auto fix is on, the fixed name replaces the
                        ' tag result and the status becomes OKFIX or FIX. Without auto fix, the
                        ' tag-based name stays in column 4 and the status becomes WANTING.
                        If TagFixWanted Then
                            'ok we do want fixing
                            If CheckBox_AutoFix.Checked Then
                                'quick fix
                                FilenameWithPath = GlobalThings.RemoveUnAllowedCharacters(ReplaceCharacters(FixFilename(FilePlusTitleNew)))
                                Lista.Item(4, aFile.GridIndex).Value = FilenameWithPath

                                If FilePlusTitleNew = FilenameWithPath Then
                                    Lista.Item(4, aFile.GridIndex).Value = FilenameWithPath
                                    Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_OKFIX.BackColor
                                    Lista.Item(0, aFile.GridIndex).Value = "OKFIX"
                                Else
                                    Lista.Item(4, aFile.GridIndex).Value = FilenameWithPath
                                    Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_FIX.BackColor
                                    Lista.Item(0, aFile.GridIndex).Value = "FIX"
                                End If
                            Else
                                'Just warn
                                Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_WANTING.BackColor
                                Lista.Item(0, aFile.GridIndex).Value = "WANTING"
                            End If
                        End If
                    End If
                Else
                    'error
                    Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_ERROR.BackColor
                    ' An error from the worker leaves columns 4 and 5 as they were and only marks
                    ' the status.
                    Lista.Item(0, aFile.GridIndex).Value = "ERROR"
                End If
            End If
        Next
    End Sub
    Public Sub UpdateProgress(StatusText As String)
        ' Maximum is assigned before Value because a ProgressBar throws if Value goes above
        ' Maximum. Reassigning both on each tick also follows any change the worker makes to the
        ' totals.
        ProgressBar_Status.Maximum = Start.AGTotalNumbOfFiles
        ProgressBar_Status.Value = Start.AGWorkingWithFileNumb

        ' The status text switches to "Cancelling ..." as soon as Canceller is set, whichever
        ' operation is running.
        Label_Status.Text = IIf(Start.Canceller, "Cancelling ...", StatusText)
        ' Counts are zero-padded to eight digits, so 42 is shown as "00000042". Elapsed time is
        ' the current tick count minus the start tick recorded in StartProcessing.
        Label_Status2.Text = "Files processed: " & Format(Start.AGWorkingWithFileNumb, "00000000") & "      Total Files: " & Format(Start.AGTotalNumbOfFiles, "00000000") & "      Time Elapsed: " & GlobalThings.MilliSecsToTime(My.Computer.Clock.TickCount - Start.AGStartingTime)
        ToolStrip_Status.Refresh()
    End Sub
    ''' <summary>
    ''' Uses the same progress bar as UpdateProgress, but the second label shows the added and
    ''' searched counters kept by AddFiles instead of the processed count.
    ''' </summary>
    Public Sub UpdateAddProgress(StatusText As String)
        ProgressBar_Status.Maximum = Start.AGTotalNumbOfFiles
        ProgressBar_Status.Value = Start.AGWorkingWithFileNumb

        Label_Status.Text = IIf(Start.Canceller, "Cancelling ...", StatusText)
        Label_Status2.Text = "Files added: " & Format(AddFiles.FilesAddedRenamer, "00000000") & "      Files searched: " & Format(AddFiles.FilesSearchedRenamer, "00000000") & "      Time Elapsed: " & GlobalThings.MilliSecsToTime(My.Computer.Clock.TickCount - Start.AGStartingTime)
        ToolStrip_Status.Refresh()
    End Sub

    ''' <summary>
    ''' Applies rename results to the grid. Entries with NoErrors false get no status change here,
    ''' unlike in AfterPreviewing, so their column 0 keeps its earlier value.
    ''' </summary>
    Public Sub AfterRenaming()

        Dim aFile As Start.FullFileInfo

        For Each aFile In Start.AGFiles
            If aFile.Cancelled Then
                Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_USER.BackColor
                Lista(0, aFile.GridIndex).Value = "CANCEL"
            Else
                If aFile.NoErrors Then
                    'ok, set the filename
                    Select Case aFile.ResultForRenaming
                        ' EMPTY, ERRORR and EXISTS only change the status cell, so the row keeps
                        ' its old name and extension.
                        Case Start.RenameResult.EMPTY
                            Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_EMPTY.BackColor
                            Lista(0, aFile.GridIndex).Value = "EMPTY"

                        Case Start.RenameResult.ERRORR
                            Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_ERROR.BackColor
                            Lista(0, aFile.GridIndex).Value = "ERROR"

                        Case Start.RenameResult.EXISTS
                            Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_EXISTS.BackColor
                            Lista(0, aFile.GridIndex).Value = "EXISTS"

                        Case Start.RenameResult.RENAMED
                            ' After a successful rename, the new name and extension are copied
                            ' into the current-name columns. A later run then builds FullFilePath
                            ' from the file's new name on disk.
                            Lista(2, aFile.GridIndex).Value = Lista(4, aFile.GridIndex).Value
                            Lista(3, aFile.GridIndex).Value = Lista(5, aFile.GridIndex).Value

                            Lista(0, aFile.GridIndex).Style.BackColor = Me.PictureBox_RENAMED.BackColor
                            Lista(0, aFile.GridIndex).Value = "RENAMED"
                    End Select
                End If
            End If
        Next

    End Sub

    Private Sub StopButton_Click(sender As Object, e As EventArgs) Handles StopButton.Click
        ' Only raises the shared flag. Timer1_Tick then disables the button and shows "Cancelling
        ' ..." on its next tick.
        Start.Canceller = True
    End Sub
#End Region

#Region "Open Folder"
    Private Sub Lista_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Lista.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Open source folder is enabled only when exactly one row is selected, because its
            ' click handler reads SelectedRows(0).
            If Lista.SelectedRows.Count = 1 Then
                OpenSourceFolderToolStripMenuItem.Enabled = True
            Else
                OpenSourceFolderToolStripMenuItem.Enabled = False
            End If
            ListaMenu.Show(sender, e.X, e.Y)
        End If
    End Sub

    Private Sub OpenSourceFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenSourceFolderToolStripMenuItem.Click
        Dim SelectedFile As String = System.IO.Path.Combine(Lista.SelectedRows(0).Cells(1).Value, Lista.SelectedRows(0).Cells(2).Value) & Lista.SelectedRows(0).Cells(3).Value
        ' Explorer's /select switch opens the containing folder with the file highlighted. The
        ' path is quoted so that spaces in it are kept.
        Shell("explorer /select, """ & SelectedFile & """", AppWinStyle.NormalFocus)
    End Sub
#End Region

#Region "Hotkeys"
    Private Sub FormRenamer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape has the same effect as the stop button; it only sets the shared cancel flag.
        If e.KeyCode = Keys.Escape Then Start.Canceller = True
    End Sub
#End Region


End Class
