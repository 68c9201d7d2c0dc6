' Drives the renamer window: its menu and button events, drag and drop into the grid Lista, the
' per-row steps that propose and apply new names, and the tools that select rows by status. Each
' grid row keeps a status word in cell 0, the folder in cell 1, the current name and extension in
' cells 2 and 3, and the proposed name and extension in cells 4 and 5. SetNewName fills cells 4
' and 5 from either the cleanup options or the tag-based syntax, and RenameRivi renames on disk
' from cells 2-3 to 4-5. Both write a status word and colour into cell 0 and advance the shared
' progress bar and status line. The status-selection menu items select rows by those same words.
' The shared Canceller and Working flags are set up by StartCancelThread and polled by a
' background thread that watches the Ctrl key.
Imports System.IO
Imports System.Threading

Partial Public Class FormRenamer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared across all instances. Set to True once Ctrl is seen while Working is True, and
    ''' cleared in this file only at the start of StartCancelThread.
    ''' </summary>
    Public Shared Canceller As Boolean = False
    ''' <summary>
    ''' Keeps the MonitorCancellation loop running. StartCancelThread sets it True, and the loop
    ''' ends only once it is False again.
    ''' </summary>
    Public Shared Working As Boolean = False

#Region "Form things"

    ''' <summary>
    ''' Window sizes are restored before settings are loaded. FormHasLoaded is raised only after
    ''' both have been applied.
    ''' </summary>
    Private Sub FormRenamer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Start.LoadSizes(Start.WhichForm.FormRenamer)

        Start.LoadSettings(False, Start.WhichForm.FormRenamer, False)

        FormHasLoaded = True

    End Sub

    Private Sub Menu_File_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_File_Exit.Click

        Close()

    End Sub
    Private Sub Menu_Settings_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_Settings_Save.Click

        Start.SaveSettings(Start.WhichForm.FormRenamer)

    End Sub
    Private Sub Menu_Settings_Load_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_Settings_Load.Click

        ' Differs from the call in FormRenamer_Load only in its last argument.
        Start.LoadSettings(False, Start.WhichForm.FormRenamer, True)

    End Sub
    Private Sub Menu_Settings_Default_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_Settings_Default.Click

        ' Differs from the Load menu call only in its first argument.
        Start.LoadSettings(True, Start.WhichForm.FormRenamer, True)

    End Sub

    Private Sub Menu_SwitchTo_TagEditor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_SwitchTo_TagEditor.Click

        SwitchToTagEditor(SwitchMode.SwitchOnly)

    End Sub
    Private Sub Menu_SwitchTo_TagEditor_AndCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_SwitchTo_TagEditor_AndCopy.Click

        SwitchToTagEditor(SwitchMode.SwitchAndCopy)

    End Sub
    Private Sub Menu_SwitchTo_TagEditor_AndMove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_SwitchTo_TagEditor_AndMove.Click

        SwitchToTagEditor(SwitchMode.SwitchAndMove)

    End Sub

    Private Sub Menu_Help_About_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu_Help_About.Click

        AboutBox.ShowDialog(Me)

    End Sub

    Private Sub Button_AddFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AddFiles.Click

        ShowAddFileDialog(Lista, AddFiles.Target.Renamer)

    End Sub
    Private Sub Button_AddFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AddFolder.Click

        ShowAddFolderDialog(Lista, AddFiles.Target.Renamer)

    End Sub
    Private Sub Button_AddExclusively_Click(ByVal sender As Object, ByVal e As EventArgs)


    End Sub

    Private Sub Button_StepPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_StepPreview.Click

        ' The Preview and Rename buttons differ only in the state value passed to StartProcessing.
        StartProcessing(Start.AudioGenieSate.PreviewingFilenames)

    End Sub
    Private Sub Button_StepRename_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_StepRename.Click

        StartProcessing(Start.AudioGenieSate.RenamingFilenames)

    End Sub

#End Region


    ''' <summary>
    ''' Polls continuously rather than waiting on an event. Once Ctrl has been seen, Canceller stays
    ''' True for the rest of the run, because this loop never sets it back to False.
    ''' </summary>
    Private Sub MonitorCancellation()

        Do While Working

            If My.Computer.Keyboard.CtrlKeyDown Then

                Canceller = True

            End If

            Application.DoEvents()

        Loop

    End Sub
    ''' <summary>
    ''' Canceller is cleared before Working is raised, so a cancel left over from an earlier run is
    ''' not seen by the new one.
    ''' </summary>
    Private Sub StartCancelThread()

        Canceller = False
        Working = True

        Dim KeyMonitor As New System.Threading.Thread(AddressOf MonitorCancellation)

        KeyMonitor.Priority = ThreadPriority.Normal
        ' As a background thread, the monitor does not keep the process alive if the program exits
        ' while Working is still True.
        KeyMonitor.IsBackground = True

        KeyMonitor.Start()

    End Sub

    '< Renamer things >
    Private Function FixFilename(ByVal OldFilename As String) As String

        'Modifies the new filename according to settings in UI

        FixFilename = OldFilename

        ' Each enabled step receives the previous step's output, in this fixed order. For example,
        ' RemoveGroupTag works on text that has already been capitalised when both boxes are
        ' checked.
        If CheckBox_Filename_Replace.Checked Then FixFilename = ReplaceUnderlineCharacter(FixFilename)

        If CheckBox_Filename_RemoveSpace.Checked Then FixFilename = RemoveExtraSpaceCharacters(FixFilename)

        If CheckBox_Filename_AddSpace.Checked Then FixFilename = AddSpacesAround(FixFilename)

        If CheckBox_Filename_Capitalize.Checked Then FixFilename = Capitalize(FixFilename)

        If CheckBox_Filename_RemoveTrack.Checked Then FixFilename = RemoveTracknumberFromStart(FixFilename)

        ' The maximum length is passed as the raw text of the box, not as a number.
        If CheckBox_Filename_RemoveGroup.Checked Then FixFilename = RemoveGroupTag(FixFilename, TextBox_MaxGroupTagLength.Text)

    End Function
    ''' <summary>
    ''' Walks the syntax text one character at a time, copying literal characters and replacing each
    ''' two-character %n code with a tag field or a placeholder. Wanting is ByRef and is only ever
    ''' set to True here, so callers must reset it first. For example, syntax "%7 - %1" with track 3
    ''' and an empty artist gives "03 - No Artist" with Wanting True.
    ''' </summary>
    Private Function BuildID3Filename(ByVal Filename As String, ByVal Folder As String, ByRef Wanting As Boolean) As String

        'Return: Wanting     is true if something is wanting from the id3tag

        'Builds the new filename only according to ID3 tags and the syntax settings
        'But does NOT change the name itself and leaves the decision for Renaming to the other function

        BuildID3Filename = ""

        Dim FullFilePath As String = Path.Combine(Folder, Filename)

        ' This call must come before the loop reads any AUDIO* property for this file.
        Start.AG.AUDIOAnalyzeFile(FullFilePath)

        Dim NewName As String = TextBox_FilenameSyntax.Text()
        Dim StepCounter As Integer
        Dim CurrentChar As String
        Dim TempInt As Integer

        ' Mid is 1-based, so the counter runs from 1 to the full length.
        For StepCounter = 1 To NewName.Length

            CurrentChar = Mid(NewName, StepCounter, 1)

            ' Only the single character after % is read as the code, so "%10" becomes field 1
            ' followed by a literal "0". A code with no Case, such as "%9", drops both characters
            ' from the result.
            If CurrentChar = "%" Then

                ' Val of an empty or non-numeric character gives 0, which matches no case below.
                ' The codes 1-8 must stay in step with the label text built in
                ' GlobalThings.FilenameSyntaxInWords.
                Select Case CInt(Val(Mid(NewName, StepCounter + 1, 1)))

                    Case 1 'Author
                        If Start.AG.AUDIOArtist = "" Then
                            BuildID3Filename += "No Artist"
                            Wanting = True
                        Else
                            BuildID3Filename += Start.AG.AUDIOArtist
                        End If
                    Case 2 'Title
                        If Start.AG.AUDIOTitle = "" Then
                            BuildID3Filename += "No Song Title"
                            Wanting = True
                        Else
                            BuildID3Filename += Start.AG.AUDIOTitle
                        End If
                    Case 3 'Album
                        If Start.AG.AUDIOAlbum = "" Then
                            BuildID3Filename += "No Album"
                            Wanting = True
                        Else
                            BuildID3Filename += Start.AG.AUDIOAlbum
                        End If
                    Case 4 'Year
                        If Start.AG.AUDIOYear = "" Then
                            BuildID3Filename += "No Year"
                            Wanting = True
                        Else
                            BuildID3Filename += Start.AG.AUDIOYear
                        End If
                    Case 5 'Genre
                        If Start.AG.AUDIOGenre = "" Then
                            BuildID3Filename += "No Genre"
                            Wanting = True
                        Else
                            BuildID3Filename += Start.AG.AUDIOGenre
                        End If
                    Case 6 'Comment
                        If Start.AG.AUDIOComment = "" Then
                            BuildID3Filename += "No Comments"
                            Wanting = True
                        Else
                            BuildID3Filename += Start.AG.AUDIOComment
                        End If
                    Case 7 'Track
                        ' Val turns a missing or non-numeric track into 0, so that case is written
                        ' as "00" and counts as wanting.
                        TempInt = CInt(Val(ExtractTrack(Start.AG.AUDIOTrack)))
                        If TempInt = 0 Then
                            BuildID3Filename += "00"
                            Wanting = True
                        Else
                            ' The "00" format pads to at least two digits: 7 becomes "07", while
                            ' 123 stays "123".
                            BuildID3Filename += Format(TempInt, "00")
                        End If
                    Case 8 'Total Tracks
                        TempInt = CInt(Val(ExtractTotalTracks(Start.AG.AUDIOTrack)))
                        If TempInt = 0 Then
                            BuildID3Filename += "00"
                            Wanting = True
                        Else
                            BuildID3Filename += Format(TempInt, "00")
                        End If


                End Select

                ' Skips the code digit. Together with the loop's own step, the counter moves past
                ' both characters of %n. A % in the last position simply ends the loop.
                StepCounter += 1

            Else

                ' Literal characters, including separators like " - ", are copied unchanged.
                BuildID3Filename += CurrentChar

            End If

        Next

    End Function
    Private Function ReplaceCharacters(ByRef FileName As String) As String

        ' Only passes the name and this form's identity on to the shared replacement routine.
        ReplaceCharacters = GlobalThings.ReplaceStrings(FileName, Start.WhichForm.FormRenamer)

    End Function
    ''' <summary>
    ''' Lista is always enabled or disabled, whatever group is named. AllButtons covers the add
    ''' group, the main group and every other option control.
    ''' </summary>
    Public Sub ChangeButtonState(ByVal Enabled As Boolean, ByVal Buttons As Buttons, Optional ByVal DontRecall As Boolean = False)

        Lista.Enabled = Enabled

        'Add Buttons
        If Buttons = Buttons.AllButtons Or Buttons = Buttons.AddButtons Then
            Button_AddFiles.Enabled = Enabled
            Button_AddFolder.Enabled = Enabled
        End If

        'Main Buttons
        If Buttons = Buttons.AllButtons Or Buttons = Buttons.MainButtons Then
            Button_StepPreview.Enabled = Enabled
            Button_StepRename.Enabled = Enabled
            TextBox_AcceptedFileTypes.Enabled = Enabled
            CheckBox_RestrictFileTypes.Enabled = Enabled
            Menu_SwitchTo_TagEditor_AndMove.Enabled = Enabled
            Menu_SwitchTo_TagEditor_AndCopy.Enabled = Enabled
        End If

        'Other Buttons
        If Buttons = Buttons.AllButtons Then
            CheckBox_CaseSelection.Enabled = Enabled
            TextBox_FilenameSyntax.Enabled = Enabled
            RadioButton_UCase.Enabled = Enabled
            RadioButton_LCase.Enabled = Enabled
            RadioButton_Custom.Enabled = Enabled
            RadioButton_NoChange.Enabled = Enabled
            TextBox_CustomFileExtension.Enabled = Enabled
            CheckBox_ForceFix.Enabled = Enabled
            CheckBox_AutoFix.Enabled = Enabled
            CheckBox_Filename_RemoveTrack.Enabled = Enabled
            CheckBox_Filename_RemoveGroup.Enabled = Enabled
            TextBox_MaxGroupTagLength.Enabled = Enabled
            CheckBox_Filename_Capitalize.Enabled = Enabled
            CheckBox_Filename_Replace.Enabled = Enabled
            CheckBox_Filename_RemoveSpace.Enabled = Enabled
            CheckBox_Filename_AddSpace.Enabled = Enabled
            TextBox_Replacements.Enabled = Enabled
            TextBox_Delimeter.Enabled = Enabled
            CheckBox_UseWildcards.Enabled = Enabled
            Menu_Settings_Save.Enabled = Enabled
            Menu_Settings_Load.Enabled = Enabled
            Menu_Settings_Default.Enabled = Enabled
            Menu_SwitchTo_TagEditor.Enabled = Enabled
            Menu_Help_About.Enabled = Enabled
        End If

        'Reflect the Buttons State to Tag Editor Too
        If DontRecall = False Then FormEditor.ChangeButtonState(Enabled, Buttons, False)

    End Sub

    Private Sub RenameRivi(ByRef Rivi As DataGridViewRow)

        'Renames the file and updates its info back in the datagrid.

        Dim OldName As String = Path.Combine(CStr(Rivi.Cells(1).Value), CStr(Rivi.Cells(2).Value & Rivi.Cells(3).Value))
        Dim NewName As String = Path.Combine(CStr(Rivi.Cells(1).Value), CStr(Rivi.Cells(4).Value & Rivi.Cells(5).Value))

        Dim MyFI As New FileInfo(OldName)

        ' Checks run in order. A missing or read-only source gives ERROR. An existing target that
        ' differs from the source in more than letter case gives EXISTS. A blank proposed name
        ' gives EMPTY. Only if all three pass is a rename attempted.
        If ((MyFI.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly) Or Not File.Exists(OldName) Then

            'If file can't be found or is read only
            'Then it can't be renamed

            Rivi.Cells(0).Style.BackColor = PictureBox_ERROR.BackColor
            Rivi.Cells(0).Value = "ERROR"

        ElseIf (File.Exists(NewName) And Not (UCase(NewName) = UCase(OldName))) Then

            'If new file already exists then the file needs no renaming 
            'and shall not be renamed.

            Rivi.Cells(0).Style.BackColor = PictureBox_EXISTS.BackColor
            Rivi.Cells(0).Value = "EXISTS"

        Else

            ' Only the name part in cell 4 is checked, so a name of spaces alone also counts as
            ' EMPTY.
            If Trim(CStr(Rivi.Cells(4).Value)) = "" Then

                Rivi.Cells(0).Style.BackColor = PictureBox_EMPTY.BackColor
                Rivi.Cells(0).Value = "EMPTY"

                ' Returning here skips the progress bar and status line update at the end of this
                ' method.
                Exit Sub

            End If

            Try

                ' Any exception from the rename ends up as ERROR in the Catch below.
                FileSystem.Rename(OldName, NewName)

                '( File was renamed
                'and new file exists
                'and old file no longer exists )
                '     or (windows updates case)   

                If (File.Exists(NewName) And Not File.Exists(OldName)) Or ((UCase(NewName) = UCase(OldName)) And File.Exists(NewName)) Then

                    ' The current-name cells take the new values, so a later pass starts from the
                    ' name now on disk. These cells are written before cell 0, so the final status
                    ' overwrites the USER mark that Lista_CellValueChanged sets for them.
                    Rivi.Cells(2).Value = Rivi.Cells(4).Value
                    Rivi.Cells(3).Value = Rivi.Cells(5).Value

                    Rivi.Cells(0).Style.BackColor = PictureBox_RENAMED.BackColor
                    Rivi.Cells(0).Value = "RENAMED"

                Else

                    Rivi.Cells(0).Style.BackColor = PictureBox_ERROR.BackColor
                    Rivi.Cells(0).Value = "ERROR"

                End If

            Catch ex As Exception

                Rivi.Cells(0).Style.BackColor = PictureBox_ERROR.BackColor
                Rivi.Cells(0).Value = "ERROR"

            End Try

        End If

        ProgressBar_Status.Value += 1
        ' The counts are zero-padded to eight digits, so 42 shows as "00000042". The elapsed time
        ' is measured from StartingTime using the tick count.
        Label_Status2.Text = "Files processed: " & Format(ProgressBar_Status.Value, "00000000") & "      Total Files: " & Format(ProgressBar_Status.Maximum, "00000000") & "      Time Elapsed: " & MilliSecsToTime(My.Computer.Clock.TickCount - StartingTime)
        ToolStrip_Status.Refresh()

    End Sub
    ''' <summary>
    ''' Writes the new extension first, then the proposed name, and the status last. The final
    ''' status therefore replaces the USER mark raised by the earlier cell writes.
    ''' </summary>
    Private Sub SetNewName(ByRef Rivi As DataGridViewRow)

        'Constructs the new filename and updates the filename in the datagrid

        Dim ExtensionCase As String = ""
        Dim FileExtension As String = Rivi.Cells(3).Value
        Dim NewFileName As String
        Dim Wanting As Boolean

        'Set the desired extension case
        If RadioButton_LCase.Checked Then ExtensionCase = LCase(FileExtension)
        If RadioButton_UCase.Checked Then ExtensionCase = UCase(FileExtension)
        If RadioButton_Custom.Checked Then ExtensionCase = TextBox_CustomFileExtension.Text
        ' If no extension option is checked, ExtensionCase stays "" and cell 5 is cleared.
        If RadioButton_NoChange.Checked Then ExtensionCase = FileExtension

        Rivi.Cells(5).Value = ExtensionCase
        NewFileName = ""

        ' Cell 2 holds the name without its extension, and cells 4 and 5 keep the same split.
        Dim OldFileName As String = Rivi.Cells(2).Value

        'This is the full filename without the extension
        If CheckBox_ForceFix.Checked Then

            ' Every branch runs the same chain: the proposed name, then ReplaceCharacters, then
            ' RemoveUnAllowedCharacters last. Fix and tag results are therefore filtered alike.
            NewFileName = RemoveUnAllowedCharacters(ReplaceCharacters(FixFilename(OldFileName)))

            ' Only the name part is compared, so a change in extension case alone still gives
            ' OKFIX or OKTAG.
            If OldFileName = NewFileName Then

                Rivi.Cells(4).Value = NewFileName

                Rivi.Cells(0).Style.BackColor = PictureBox_OKFIX.BackColor
                Rivi.Cells(0).Value = "OKFIX"

            Else

                Rivi.Cells(4).Value = NewFileName

                Rivi.Cells(0).Style.BackColor = PictureBox_FIX.BackColor
                Rivi.Cells(0).Value = "FIX"

            End If

        Else

            'Use TAG while setting Wanting to false.
            Wanting = False

            ' The tag source receives the current name plus the original extension from cell 3,
            ' not the new one, so it works on the file as it exists on disk.
            NewFileName = RemoveUnAllowedCharacters(ReplaceCharacters(BuildID3Filename(OldFileName & Rivi.Cells(3).Value, Rivi.Cells(1).Value, Wanting)))

            If OldFileName = NewFileName Then

                Rivi.Cells(4).Value = NewFileName

                Rivi.Cells(0).Style.BackColor = PictureBox_OKTAG.BackColor
                Rivi.Cells(0).Value = "OKTAG"

            Else

                Rivi.Cells(4).Value = NewFileName

                Rivi.Cells(0).Style.BackColor = PictureBox_TAG.BackColor
                Rivi.Cells(0).Value = "TAG"

            End If

            ' A missing tag field overrides the TAG or OKTAG result. With AutoFix, the tag-built
            ' name is replaced by the cleanup result. Without it, the tag-built name with
            ' placeholders such as "No Artist" stays in cell 4 and the row is marked WANTING.
            If Wanting = True Then

                If CheckBox_AutoFix.Checked Then

                    NewFileName = RemoveUnAllowedCharacters(ReplaceCharacters(FixFilename(OldFileName)))
                    Rivi.Cells(4).Value = NewFileName

                    If OldFileName = NewFileName Then

                        Rivi.Cells(4).Value = NewFileName

                        Rivi.Cells(0).Style.BackColor = PictureBox_OKFIX.BackColor
                        Rivi.Cells(0).Value = "OKFIX"

                    Else

                        Rivi.Cells(4).Value = NewFileName

                        Rivi.Cells(0).Style.BackColor = PictureBox_FIX.BackColor
                        Rivi.Cells(0).Value = "FIX"

                    End If

                Else

                    Rivi.Cells(0).Style.BackColor = PictureBox_WANTING.BackColor
                    Rivi.Cells(0).Value = "WANTING"

                End If

            End If

        End If

        ProgressBar_Status.Value += 1
        Label_Status2.Text = "Files processed: " & Format(ProgressBar_Status.Value, "00000000") & "      Total Files: " & Format(ProgressBar_Status.Maximum, "00000000") & "      Time Elapsed: " & MilliSecsToTime(My.Computer.Clock.TickCount - StartingTime)
        ToolStrip_Status.Refresh()

    End Sub

    'Other
    Private Sub SwitchToTagEditor(ByVal SwitchMode As SwitchMode)

        ' With no rows selected, every mode only brings the editor forward and sends no files.
        If Lista.SelectedRows.Count = 0 Or SwitchMode = SwitchMode.SwitchOnly Then

            'If not files selected at all or SwitchMode is set to switch only
            'Then show tag editor not sending any files to it
            FormEditor.Show()
            FormEditor.Select()

        Else

            'If files are selected then send those files to tag editor.
            'And if SwitchMode is set to Move then remove those files from Renamer.

            'Convert selected rows list to an array
            Dim CurrentRow As DataGridViewRow
            ' Counts the rows handled so far and sets the array's size on each pass.
            Dim TempInt As Integer = 0
            Dim FileList() As Object = Nothing
            Dim CurrentFilename As String
            For Each CurrentRow In Lista.SelectedRows

                TempInt += 1

                ' The path is built from the current-name cells 1-3, not from the proposed name.
                CurrentFilename = Path.Combine(CStr(CurrentRow.Cells(1).Value), CStr(CurrentRow.Cells(2).Value & CurrentRow.Cells(3).Value))

                ' The upper bound is the count less one, so after n rows the array has n slots.
                ' For example, three rows fill indexes 0-2.
                ReDim Preserve FileList(TempInt - 1)

                FileList(TempInt - 1) = CurrentFilename

                'If SwitchMode is set to Move then remove the entry from renamer
                If SwitchMode = SwitchMode.SwitchAndMove Then

                    Lista.Rows.Remove(CurrentRow)

                End If

            Next

            'Show form editor
            FormEditor.Show()
            ' The editor is shown before files are added to its grid.
            FormEditor.Select()

            'Then send files to form editor
            Dim NewFileList As New AddFiles()
            NewFileList.AddItems(FileList, FormEditor.Lista, AddFiles.Target.Editor)

        End If

    End Sub

#Region "Renamer specific"
    Private Sub Lista_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Lista.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Handle the drop, convert the data into a list of file paths (strings) ...
            Dim DroppedItems() As Object = e.Data.GetData(DataFormats.FileDrop)

            Dim NewFileList As New AddFiles

            NewFileList.AddItems(DroppedItems, Lista, AddFiles.Target.Renamer)

        End If

    End Sub
    Private Sub Lista_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles Lista.DragEnter

        'See if the data includes a list of files. If so, let the user drop them...
        If e.Data.GetDataPresent(DataFormats.FileDrop) And Button_AddFiles.Enabled Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub
    Private Sub Lista_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Lista.CellValueChanged

        'When a cell value in Form Renamer Datagridview changes,
        'Set the state to user modified.

        If e.ColumnIndex > 0 Then

            Try

                Lista.Rows(e.RowIndex).Cells(0).Style.BackColor = PictureBox_USER.BackColor
                Lista.Rows(e.RowIndex).Cells(0).Value = "USER"

            Catch

            End Try

        End If

    End Sub
    Private Sub FormRenamer_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        'Instead of really closing the form, we save its size and hide it
        '& set LastFormOpenWasFormRenamer to TRUE and then this form will open
        'when the user presses the appropriate button

        Start.SaveSizes(Start.WhichForm.FormRenamer)

        ' Cancelling the close keeps this form instance alive, so it can be shown again with its
        ' rows intact.
        e.Cancel = True
        Me.Hide()
        Start.LastFormOpenWasFormRenamer = True
        Start.CheckIfUserExits()

    End Sub
    Private Sub TextBox_FilenameSyntax_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_FilenameSyntax.TextChanged

        'This updates the label of the Filename Syntax TextBox to let the user know in plain language what is currently selected.

        Label_FilenameSyntax.Text = FilenameSyntaxInWords(TextBox_FilenameSyntax.Text)

    End Sub
    Private Sub FormRenamer_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate

        'Close the whole program if this form loses focus and Form Editor isn't visible

        If Not FormEditor.Visible() Then

            Start.Close()

        End If

    End Sub
    Private Sub TextBox_AcceptedFileTypes_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_AcceptedFileTypes.TextChanged

        'This updates AddFile's FormRenamerTextBox_AcceptedFileTypes value
        AddFiles.FormRenamerTextBox_AcceptedFileTypes = TextBox_AcceptedFileTypes.Text

    End Sub
    Private Sub CheckBox_RestrictFileTypes_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox_RestrictFileTypes.CheckedChanged

        ' Mirrors the restriction flag the same way as the accepted types text.
        AddFiles.FormRenamerCheckBox_RestrictFileTypes = CheckBox_RestrictFileTypes.Checked

    End Sub
#End Region

#Region "Selection Tools"
    Private Sub ClearAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearAllToolStripMenuItem.Click

        ' Removes every row together with its status, not just the selection.
        Lista.Rows.Clear()

    End Sub
    Private Sub InvertSelectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InvertSelectionToolStripMenuItem.Click

        'Inverts the selection of the items.
        Dim CurrentRow As DataGridViewRow

        ' Flips each row on its own, so the rows selected afterwards are exactly those that were
        ' not selected before.
        For Each CurrentRow In Lista.Rows

            If CurrentRow.Selected Then
                CurrentRow.Selected = False
            Else
                CurrentRow.Selected = True
            End If

        Next

    End Sub
    Private Sub AllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)

        Lista.SelectAll()

    End Sub
    Private Sub OKTAGToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKTAGToolStripMenuItem.Click

        ' These status words must match the values written into cell 0 by SetNewName, RenameRivi
        ' and Lista_CellValueChanged.
        SelectTheseRows(Lista, "OKTAG")

    End Sub
    Private Sub TAGToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TAGToolStripMenuItem.Click

        SelectTheseRows(Lista, "TAG")

    End Sub
    Private Sub OKFIXToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKFIXToolStripMenuItem.Click

        SelectTheseRows(Lista, "OKFIX")

    End Sub
    Private Sub FIXToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FIXToolStripMenuItem.Click

        SelectTheseRows(Lista, "FIX")

    End Sub
    Private Sub WANTINGToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WANTINGToolStripMenuItem.Click

        SelectTheseRows(Lista, "WANTING")

    End Sub
    Private Sub RENAMEDToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RENAMEDToolStripMenuItem1.Click

        SelectTheseRows(Lista, "RENAMED")

    End Sub
    Private Sub EXISTSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EXISTSToolStripMenuItem.Click

        SelectTheseRows(Lista, "EXISTS")

    End Sub
    Private Sub ERRORToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ERRORToolStripMenuItem.Click

        SelectTheseRows(Lista, "ERROR")

    End Sub
    Private Sub EMPTYToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EMPTYToolStripMenuItem.Click

        SelectTheseRows(Lista, "EMPTY")

    End Sub

    Private Sub Lista_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Lista.EnabledChanged

        'Redraw the datagridview too
        If Lista.Enabled Then
            ' Growing by one pixel and shrinking back forces the grid to lay out and redraw once
            ' it is enabled again.
            Lista.Size = New Size(Lista.Size.Width + 1, Lista.Size.Height + 1)
            Lista.Size = New Size(Lista.Size.Width - 1, Lista.Size.Height - 1)
        End If

    End Sub
    Private Sub ClearSelectionToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearSelectionToolStripMenuItem1.Click

        Dim CurrentRow As DataGridViewRow

        ' Removes the selected rows from the grid rather than only deselecting them.
        ' ListEmptySelected runs after the removal.
        For Each CurrentRow In Lista.SelectedRows

            Lista.Rows.Remove(CurrentRow)

        Next

        ListEmptySelected(Lista)

    End Sub

#End Region

    Private Sub ClearSelectionToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As EventArgs)

        Lista.ClearSelection()

    End Sub
    Private Sub ListCopy()

        ' Copies the value of the first selected cell. Any failure, such as no cell being
        ' selected, is ignored and leaves the clipboard unchanged.
        Try
            My.Computer.Clipboard.SetText(CStr(Lista.SelectedCells(0).Value))
        Catch ex As Exception

        End Try

    End Sub

End Class
