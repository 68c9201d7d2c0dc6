#Region "Imports"

Imports System.IO

#End Region

Partial Public Class FormEditor
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ' TRUE IF THE PROGRAM IS CURRENTLY WORKING/PROCESSING. USED BY THE MAIN MODULE
    Public Shared Working As Boolean = False

#End Region

#Region "Handles"

    '
    Private Sub FormEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load sizes
        Start.LoadSizes(Start.WhichForm.FormEditor)

        ' Load settings
        Start.LoadSettings(False, Start.WhichForm.FormEditor, False)

        ' SET "FORMHASLOADED" TO TRUE LATER ON, BECAUSE THIS WAY THE UI UPDATES ITSELF IMMEDIATELY (SPLITCONTAINER1_SPLITTERMOVED, ETC.)
        FormHasLoaded = True

    End Sub

    '
    Private Sub Menu_File_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_File_Exit.Click

        ' Close form
        Me.Close()

    End Sub

    '
    Private Sub Menu_Settings_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Settings_Save.Click
        Start.SaveSettings(Start.WhichForm.FormEditor)
    End Sub

    '
    Private Sub Menu_Settings_Load_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Settings_Load.Click
        Start.LoadSettings(False, Start.WhichForm.FormEditor, True)
    End Sub

    '
    Private Sub Menu_Settings_Default_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Settings_Default.Click
        Start.LoadSettings(True, Start.WhichForm.FormEditor, True)
    End Sub

    '
    Private Sub Menu_SwitchTo_FileRenamer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_SwitchTo_FileRenamer.Click

        ' Switch, do not move
        SwitchToRenamer(SwitchMode.SwitchOnly)

    End Sub

    '
    Private Sub Menu_SwitchTo_FileRenamer_AndMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_SwitchTo_FileRenamer_AndMove.Click

        ' Switch, move
        SwitchToRenamer(SwitchMode.SwitchAndMove)

    End Sub

    '
    Private Sub Menu_SwitchTo_FileRenamer_AndCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_SwitchTo_FileRenamer_AndCopy.Click

        ' Switch, copy
        SwitchToRenamer(SwitchMode.SwitchAndCopy)

    End Sub

    '
    Private Sub Menu_Help_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Help_About.Click

        ' View the "about" box
        AboutBox.ShowDialog(Me)

    End Sub

    '
    Private Sub Button_AddFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_AddFiles.Click

        ' SHOW THE DIALOG FOR REGULAR FILES
        ' [WHICH GRID ON THE UI TO ADD FILES TO] [MAIN GRID ON THE EDITOR FORM]
        ShowAddFileDialog(Lista, AddFiles.Target.Editor)

    End Sub

    '
    Private Sub Button_AddFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_AddFolder.Click

        ' SHOW FOLDER DIALOG AND FILL GRID
        ' [WHICH GRID ON THE UI TO ADD FILES TO] [MAIN GRID ON THE EDITOR FORM]
        ShowAddFolderDialog(Lista, AddFiles.Target.Editor)

    End Sub

    '
    Private Sub Button_ReadTags_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_ReadTags.Click
        StartProcessing(Start.AudioGenieSate.ReadingTags)
    End Sub

    '
    Private Sub Button_SaveTags_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_SaveTags.Click
        StartProcessing(Start.AudioGenieSate.SavingTags)
    End Sub

    '
    Private Sub Button_ReplaceTags_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_ReplaceTags.Click
        StartProcessing(Start.AudioGenieSate.ReplacingTags)
    End Sub

    '
    Private Sub Button_RemoveTags_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_RemoveTags.Click
        StartProcessing(Start.AudioGenieSate.RemovingTags)
    End Sub

    '
    Private Sub Button_Preview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Preview.Click

        ' EXIT IF THERE'S A FILENAME SYNTAX ERROR
        If Label_FilenameSyntax.Text = "Syntax error!" Then
            ' This matches the label's exact text, so the check depends on the wording set for a
            ' syntax error.
            MsgBox("Please correct the filename syntax!")
            TabControl1.SelectTab(1)
            TextBox_FilenameSyntax.Focus()
            TextBox_FilenameSyntax.SelectAll()
            Exit Sub
        End If

        ' DISABLE THE BUTTONS AND LET'S GO!
        ChangeButtonState(False, Buttons.AllButtons)
        ProgressBar_Status.Value = 0

        Dim Rivi As DataGridViewRow

        ' IF "CASE SELECTION" IS CHECKED, THEN ONLY SEARCH THE SELECTED FILES FROM THE GRID (IF ANY)
        If CheckBox_CaseSelection.Checked Then

            ' SET PROGRESSBAR MAXIMUM VALUE
            ProgressBar_Status.Maximum = Lista.Rows.GetRowCount(DataGridViewElementStates.Selected)

            ' DO GET TAG FROM NAME
            For Each Rivi In Lista.SelectedRows
                GetTagFromName(Rivi)
            Next

        Else ' OTHERWISE SEARCH EVERYTHING

            ' SET PROGRESSBAR MAXIMUM VALUE
            ProgressBar_Status.Maximum = Lista.Rows.GetRowCount(DataGridViewElementStates.Visible)

            ' DO GET TAG FROM NAME
            For Each Rivi In Lista.Rows
                GetTagFromName(Rivi)
            Next

        End If

        ' THE JOB IS DONE!
        ProgressBar_Status.Value = 0
        ' Working is Shared, so every instance and the main module see it cleared.
        Working = False

        ' FOCUS TAB
        Legend.SelectTab(1)

        ' ENABLE BUTTONS
        ChangeButtonState(True, Buttons.AllButtons)

    End Sub

    '
    Private Sub Button_Search_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Search.Click

        ' DISABLE THE BUTTONS AND LET'S GO!
        ChangeButtonState(False, Buttons.AllButtons)
        ProgressBar_Status.Value = 0

        Dim Rivi As DataGridViewRow

        ' IF "CASE SELECTION" IS CHECKED, THEN ONLY SEARCH THE SELECTED FILES FROM THE GRID (IF ANY)
        If CheckBox_CaseSelection.Checked Then

            ' SET PROGRESSBAR MAXIMUM VALUE
            ProgressBar_Status.Maximum = Lista.Rows.GetRowCount(DataGridViewElementStates.Selected)

            ' CHECK TAGS
            For Each Rivi In Lista.SelectedRows
                SearchIllegal(Rivi)
            Next

        Else ' OTHERWISE SEARCH EVERYTHING

            ' SET PROGRESSBAR MAXIMUM VALUE
            ProgressBar_Status.Maximum = Lista.Rows.GetRowCount(DataGridViewElementStates.Visible)

            ' CHECK TAGS
            For Each Rivi In Lista.Rows
                SearchIllegal(Rivi)
            Next

        End If

        ' THE JOB IS DONE!
        ProgressBar_Status.Value = 0
        Working = False

        ' FOCUS SEARCH TAB
        Legend.SelectTab(3)

        ' ENABLE BUTTONS
        ChangeButtonState(True, Buttons.AllButtons)

    End Sub

    '
    Private Sub Button_Replace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Replace.Click

        ' DISABLE THE BUTTONS AND START
        ChangeButtonState(False, Buttons.AllButtons)
        ProgressBar_Status.Value = 0

        ' SET PROGRESSBAR MAXIMUM VALUE
        ProgressBar_Status.Maximum = Lista.SelectedCells.Count

        Dim celli As DataGridViewCell

        ' DO REPLACE
        For Each celli In Lista.SelectedCells
            ' Only tag cells 2 to 9 are replaced. The status, file name and folder cells are left
            ' alone.
            If celli.ColumnIndex >= 2 And celli.ColumnIndex <= 9 Then
                celli.Value = ReplaceStrings(celli.Value, Start.WhichForm.FormEditor)
                ' Maximum counts every selected cell, so the bar stops short when non-tag cells
                ' are selected.
                ProgressBar_Status.Value += 1
            End If
        Next

        ' THE JOB IS DONE
        ProgressBar_Status.Value = 0
        Working = False

        ' FOCUS TAB
        Legend.SelectTab(3)

        ' ENABLE BUTTONS
        ChangeButtonState(True, Buttons.AllButtons)

    End Sub

#End Region

#Region "Private Functions"

    ' CONTROLS ENABLING/DISABLING BUTTONS
    Public Sub ChangeButtonState(ByVal Enabled As Boolean, _
                                 ByVal Buttons As Buttons, _
                                 Optional ByVal DontRecall As Boolean = False)

        ' LIST
        Lista.Enabled = Enabled

        ' ADD BUTTONS
        If Buttons = JalreZo.Buttons.AllButtons Or _
           Buttons = JalreZo.Buttons.AddButtons Then

            ' Lista is toggled for every group. The same change is mirrored on the renamer form
            ' with DontRecall set, so that call does not come back here.
            Button_AddFiles.Enabled = Enabled
            Button_AddFolder.Enabled = Enabled

        End If

        ' MAIN BUTTONS
        If Buttons = JalreZo.Buttons.AllButtons Or _
           Buttons = JalreZo.Buttons.MainButtons Then

            Button_ReadTags.Enabled = Enabled
            Button_SaveTags.Enabled = Enabled
            Button_RemoveTags.Enabled = Enabled
            Button_ReplaceTags.Enabled = Enabled
            Button_Search.Enabled = Enabled
            Button_Preview.Enabled = Enabled

            TextBox_AcceptedFileTypes.Enabled = Enabled
            CheckBox_RestrictFileTypes.Enabled = Enabled

            ' Switching with move or copy sits in the main group. Plain switching below is only
            ' toggled with AllButtons, so it stays usable while only the main group is off.
            Menu_SwitchTo_FileRenamer_AndMove.Enabled = Enabled
            Menu_SwitchTo_FileRenamer_AndCopy.Enabled = Enabled
            Button_Replace.Enabled = Enabled

        End If

        ' ALL BUTTONS
        If Buttons = JalreZo.Buttons.AllButtons Then

            CheckBox_CaseSelection.Enabled = Enabled
            TextBox_FilenameSyntax.Enabled = Enabled
            CheckBox_ClearOtherFields.Enabled = Enabled
            TextBox_StringToSearch.Enabled = Enabled
            TextBox_Delimeter.Enabled = Enabled
            Menu_Settings_Save.Enabled = Enabled
            Menu_Settings_Load.Enabled = Enabled
            Menu_Settings_Default.Enabled = Enabled
            Menu_SwitchTo_FileRenamer.Enabled = Enabled
            Menu_Help_About.Enabled = Enabled
            TextBox_Replacements.Enabled = Enabled
            TextBox_DelimeterReplace.Enabled = Enabled
            CheckBox_UseWildcards.Enabled = Enabled

        End If

        ' CHANGE OTHER FORM TOO
        If Not DontRecall Then FormRenamer.ChangeButtonState(Enabled, Buttons, True)

    End Sub

    ' READ TAGS
    Private Sub ReadTags(ByRef Rivi As DataGridViewRow)

        ' TRY
        Try

            ' ANALYZE THIS FILE
            Start.AG.AUDIOAnalyzeFile(System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value))

            ' SET CELLS
            Rivi.Cells(2).Value = Start.AG.AUDIOArtist
            Rivi.Cells(3).Value = Start.AG.AUDIOTitle
            Rivi.Cells(4).Value = Start.AG.AUDIOAlbum
            Rivi.Cells(5).Value = Start.AG.AUDIOYear
            Rivi.Cells(6).Value = Start.AG.AUDIOGenre
            Rivi.Cells(7).Value = Start.AG.AUDIOComment
            ' Track and total tracks both come from the one AUDIOTrack value.
            Rivi.Cells(8).Value = ExtractTrack(Start.AG.AUDIOTrack)
            Rivi.Cells(9).Value = ExtractTotalTracks(Start.AG.AUDIOTrack)

            ' GIVE APPROPRIATE TAG STATUS
            If Start.AG.AUDIOArtist = "" Or Start.AG.AUDIOTitle = "" Then
                ' NOTAG
                Rivi.Cells(0).Style.BackColor = PictureBox_NOTAG.BackColor
                ' A file counts as NOTAG when artist or title is empty, even if other tags were
                ' read.
                Rivi.Cells(0).Value = "NOTAG"
            Else
                ' READOK
                Rivi.Cells(0).Style.BackColor = PictureBox_READOK.BackColor
                Rivi.Cells(0).Value = "READOK"
            End If

            ' CATCH
        Catch RIVIERROR As Exception

            ' NOTAG
            Rivi.Cells(0).Style.BackColor = PictureBox_NOTAG.BackColor
            ' Cells 2 to 9 may already hold values written before the exception.
            Rivi.Cells(0).Value = "NOTAG"

        End Try

        ' UPDATE STATUS BAR
        ProgressBar_Status.Value += 1
        ' Format pads counts to eight digits, so 42 becomes "00000042".
        Label_Status2.Text = _
            "Files processed: " & Format(ProgressBar_Status.Value, "00000000") & _
            "      Total Files: " & Format(ProgressBar_Status.Maximum, "00000000") & _
            "      Time Elapsed: " & MilliSecsToTime(My.Computer.Clock.TickCount - StartingTime)
        ' Refresh repaints the strip now rather than on the next paint message, so progress shows
        ' during the loop.
        ToolStrip_Status.Refresh()

    End Sub

    ' SAVE TAGS
    Private Sub SaveTags(ByRef Rivi As DataGridViewRow)

        Dim Tiedostosijainti As String = _
            System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value)
        Dim Monitiedosto As New FileInfo(Tiedostosijainti)

        ' ERROR IF READ-ONLY OR DOESNT EXIST
        If ((Monitiedosto.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly) Or Not File.Exists(Tiedostosijainti) Then

            Rivi.Cells(0).Style.BackColor = PictureBox_ERROR.BackColor
            Rivi.Cells(0).Value = "ERROR"

        Else

            ' READ CURRENT TAGS FIRST
            Start.AG.AUDIOAnalyzeFile(Tiedostosijainti)

            ' SET TAGS
            Start.AG.AUDIOArtist = Rivi.Cells(2).Value
            ' These setters act on the file last given to AUDIOAnalyzeFile, so the analyse call
            ' must stay before them.
            Start.AG.AUDIOTitle = Rivi.Cells(3).Value
            Start.AG.AUDIOAlbum = Rivi.Cells(4).Value
            Start.AG.AUDIOYear = Rivi.Cells(5).Value
            Start.AG.AUDIOGenre = Rivi.Cells(6).Value
            Start.AG.AUDIOComment = Rivi.Cells(7).Value
            ' Cells 8 and 9 are rebuilt into the single AUDIOTrack value that ReadTags splits.
            Start.AG.AUDIOTrack = BuildTrackString(Rivi.Cells(8).Value, Rivi.Cells(9).Value)

            ' SAVE
            Start.AG.AUDIOSaveChangesToFile(System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value))

            ' GIVE APPROPRIATE TAG STATUS
            Rivi.Cells(0).Style.BackColor = PictureBox_SAVEOK.BackColor
            ' Exceptions from the analyse or save calls are not caught here, so this status is
            ' only reached when both return.
            Rivi.Cells(0).Value = "SAVEOK"

        End If

        ' UPDATE STATUS BAR
        ProgressBar_Status.Value += 1
        Label_Status2.Text = _
            "Files processed: " & Format(ProgressBar_Status.Value, "00000000") & _
            "      Total Files: " & Format(ProgressBar_Status.Maximum, "00000000") & _
            "      Time Elapsed: " & MilliSecsToTime(My.Computer.Clock.TickCount - StartingTime)
        ToolStrip_Status.Refresh()

    End Sub

    ' REMOVE TAGS
    Private Sub RemoveTags(ByRef Rivi As DataGridViewRow, Optional ByVal DontUpdateStatus As Boolean = False)

        Dim Tiedostosijainti As String = System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value)
        Dim Monitiedosto As New FileInfo(Tiedostosijainti)

        ' ERROR IF READ-ONLY OR DOESNT EXIST
        If ((Monitiedosto.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly) Or Not File.Exists(Tiedostosijainti) Then

            Rivi.Cells(0).Style.BackColor = PictureBox_ERROR.BackColor
            Rivi.Cells(0).Value = "ERROR"

        Else

            ' TRY
            Try

                ' REMOVE TAGS
                Start.AG.ID3V2RemoveTagFromFile(System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value))
                ' The removals run in order. An exception in one skips the rest and marks the row
                ' ERROR, even if earlier tags were already removed.
                Start.AG.ID3V1RemoveTagFromFile(System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value))
                Start.AG.LYRICSRemoveTagFromFile(System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value))
                Start.AG.APERemoveTagFromFile(System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value))
                Start.AG.OGGRemoveTagFromFile(System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value))

                ' GIVE APPROPRIATE TAG STATUS
                Rivi.Cells(0).Style.BackColor = PictureBox_SAVEOK.BackColor
                Rivi.Cells(0).Value = "SAVEOK"

                ' CATCH
            Catch RIVIERROR As Exception

                ' ERROR
                Rivi.Cells(0).Style.BackColor = PictureBox_ERROR.BackColor
                Rivi.Cells(0).Value = "ERROR"

            End Try

        End If

        ' UPDATE STATUS BAR
        If Not DontUpdateStatus Then
            ' DontUpdateStatus lets a caller keep this call out of the progress count.
            ProgressBar_Status.Value += 1
            Label_Status2.Text = _
                "Files processed: " & Format(ProgressBar_Status.Value, "00000000") & _
                "      Total Files: " & Format(ProgressBar_Status.Maximum, "00000000") & _
                "      Time Elapsed: " & MilliSecsToTime(My.Computer.Clock.TickCount - StartingTime)
            ToolStrip_Status.Refresh()
        End If

    End Sub

    ' FILL TAG ARRAY MANUALLY
    Private Sub GetTagFromName(ByRef Rivi As DataGridViewRow)

        ' KOMPONENTTEJA
        Dim Hakemisto As String
        Dim TiedostonimiPelkka As String
        Dim Tiedostosijainti As String

        ' PAIKALLISET MUUTTUJAT
        Dim TMPPOISTO As String
        Dim TMPNUMB As Byte
        Dim OnnistuiSyntays As Boolean = False
        Dim TMPLOOPCOUNT As Integer
        Dim TMPCHARSTART As Integer
        Dim TMPCHAR2 As String

        ' TICKI TASSA!
        Dim ticki1 As String
        Dim ticki2 As String
        Dim ticki3 As String
        Dim ticki4 As String
        Dim ticki5 As String
        Dim ticki6 As String
        Dim ticki7 As String
        Dim ticki8 As String

        ' READ
        If CheckBox_ClearOtherFields.Checked Then
            ' With ClearOtherFields checked, tags not named in the syntax are blanked. Otherwise
            ' they keep the grid's current values.
            ticki1 = "" : ticki2 = "" : ticki3 = "" : ticki4 = "" : ticki5 = "" : ticki6 = "" : ticki7 = "" : ticki8 = ""
        Else
            ticki1 = Rivi.Cells(2).Value : ticki2 = Rivi.Cells(3).Value : ticki3 = Rivi.Cells(4).Value : ticki4 = Rivi.Cells(5).Value : ticki5 = Rivi.Cells(6).Value : ticki6 = Rivi.Cells(7).Value : ticki7 = Rivi.Cells(8).Value : ticki8 = Rivi.Cells(9).Value
        End If

        ' ASETA TIEDOSIJAINTI
        Tiedostosijainti = System.IO.Path.Combine(Rivi.Cells(10).Value, Rivi.Cells(1).Value)

        ' JUMP OUT IF NO FILENAME
        If Tiedostosijainti = "" Then Exit Sub

        ' TEE TAGIT POIS ENSIN
        TMPPOISTO = ""

        ' POIMI KOMPONENTIT
        Hakemisto = Path.GetDirectoryName(Tiedostosijainti)
        TiedostonimiPelkka = Path.GetFileNameWithoutExtension(Tiedostosijainti)

        'make filename and syntax temp variables for processing:
        Dim TMPFULLFILENAME As String = TiedostonimiPelkka 'tmp filename
        ' Example: syntax "%1 - %2" and name "Artist - Title". %1 takes the text before " - ",
        ' giving "Artist", and the name shrinks to 14 - 6 - 3 = 5 characters, "Title". %2 is the
        ' last placeholder, so it takes all of "Title".
        Dim TMPFULLSYNTAX As String = TextBox_FilenameSyntax.Text 'tmp syntax

        'count placeholders
        TMPLOOPCOUNT = 0

        'DO UNTIL SYNTAX STRING IS GONE
        Do Until Len(TMPFULLSYNTAX) = 0

            ' Literal text before the first placeholder is skipped by length only, one character
            ' from syntax and name each, without comparing them. After a placeholder its delimiter
            ' is consumed with it, so the syntax then starts with "%" or is empty.
            If Mid(TMPFULLSYNTAX, 1, 1) = "%" Then  'next char is "%",translate placeholder-number

                'increase the placeholder count
                TMPLOOPCOUNT = TMPLOOPCOUNT + 1   'tmp placeholder count
                ' The first placeholder sets the flag; a delimiter not found later clears it.
                If TMPLOOPCOUNT = 1 Then OnnistuiSyntays = True

                'extract placeholder number from syntax string
                TMPNUMB = Str(Mid(TMPFULLSYNTAX, 2, 1))

                'only valid placeholder numbers are processed
                If TMPNUMB < 9 And TMPNUMB > 0 Then

                    'CUT CURRENT PLACEHOLDER AWAY FROM TMPSYNTAX
                    TMPFULLSYNTAX = Strings.Right(TMPFULLSYNTAX, Len(TMPFULLSYNTAX) - 2)

                    'if that was the last placeholder, the rest of the filename is its value
                    If TMPFULLSYNTAX = "" Then

                        ' The last placeholder takes whatever is left of the name, with no check
                        ' against it.
                        TMPCHAR2 = TMPFULLFILENAME

                    Else

                        'find the delimeter after the current placeholder
                        For charno As Integer = 1 To Len(TMPFULLSYNTAX)
                            'poimitaan tulevan placeholder-delimeterin eka merkki: ("%x")
                            If Mid(TMPFULLSYNTAX, charno, 1) = "%" Then
                                TMPCHARSTART = charno
                                ' The delimiter is the literal text between this placeholder and
                                ' the next "%". Adjacent placeholders such as "%1%2" give an empty
                                ' delimiter. Split then returns the whole name, so the first
                                ' placeholder takes all of it and the next one gets an empty
                                ' string.
                                TMPPOISTO = Strings.Left(TMPFULLSYNTAX, TMPCHARSTART - 1)
                                Exit For
                            End If
                            'no more placeholders, the rest of the syntax is the delimeter
                            If Len(TMPFULLSYNTAX) = charno Then
                                ' Trailing literal text such as " (live)" becomes the delimiter.
                                ' The value is the name up to its first occurrence, and the loop
                                ' then ends.
                                TMPPOISTO = TMPFULLSYNTAX
                            End If
                        Next

                        'TMPCHAR2 = everything before the delimeter
                        TMPCHAR2 = Split(TMPFULLFILENAME, TMPPOISTO)(0)

                        'cut the tmpfilename and tmpsyntax strings
                        TMPFULLSYNTAX = Strings.Right(TMPFULLSYNTAX, Len(TMPFULLSYNTAX) - Len(TMPPOISTO))
                        ' A negative remainder means the delimiter was not found, since Split then
                        ' returns the whole name. The row is marked SYNERR, but the whole
                        ' remaining name is still stored in this tag and the name is not cut.
                        If Len(TMPFULLFILENAME) - Len(TMPCHAR2) - Len(TMPPOISTO) < 0 Then
                            'SYNTAX ERROR
                            OnnistuiSyntays = False
                        Else

                            TMPFULLFILENAME = Strings.Right(TMPFULLFILENAME, Len(TMPFULLFILENAME) - Len(TMPCHAR2) - Len(TMPPOISTO))

                        End If

                    End If

                    'store the value to the tag of the placeholder
                    Select Case TMPNUMB
                        ' Placeholders %1 to %8 map in order to cells 2 to 9. Only one digit is
                        ' read, so there are at most eight. A placeholder used twice keeps its
                        ' last value.
                        Case 1
                            ticki1 = TMPCHAR2
                        Case 2
                            ticki2 = TMPCHAR2
                        Case 3
                            ticki3 = TMPCHAR2
                        Case 4
                            ticki4 = TMPCHAR2
                        Case 5
                            ticki5 = TMPCHAR2
                        Case 6
                            ticki6 = TMPCHAR2
                        Case 7
                            ticki7 = TMPCHAR2
                        Case 8
                            ticki8 = TMPCHAR2
                    End Select

                Else

                    ' A digit 0 or 9 ends here before any cell is written, so the row keeps its
                    ' old values and status.
                    MsgBox("ERROR!(TMPNUMB)")
                    Exit Sub

                End If

            ElseIf TMPLOOPCOUNT = 0 Then    'no "%" and no placeholders yet, remove character from filename and syntax

                TMPFULLSYNTAX = Strings.Right(TMPFULLSYNTAX, Len(TMPFULLSYNTAX) - 1)  'remove char from syntax
                TMPFULLFILENAME = Strings.Right(TMPFULLFILENAME, Len(TMPFULLFILENAME) - 1) 'remove char from name

            Else    'placeholderit ohi

                MsgBox("ERROR!(TMPCOUNT)")
                Exit Sub

            End If

        Loop

        ' MAP TAGS
        Rivi.Cells(2).Value = ticki1
        Rivi.Cells(3).Value = ticki2
        Rivi.Cells(4).Value = ticki3
        Rivi.Cells(5).Value = ticki4
        Rivi.Cells(6).Value = ticki5
        Rivi.Cells(7).Value = ticki6
        Rivi.Cells(8).Value = ticki7
        Rivi.Cells(9).Value = ticki8

        ' CHECK TAGGING SUCCESS STATUS AND SET IT TO CELL
        If OnnistuiSyntays = True Then

            ' HOKKUS POKKUS BACKGROUND COLOR AND STRING
            Rivi.Cells(0).Style.BackColor = PictureBox_SYNOK.BackColor
            ' OnnistuiSyntays stays True only when every delimiter was found in the name. A
            ' syntax with no placeholder leaves it False.
            Rivi.Cells(0).Value = "SYNOK"

        Else

            ' HOKKUS POKKUS BACKGROUND COLOR AND STRING
            Rivi.Cells(0).Style.BackColor = PictureBox_SYNERR.BackColor
            Rivi.Cells(0).Value = "SYNERR"

        End If

    End Sub

    ' SEARCH ILLEGAL FILES
    Public Sub SearchIllegal(ByRef Rivi As DataGridViewRow)

        ' SKIP ROW IF IT IS EMPTY
        If Rivi.Cells(1).Value = "" Then Exit Sub

        ' PAIKALLISET MUUTTUJAT
        Dim MONTAKO As Integer = 0
        ' MONTAKO counts delimiter occurrences, so the search text splits into MONTAKO + 1 pieces.
        ' "abc;xyz" with ";" gives 1, with pieces "abc" and "xyz".
        Dim DELIMETER As String
        Dim PIECE As String
        Dim TAGTEXT As String
        Dim CELLNO As Integer
        Dim PIECENO As Integer

        ' ASETA DELIMETER
        DELIMETER = TextBox_Delimeter.Text

        ' LASKE KUINKA MONTA DELIMETERIA LÖYTYY TEKSTISTÄ
        ' Split gives the pieces that are searched below, so they are counted the same way: an
        ' empty delimiter leaves one piece, and ";;" in ";;;" cuts once.
        MONTAKO = UBound(Split(TextBox_StringToSearch.Text, DELIMETER))

        ' TARKISTA TAGIT
        For CELLNO = 2 To 7
            ' Only the text tags in cells 2 to 7 are searched. Track and total tracks in cells 8
            ' and 9 are not.
            TAGTEXT = Rivi.Cells(CELLNO).Value
            For PIECENO = 0 To MONTAKO
                If MONTAKO = 0 Then
                    PIECE = TextBox_StringToSearch.Text
                Else
                    PIECE = Split(TextBox_StringToSearch.Text, DELIMETER)(PIECENO)
                End If
                ' Empty pieces, such as one left by a trailing delimiter, are skipped.
                If Not PIECE = "" Then
                    ' OmaLike treats ?, # and * in a piece as pattern characters and brackets as
                    ' literals. The first match ends the row as FOUND.
                    If OmaLike(TAGTEXT, "*" & PIECE & "*") Then
                        Rivi.Cells(0).Style.BackColor = PictureBox_FOUND.BackColor 'löytyy
                        Rivi.Cells(0).Value = "FOUND" 'löytyy
                        Exit Sub
                    End If
                End If
            Next PIECENO
        Next CELLNO

        'EI LÖYDY
        Rivi.Cells(0).Style.BackColor = PictureBox_NOF.BackColor 'ei löydy
        ' Reached only when no piece matched any of the six tags.
        Rivi.Cells(0).Value = "NOF" 'ei löydy

    End Sub

    '
    Private Sub SwitchToRenamer(ByVal SwitchMode As SwitchMode)

        ' IF NO SELECTED ROWS, OR MODE IS "SWITCH ONLY"
        If Lista.SelectedRows.Count = 0 Or SwitchMode = JalreZo.SwitchMode.SwitchOnly Then

            ' SHOW RENAMER AND DONT DO ANYTHING ELSE
            FormRenamer.Show()
            ' With no selected rows, move and copy also just show the renamer.
            FormRenamer.Select()
            Exit Sub

        End If

        ' MAKE NEW ITEM ARRAY
        Dim Additem As AddFiles
        Dim Counter As Integer = 0
        Dim CurrentFilename As String
        Dim FileArray() As Object = Nothing

        ' GO THROUGH SELECTED ROWS
        Dim CurrentRow As DataGridViewRow
        For Each CurrentRow In Lista.SelectedRows

            ' CONSTRUCT FILEPATH + NAME
            Counter += 1
            ' The path is read here, before the row may be removed below.
            CurrentFilename = Path.Combine(CurrentRow.Cells(10).Value, CurrentRow.Cells(1).Value)

            ' RESIZE ARRAY
            ReDim Preserve FileArray(Counter - 1)

            ' ADD CURRENT FILE TO UPDATED ARRAY
            FileArray(Counter - 1) = CurrentFilename

            ' IF SWITCH + MOVE MODE, REMOVE CURRENT ROW
            If SwitchMode = JalreZo.SwitchMode.SwitchAndMove Then Lista.Rows.Remove(CurrentRow)

        Next

        ' SHOW RENAMER FORM AND GIVE IT FOCUS
        FormRenamer.Show()
        FormRenamer.Select()

        ' ADD ITEMS TO RENAMER LIST
        Additem = New AddFiles
        ' Files are added only after the renamer is shown.
        Additem.AddItems(FileArray, FormRenamer.Lista, AddFiles.Target.Renamer)

    End Sub

#End Region

End Class
