' Shared helpers for the editor and renamer windows cover file and folder pickers, opening the
' manual, describing filename syntax, and splitting and building track strings. They also clean up
' text for tags and filenames and copy or paste blocks of DataGridView cells through the
' clipboard. Both pickers read and update the module-level AddPath, so each opens where the last
' accepted pick of either one was, and both hand the result to a new AddFiles for the given grid
' and target. ReplaceStrings reads its pair list, delimiter and wildcard setting from the
' FormEditor or FormRenamer controls, parses them with MakeStructuredReplamentsArray, and applies
' each pair through Replace or through ReplaceWithWildCards, which matches with OmaLike. Copy and
' paste both map display positions to column indexes with GetVisibleColsFromGrid and take the
' selection's bounding box from SelectionBoundsClass.
Option Explicit On
Imports System.IO

Module GlobalThings

    ''' <summary>
    ''' Last folder picked in either dialog; it is empty at start, so the first dialog opens at its
    ''' own default location.
    ''' </summary>
    Private AddPath As String = ""

#Region "Add files and folders"

    ''' <summary>
    ''' Opens a multi-select file picker for the Editor or Renamer target and passes all picked
    ''' paths to AddFiles.AddItems with the grid. When that target's restrict setting is on, the
    ''' filter is built from its semicolon-separated accepted types; for example "mp3;.ogg;" becomes
    ''' "*.mp3;*.ogg", shown as "User defined types (*.mp3;*.ogg)". A cancelled dialog changes
    ''' nothing, AddPath included.
    ''' </summary>
    Public Sub ShowAddFileDialog(ByVal Lista As System.Windows.Forms.DataGridView, ByVal Target As AddFiles.Target)

        Dim ofd As New System.Windows.Forms.OpenFileDialog

        ofd.InitialDirectory = AddPath

        ' For a target other than Editor or Renamer, FileTypes stays Nothing and Restrict stays
        ' False, so the loop below is not reached and the all-files filter is used.
        Dim FileTypes() As String = Nothing
        Dim Restrict As Boolean
        If Target = AddFiles.Target.Editor Then
            FileTypes = Split(AddFiles.FormEditorTextBox_AcceptedFileTypes, ";")
            Restrict = AddFiles.FormEditorCheckBox_RestrictFileTypes
        ElseIf Target = AddFiles.Target.Renamer Then
            FileTypes = Split(AddFiles.FormRenamerTextBox_AcceptedFileTypes, ";")
            Restrict = AddFiles.FormRenamerCheckBox_RestrictFileTypes
        End If

        Dim MessageText As String
        MessageText = ""

        If Restrict Then
            Dim TypeList As String
            TypeList = ""
            For Each File As String In FileTypes
                If File <> "" Then
                    ' Empty entries, such as the one after a trailing semicolon, are skipped; a
                    ' separator goes in only once TypeList has content, and a dot is added only
                    ' when the entry lacks one.
                    TypeList = TypeList & IIf(TypeList = "", "", ";") & "*" & IIf(Left(File, 1) = ".", "", ".") & File
                End If
            Next
            MessageText = "User defined types (" & TypeList & ")|" & TypeList
        Else
            MessageText = "All files (*.*)|*.*"
        End If

        ofd.Filter = MessageText
        ofd.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog closes; the
        ' folder to reopen is carried by AddPath instead.
        ofd.RestoreDirectory = True
        ofd.Multiselect = True

        If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' All picks of one dialog come from one folder, so the first name's folder is the one
            ' remembered.
            AddPath = Path.GetDirectoryName(ofd.FileNames(0))

            ' Each accepted pick gets a fresh AddFiles; the two branches make the same call, and a
            ' target outside these two adds nothing.
            If Target = AddFiles.Target.Renamer Then
                Dim AddFiles As New AddFiles
                AddFiles.AddItems(ofd.FileNames, Lista, Target)
            ElseIf Target = AddFiles.Target.Editor Then
                Dim AddFiles As New AddFiles
                AddFiles.AddItems(ofd.FileNames, Lista, Target)
            End If
        Else
        End If

    End Sub

    ''' <summary>
    ''' Folder counterpart of ShowAddFileDialog: the chosen folder path itself, not a list of files,
    ''' goes to AddFiles.AddItems, and it becomes the new AddPath that the file dialog will also
    ''' open at.
    ''' </summary>
    Public Sub ShowAddFolderDialog(ByVal Lista As System.Windows.Forms.DataGridView, ByVal Target As AddFiles.Target)

        Dim ofbd As New System.Windows.Forms.FolderBrowserDialog

        ofbd.SelectedPath = AddPath
        ofbd.ShowNewFolderButton = True

        If ofbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            AddPath = ofbd.SelectedPath

            If Target = AddFiles.Target.Renamer Then
                Dim AddFiles As New AddFiles
                AddFiles.AddItems(ofbd.SelectedPath, Lista, Target)
            ElseIf Target = AddFiles.Target.Editor Then
                Dim AddFiles As New AddFiles
                AddFiles.AddItems(ofbd.SelectedPath, Lista, Target)
            End If
        End If

    End Sub

#End Region

#Region "Manual"

    ''' <summary>
    ''' Opens Manual.pdf from the program folder with the default viewer. A missing file or viewer
    ''' only beeps. Mono starts no file that isn't a program, so there it goes to xdg-open.
    ''' </summary>
    Public Sub OpenManual()
        Try
            ' The manual is looked up beside the executable, not in the current directory, so it
            ' is found whatever folder the program was started from.
            Dim ManualFile As String = System.IO.Path.Combine(Application.StartupPath, "Manual.pdf")
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ' The quotes keep a path with spaces as one argument to xdg-open.
                Process.Start("xdg-open", """" & ManualFile & """")
            Else
                Process.Start(ManualFile)
            End If
        Catch ex As Exception
            Beep()
        End Try
    End Sub

#End Region

#Region "Filename syntax, tracks and time"

    ''' <summary>
    ''' Tells a filename syntax in plain words, as the Filename Syntax label of both windows shows it,
    ''' or "Syntax error!".
    ''' </summary>
    Public Function FilenameSyntaxInWords(ByVal TempText As String) As String

        Dim LabelText As String = ""
        Dim Counter As Integer
        Dim TestChar As String
        Dim TempTestChar As String

        Try

            ' Each "%" plus the digit after it becomes a field name and every other character is
            ' copied; "%7 - %1 - %2" gives "Track - Artist - Song Title". A "%" at the end, one
            ' followed by a non-digit, or a digit outside 1 to 8 makes the whole result "Syntax
            ' error!".
            For Counter = 1 To TempText.Length

                TestChar = Mid(TempText, Counter, 1)

                If TestChar = "%" Then

                    ' At the last character there is no digit to read, so the word "error" is
                    ' used; it fails the single-digit Like test below and leads to the error
                    ' return.
                    TempTestChar = CStr(IIf(Counter = TempText.Length, "error", Mid(TempText, Counter + 1, 1)))

                    If TempTestChar Like "#" And Not TempTestChar = "" Then

                        'LABEL
                        Select Case CInt(Val(TempTestChar))
                            Case 1
                                LabelText += "Artist"
                            Case 2
                                LabelText += "Song Title"
                            Case 3
                                LabelText += "Album"
                            Case 4
                                LabelText += "Year"
                            Case 5
                                LabelText += "Genre"
                            Case 6
                                LabelText += "Comment"
                            Case 7
                                LabelText += "Track"
                            Case 8
                                LabelText += "Total Tracks"
                            Case Else
                                Return "Syntax error!"
                        End Select

                        ' Skips the digit just read; together with the loop's own step, the next
                        ' character looked at is the one after it.
                        Counter += 1

                    Else

                        Return "Syntax error!"

                    End If

                Else

                    LabelText += TestChar

                End If

            Next

            Return LabelText

        Catch ex As Exception

            Return "Syntax error!"

        End Try


    End Function

    Public Function ExtractTrack(ByVal TracksString As String) As String
        Dim ReturnTrack As String = ""
        ' Split gives at least one element, so a string without "/" is the track itself and an
        ' empty string gives "". With a slash, the part before the first "/" is taken: "3/12"
        ' gives "3".
        If Split(TracksString, "/").Length = 1 Then
            If TracksString <> "" Then
                ReturnTrack = TracksString
            Else
                ReturnTrack = ""
            End If
        Else
            ReturnTrack = Split(TracksString, "/")(0)
        End If
        Return ReturnTrack
    End Function

    Public Function ExtractTotalTracks(ByVal TracksString As String) As String
        Dim ReturnTracks As String = ""
        ' Only the text between the first and second "/" counts as the total: "3/12" gives "12"
        ' and "3" gives "".
        If Split(TracksString, "/").Length = 1 Then
            ReturnTracks = ""
        Else
            ReturnTracks = Split(TracksString, "/")(1)
        End If
        Return ReturnTracks
    End Function

    Public Function BuildTrackString(ByVal Track As String, ByVal TotalTracks As String) As String
        Dim Returnstring As String = " "
        Dim MyTrack, MyTotalTracks
        ' Val reads the leading number and gives 0 for empty or non-numeric text, so "" and "abc"
        ' both count as absent; MyTrack and MyTotalTracks are declared without a type and hold
        ' Doubles.
        MyTrack = Val(Track)
        MyTotalTracks = Val(TotalTracks)
        ' No total and no track gives a single space, not an empty string. A track alone goes
        ' through Str, which puts a leading space before a positive number, so "5" gives " 5";
        ' with a total, "3" and "12" give "3/12".
        If MyTotalTracks = 0 Then
            If MyTrack = 0 Then
                Returnstring = " "
            Else
                Returnstring = Str(MyTrack)
            End If
        Else
            Returnstring = MyTrack & "/" & MyTotalTracks
        End If
        Return Returnstring
    End Function

    Public Function MilliSecsToTime(ByVal MilliSeconds As Integer) As String
        Dim ReturnString As String = "", Hours As Integer, Mins As Integer, Secs As Integer, MilliSecs As Integer
        ' Each unit is floored after the larger units are taken away. For 3723456 ms the hours are
        ' floor(1.034)=1 and the minutes floor(62.0576-60)=2. The seconds are
        ' floor(3723.456-3600-120)=3 and the milliseconds 3723456-3600000-120000-3000=456, giving
        ' "01h:02m:03s:456ms".
        Hours = Decimal.Floor(MilliSeconds / 1000 / 60 / 60)
        Mins = Decimal.Floor(MilliSeconds / 1000 / 60 - 60 * Hours)
        Secs = Decimal.Floor(MilliSeconds / 1000 - 60 * 60 * Hours - 60 * Mins)
        MilliSecs = Decimal.Floor(MilliSeconds - 60 * 60 * Hours * 1000 - 60 * Mins * 1000 - Secs * 1000)
        ReturnString = Format(Hours, "00") & "h:" & Format(Mins, "00") & "m:" & Format(Secs, "00") & "s:" & Format(MilliSecs, "000") & "ms"
        Return ReturnString
    End Function

#End Region

#Region "Replace strings"

    Public Function ReplaceUnderlineCharacter(ByVal Text As String) As String
        Dim ReturnText As String
        ReturnText = Replace(Text, "_", " ")
        Return ReturnText
    End Function

    Public Function RemoveExtraSpaceCharacters(ByVal Text As String) As String

        Dim FirstText, SecondText, ThirdText As String
        ' Trimming first means every run of spaces left inside is followed by a non-space, so the
        ' inner search always ends inside the text.
        FirstText = Trim(Text)
        SecondText = ""

        For i = 1 To Len(FirstText)
            ThirdText = Mid(FirstText, i, 2)
            ' At the start of a run of two or more spaces, i is moved to the last space of the run
            ' and one space is written, so "a   b" gives "a b"; a single space is copied as it is.
            If ThirdText = "  " Then
                For j = i To Len(FirstText)
                    If Mid(FirstText, j, 1) <> " " Then
                        ' Changing the For variable inside the loop is allowed in VB; the Next
                        ' then steps it on to j, the first non-space.
                        i = j - 1
                        Exit For
                    End If
                Next
                ThirdText = " "
            Else
                ThirdText = Mid(FirstText, i, 1)
            End If
            SecondText = SecondText & ThirdText
        Next

        FirstText = SecondText
        Return FirstText
    End Function

    Public Function AddSpacesAround(ByVal Text As String) As String
        Dim NewText, AddText As String
        NewText = Text
        AddText = ""
        ' Each hyphen ends up with one space on each side unless a space is already there, so
        ' "A-B" and "A -B" both give "A - B". At the very start or end of the text the missing
        ' neighbour counts as a non-space, so "-x" gives " - x".
        For i = 1 To Len(NewText)
            Dim ch As String = Mid(NewText, i, 1)
            If ch = "-" Then
                If Right(AddText, 1) <> " " Then
                    AddText = AddText & " "
                End If
                AddText = AddText & ch
                If Mid(NewText, i + 1, 1) <> " " Then
                    AddText = AddText & " "
                End If
            Else
                AddText = AddText & ch
            End If
        Next
        NewText = AddText
        Return NewText
    End Function

    Public Function Capitalize(ByVal Text As String) As String
        Dim NewText, AddText As String
        NewText = Text
        ' The whole text is lowercased first, so words come out as one capital followed by
        ' lowercase. The first character is raised here because the loop only raises letters that
        ' follow a space, "(" or "."; "the END (live)" gives "The End (Live)".
        NewText = LCase(NewText)
        AddText = ""
        If Len(NewText) > 0 AndAlso Left(NewText, 1) <> " " Then
            NewText = UCase(Left(NewText, 1)) & Right(NewText, Len(NewText) - 1)
        End If
        For i = 1 To Len(NewText)
            Dim ch As String = Mid(NewText, i, 1)
            If i > 1 Then
                If Mid(NewText, i - 1, 1) = " " Or Mid(NewText, i - 1, 1) = "(" Or Mid(NewText, i - 1, 1) = "." Then
                    ch = UCase(ch)
                End If
            End If
            AddText = AddText & ch
        Next
        NewText = AddText
        Return NewText
    End Function

    Public Function RemoveTracknumberFromStart(ByVal Text As String) As String
        Dim ReturnString As String
        ReturnString = Text
        ' Patterns are tried from longest to shortest, so the widest prefix wins: "01 - Song"
        ' matches the first and drops 5 characters, leaving "Song", where "## -*" alone would
        ' leave " Song". "1-Song" and "01 Song" both give "Song"; text with three leading digits
        ' or with no such prefix is returned as it is.
        If ReturnString Like "## - *" Then
            ReturnString = Right(ReturnString, Len(ReturnString) - 5)
        ElseIf ReturnString Like "## -*" Then
            ReturnString = Right(ReturnString, Len(ReturnString) - 4)
        ElseIf ReturnString Like "##- *" Then
            ReturnString = Right(ReturnString, Len(ReturnString) - 4)
        ElseIf ReturnString Like "##-*" Then
            ReturnString = Right(ReturnString, Len(ReturnString) - 3)
        ElseIf ReturnString Like "# - *" Then
            ReturnString = Right(ReturnString, Len(ReturnString) - 4)
        ElseIf ReturnString Like "# -*" Then
            ReturnString = Right(ReturnString, Len(ReturnString) - 3)
        ElseIf ReturnString Like "#- *" Then
            ReturnString = Right(ReturnString, Len(ReturnString) - 3)
        ElseIf ReturnString Like "#-*" Then
            ReturnString = Right(ReturnString, Len(ReturnString) - 2)
        ElseIf ReturnString Like "## *" Then
            ReturnString = Right(ReturnString, Len(ReturnString) - 3)
        End If
        Return ReturnString
    End Function

    Public Function RemoveGroupTag(ByVal Text As String, ByVal MaxLenght As String) As String
        Dim NewText As String = Text, DigitsPattern As String, GroupTagLen As Integer, i As Integer
        DigitsPattern = ""
        ' One "#" per character of MaxLenght makes the Like test pass only when every character of
        ' MaxLenght is a digit; the tag is then looked at only when the text is longer than that
        ' number.
        For i = 1 To Len(MaxLenght)
            DigitsPattern = DigitsPattern & "#"
        Next
        If MaxLenght Like DigitsPattern AndAlso NewText.Length > Val(MaxLenght) Then
            i = 0
            NewText = StrReverse(NewText)
            For i = 1 To Len(NewText) - 2
                If Mid(NewText, i, 3) = " - " Then
                    i = i + 1
                End If
            Next
            If i > 1 Then

                ' Reversing turns the last " - " into the first, so the first split part is the
                ' trailing tag. For "Song - ABC" with MaxLenght "3", the reversed text is "CBA -
                ' gnoS" and the tag length 3 is within 3. So 3 + 3 characters are cut, leaving
                ' "gnoS", which reverses back to "Song". Without any " - ", the first part is the
                ' whole text, longer than MaxLenght, so nothing is cut.
                GroupTagLen = Len(Split(NewText, " - ")(0))

                If GroupTagLen <= Val(MaxLenght) Then

                    ' The three extra characters are the " - " separator itself.
                    GroupTagLen = GroupTagLen + 3

                    'Vaihda avain kolmella kohdassa, jossa kolme merkkiä on " - "

                    NewText = Right(NewText, Len(NewText) - GroupTagLen)

                    'Poista ryhmätagi ja " - "

                End If
            End If
            NewText = StrReverse(NewText)
        End If
        Return NewText
    End Function

    ''' <summary>
    ''' Each listed character becomes one space, so the length is kept: "AC/DC: Live?" gives "AC DC
    ''' Live ". The ByRef argument is read but not changed.
    ''' </summary>
    Public Function RemoveUnAllowedCharacters(ByRef FileName As String) As String
        Dim FinalFileName As String = "", ch As String
        ' Replace most file- and path-illegal characters with a space
        For i As Integer = 1 To Len(FileName)
            ch = Mid(FileName, i, 1)
            Select Case ch
                Case "\"
                    ch = " "
                Case "/"
                    ch = " "
                Case ":"
                    ch = " "
                Case "*"
                    ch = " "
                Case "?"
                    ch = " "
                Case Chr(34)
                    ch = " "
                Case "<"
                    ch = " "
                Case ">"
                    ch = " "
                Case "|"
                    ch = " "
            End Select
            FinalFileName = FinalFileName & ch
        Next
        Return FinalFileName
    End Function

    Public Function ReplaceStrings(ByVal OldText As String, ByVal TheForm As Start.WhichForm) As String
        Dim NewText As String = OldText, UseWildCards As Boolean = False, ReplamentsArray() As Replacements = Nothing
        Dim GotReplamentsArray As Boolean = False

        ' Pairs are applied in list order, each to the result of the one before: with the list
        ' "&|and|feat.|ft." and delimiter "|", "A & B feat. C" becomes "A and B ft. C". If parsing
        ' fails or the form value matches neither case, no replacement is made, but the text is
        ' still trimmed.
        Select Case TheForm
            Case Start.WhichForm.FormEditor
                GotReplamentsArray = MakeStructuredReplamentsArray(FormEditor.TextBox_Replacements.Text, FormEditor.TextBox_DelimeterReplace.Text, ReplamentsArray)
            Case Start.WhichForm.FormRenamer
                GotReplamentsArray = MakeStructuredReplamentsArray(FormRenamer.TextBox_Replacements.Text, FormRenamer.TextBox_Delimeter.Text, ReplamentsArray)
        End Select

        If GotReplamentsArray = False Then
        Else

            Select Case TheForm
                Case Start.WhichForm.FormEditor
                    UseWildCards = FormEditor.CheckBox_UseWildcards.Checked
                Case Start.WhichForm.FormRenamer
                    UseWildCards = FormRenamer.CheckBox_UseWildcards.Checked
            End Select

            If UseWildCards Then
                For Each Replacement As Replacements In ReplamentsArray
                    NewText = ReplaceWithWildCards(NewText, Replacement.TextToReplace, Replacement.ReplacementText)
                Next
            Else
                For Each Replacement As Replacements In ReplamentsArray
                    NewText = Replace(NewText, Replacement.TextToReplace, Replacement.ReplacementText)
                Next
            End If

        End If

        ' Trimming after all replacements removes spaces that a replacement may leave at either
        ' end.
        NewText = Trim(NewText)

        Return NewText
    End Function

    ''' <summary>
    ''' One find/replace pair from the user's list.
    ''' </summary>
    Public Structure Replacements
        Dim TextToReplace As String
        Dim ReplacementText As String
    End Structure

    ''' <summary>
    ''' Fills the ByRef ReplamentsArray and returns False only when an exception is caught.
    ''' </summary>
    Public Function MakeStructuredReplamentsArray(ByVal ReplamentsTexts As String, ByVal DelimeterText As String, ByRef ReplamentsArray() As Replacements) As Boolean
        Dim TmpArray() As String, ReturnValue As Boolean = True, TmpText1, TmpText2 As String, NumRepl As Integer, i, n As Integer
        Try
            ' Fields alternate between find text and replacement: "a;b;c" with ";" gives the pairs
            ' a→b and c→"". An odd field count is padded with an empty field, so the last find
            ' text gets an empty replacement.
            TmpArray = Split(ReplamentsTexts, DelimeterText)
            If (TmpArray.Length Mod 2) <> 0 Then
                n = TmpArray.Length
                ReDim Preserve TmpArray(n + 1)
                TmpArray(n) = ""
            End If
            NumRepl = 0
            ' Pairs with an empty find text are dropped, so "" is never searched for. The output
            ' array grows one step ahead by ReDim Preserve and is cut to the exact count after the
            ' loop; with no pairs it ends as an empty array and the function still returns True.
            For i = 0 To TmpArray.Length - 2 Step 2
                TmpText1 = TmpArray(i)
                TmpText2 = TmpArray(i + 1)
                If TmpText1 = "" Then
                Else
                    NumRepl = NumRepl + 1
                    ReDim Preserve ReplamentsArray(NumRepl)
                    ReplamentsArray(NumRepl - 1).TextToReplace = TmpText1
                    ReplamentsArray(NumRepl - 1).ReplacementText = TmpText2
                End If
            Next
            ReDim Preserve ReplamentsArray(NumRepl - 1)
        Catch ex As Exception
            ReturnValue = False
        End Try
        Return ReturnValue
    End Function

    Public Function ReplaceWithWildCards(ByVal OriginalText As String, ByVal TextToReplace As String, ByVal ReplacementText As String) As String
        Dim ReturnText As String = "", UsedTextNormal As Boolean = True, MaxStar As Integer = 0
        'If text has no wildcards, use old style replacement
        For i = 1 To TextToReplace.Length
            If Mid(TextToReplace, i, 1) = "*" Or Mid(TextToReplace, i, 1) = "#" Or Mid(TextToReplace, i, 1) = "?" Then
                UsedTextNormal = False
                MaxStar = i
            End If
        Next
        If UsedTextNormal Then
            'Replace as if there really are no wildcards, even if the replacements text were empty it'd only replace empties
            ReturnText = Replace(OriginalText, TextToReplace, ReplacementText)
        Else
            'Replace with wildcards
            If Not OmaLike(OriginalText, "*" & TextToReplace & "*") Then
                'No wildcard match, return whole original
                ReturnText = OriginalText
            Else
                'Wildcards found, replace as wished
                Dim NewOriText As String = OriginalText
                ' The scan runs from the end of the text backwards: i is one past the end of a
                ' candidate and j its start. A pattern starting with "*" tries starts from nearest
                ' to farthest, so the shortest match ending at i wins; any other pattern tries
                ' from the text start, so the longest wins. A match puts the replacement and the
                ' text after it in front of ReturnText and cuts NewOriText before the match.
                For i = OriginalText.Length + 1 To 2 Step -1
                    Dim LoopStart, LoopEnd, LoopDirection As Integer
                    If Mid(TextToReplace, 1, 1) = "*" Then
                        LoopStart = i - 1
                        LoopEnd = 1
                        LoopDirection = -1
                    Else
                        LoopStart = 1
                        LoopEnd = i - 1
                        LoopDirection = 1
                    End If
                    ' For "ab12cd" with "##" and "X", no candidate ending after "d" or "c"
                    ' matches. Ending after "2", start 3 gives "12", so ReturnText becomes "Xcd"
                    ' and NewOriText "ab". Nothing in "ab" matches, and the result is "ab" + "Xcd"
                    ' = "abXcd".
                    For j = LoopStart To LoopEnd Step LoopDirection
                        Dim TryText As String = Mid(NewOriText, j, i - j)
                        If OmaLike(TryText, TextToReplace) Then
                            'Match found to, try it out
                            ReturnText = ReplacementText & Right(NewOriText, NewOriText.Length - i + 1) & ReturnText
                            NewOriText = Left(NewOriText, j - 1)
                            ' Next i steps down by one, so setting i to j + 1 makes the next end
                            ' position j, just before the match; matches therefore never overlap.
                            i = j + 1
                            Exit For
                        End If
                    Next
                Next i
                ' Text before the first match, never replaced, goes back in front.
                ReturnText = NewOriText & ReturnText
            End If
        End If
        Return ReturnText
    End Function

    Public Function OmaLike(ByVal NormalText As String, ByVal WildText As String) As Boolean
        'Workaround for exception with [] tags in like statement
        Dim ReturnBool As Boolean = False, NewNormalText, NewWildText As String

        ' "[" and "]" open and close character lists in Like, so both are swapped for the same
        ' marker strings in the text and the pattern alike. A bracket then only matches a bracket,
        ' and "[Live]" matches "*[Live]*"; the pattern cannot use Like character lists.
        NewNormalText = Replace(Replace(NormalText, "[", ":<|"), "]", "|<:")
        NewWildText = Replace(Replace(WildText, "[", ":<|"), "]", "|<:")
        If NewNormalText Like NewWildText Then
            ReturnBool = True
        End If

        Return ReturnBool
    End Function

#End Region

#Region "Copy/paste routines"

    Public Sub ListEmptySelected(ByVal Lista As DataGridView)
        Dim cell As DataGridViewCell
        Dim ex As Exception
        ' Each editable selected cell is set to ""; a cell that throws is passed over so the rest
        ' are still cleared.
        For Each cell In Lista.SelectedCells
            Try
                If Not cell.ReadOnly Then
                    cell.Value = ""
                End If
            Catch ex
                'do nothing
            End Try
        Next
    End Sub
    Public Sub SelectTheseRows(ByVal Lista As DataGridView, ByVal StateText As String)

        Dim CurrentRow As DataGridViewRow

        ' Rows whose first cell equals StateText are added to the selection; rows already selected
        ' stay selected.
        For Each CurrentRow In Lista.Rows

            If CurrentRow.Cells(0).Value = StateText Then

                CurrentRow.Selected = True

            End If

        Next

    End Sub
    Public Function GetVisibleColsFromGrid(ByVal FromGrid As DataGridView) As List(Of Integer)

        Dim ReturnValue As New List(Of Integer)

        ' Columns are walked in display order, so the list maps a display position to a column
        ' index. They are sorted by hand: Mono's GetFirstColumn, GetNextColumn and GetLastColumn
        ' return Nothing.
        ReturnValue.AddRange(From Column As DataGridViewColumn In FromGrid.Columns Where Column.Visible Order By Column.DisplayIndex Select Column.Index)
        ' For example, with column 0 hidden and columns 1 and 2 at display positions 2 and 1, the
        ' list is {2, 1}.
        Return ReturnValue

    End Function

    Public Sub CopyFromGrid(ByVal FromGrid As DataGridView)

        ' copy to clipboard

        Dim mystrClipData As String = ""

        Dim myRealColOrder As List(Of Integer) = GetVisibleColsFromGrid(FromGrid)
        ' The bounding box is in display positions and each one is mapped back to a column index,
        ' so hidden columns are never copied and columns come out in the order the user sees.
        Dim SelectionBounds As New SelectionBoundsClass(FromGrid, myRealColOrder)

        For myRow As Integer = SelectionBounds.FirstRow To SelectionBounds.LastRow
            For myCol As Integer = SelectionBounds.FirstCol To SelectionBounds.LastCol
                Dim FromGridCol As Integer = myRealColOrder(myCol)
                ' Every cell inside the bounding box must be selected; a ragged or split selection
                ' stops the copy before the clipboard is touched.
                If FromGrid(FromGridCol, myRow).Selected = False Then
                    MsgBox("That command cannot be used on multiple selections.", vbExclamation, My.Application.Info.ProductName)
                    Exit Sub
                End If
                Dim myVal As String
                Try
                    ' A cell with no value throws on ToString and is copied as "".
                    myVal = FromGrid(FromGridCol, myRow).Value.ToString
                Catch ex As Exception
                    myVal = ""
                End Try
                ' Tabs go between columns and CRLF between rows, with none after the last, so a
                ' 2×2 block gives "a", tab, "b", CRLF, "c", tab, "d".
                mystrClipData = mystrClipData & myVal & IIf(myCol = SelectionBounds.LastCol, "", vbTab)
            Next

            mystrClipData = mystrClipData & IIf(myRow = SelectionBounds.LastRow, "", vbCrLf)
        Next

        ' An empty result leaves the clipboard as it was. This happens with no selection, where
        ' First stays above Last so the loops never run, or with a single empty cell.
        If mystrClipData = "" Then Exit Sub

        My.Computer.Clipboard.SetText(mystrClipData)

    End Sub

    Public Sub PasteToGrid(ByRef ToGrid As DataGridView)

        If My.Computer.Clipboard.ContainsText = True Then

            Dim myRows As New List(Of String())
            Dim myClipText As String = My.Computer.Clipboard.GetText
            Dim myClipLines() As String = Split(myClipText, vbCrLf)
            Dim myCellCount As Integer
            For i = 0 To myClipLines.Length - 1
                Dim mySelRow() As String = Split(myClipLines(i), vbTab)
                ' A blank last line, the one after a trailing CRLF, is skipped; a blank line before
                ' it is an empty value. Lines split only on CRLF, so LF-only text stays one row.
                If mySelRow.Length <= 1 And Trim(mySelRow(0)) = "" And i = myClipLines.Length - 1 Then Continue For
                ' The first line fixes the number of tab fields every later line must have; a
                ' mismatch stops before any cell changes.
                If i = 0 Then
                    myCellCount = mySelRow.Length
                Else
                    If myCellCount <> mySelRow.Length Then
                        MsgBox("The data on clipboard is inconsistent.", vbExclamation, My.Application.Info.ProductName)
                        Exit Sub
                    End If
                End If

                myRows.Add(mySelRow)
            Next

            Dim myRowCount As Integer = myRows.Count

            ' handle the case of a single value ... paste the value into multiple selected cells
            If myCellCount = 1 And myRowCount = 1 Then
                PasteStringToSelection(ToGrid, myRows(0)(0))
                Exit Sub
            End If

            ' Anything larger than one value is pasted as a block from the selection's top-left.
            ' Clip text that is a lone blank line leaves myRows empty and myCellCount 0, so the
            ' block paste changes no value.
            PasteByClipArea(ToGrid, False, myCellCount, myRowCount, myRows)

        Else
            MsgBox("The clipboard is empty.", vbExclamation, My.Application.Info.ProductName)
        End If

    End Sub

    Private Sub PasteStringToSelection(ByRef ToGrid As DataGridView, ByVal ValueToPaste As String)

        ' just paste the string to the current selection... no need for conversion
        For Each mycell As DataGridViewCell In ToGrid.SelectedCells
            ' Read-only cells keep their value.
            If mycell.ReadOnly = False Then
                mycell.Value = ValueToPaste
            End If
        Next

    End Sub

    Private Sub PasteByClipArea(ByRef ToGrid As DataGridView, ByVal InsertRows As Boolean, ByVal ClipCellCount As Integer, ByVal ClipRowCount As Integer, ByVal TmpRows As List(Of String()))
        ' this is the pasting for an area the same size or smaller than the clip area

        Dim RealColOrder As List(Of Integer) = GetVisibleColsFromGrid(ToGrid)
        ' The bounds are read before ClearSelection below; in the other order there would be no
        ' selection to anchor the block at. Cells written become the new selection; read-only
        ' cells are skipped and stay unselected.
        Dim SelectionBounds As New SelectionBoundsClass(ToGrid, RealColOrder)

        ' reset the selection to blank
        ToGrid.ClearSelection()

        For iClipRow As Integer = 0 To ClipRowCount - 1
            ' With nothing selected, FirstRow is Integer.MaxValue, so the first row already fails
            ' the row-count test and nothing is pasted. A 2×3 clip anchored at row 4, display
            ' position 1, fills rows 4–5 and display positions 1–3, as far as the grid reaches.
            Dim ActRow As Integer = iClipRow + SelectionBounds.FirstRow

            ' make no more rows than currently exist
            If ActRow >= ToGrid.Rows.Count Then Exit For

            ' select each cell
            For iClipCol As Integer = 0 To ClipCellCount - 1
                Dim TmpCol As Integer = SelectionBounds.FirstCol + iClipCol

                ' do not allow too many cols
                If TmpCol >= RealColOrder.Count Then Continue For
                ' Maps the display position back to the grid column index.
                Dim ActCol As Integer = RealColOrder(TmpCol)
                If ToGrid.Item(ActCol, ActRow).ReadOnly = False Then
                    ' get the value
                    Dim ItemVal As String = TmpRows(iClipRow)(iClipCol)
                    ToGrid.Item(ActCol, ActRow).Value = ItemVal
                    ToGrid.Item(ActCol, ActRow).Selected = True
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Bounding box of the selected cells, with rows as row indexes and columns as positions in
    ''' RealColOrder, so hidden columns are left out. The sentinels mean an empty selection ends
    ''' with First above Last, which makes For First To Last loops run zero times.
    ''' </summary>
    Public Class SelectionBoundsClass

        Public FirstRow As Integer = Integer.MaxValue
        Public LastRow As Integer = Integer.MinValue
        Public FirstCol As Integer = Integer.MaxValue
        Public LastCol As Integer = Integer.MinValue

        Public Sub New(ByVal FromGrid As DataGridView, ByVal RealColOrder As List(Of Integer))

            FirstRow = Integer.MaxValue
            LastRow = Integer.MinValue
            FirstCol = Integer.MaxValue
            LastCol = Integer.MinValue

            ' get the bounds of the selection
            For myColOrderedIndex As Integer = 0 To RealColOrder.Count - 1
                ' Every visible cell is visited, so the cost is rows times visible columns.
                For myRow As Integer = 0 To FromGrid.Rows.Count - 1
                    Dim myRealCol As Integer = RealColOrder(myColOrderedIndex)
                    Dim myRealRow As Integer = myRow
                    If FromGrid(myRealCol, myRealRow).Selected Then
                        FirstRow = Math.Min(FirstRow, myRealRow)
                        LastRow = Math.Max(LastRow, myRealRow)
                        ' Columns are kept as display positions; callers map them back through the
                        ' same RealColOrder.
                        FirstCol = Math.Min(FirstCol, myColOrderedIndex)
                        LastCol = Math.Max(LastCol, myColOrderedIndex)
                    End If
                Next
            Next

        End Sub

    End Class

#End Region

End Module
