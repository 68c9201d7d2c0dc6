' Holds the program's shared state and stores both windows' settings as plain text in a Settings
' folder beside the executable. On load it reads LastOpen.txt to choose whether the Renamer or the
' Editor window opens. Each save method deletes its file through DeleteFile, which also creates
' the folder when the delete fails, and then writes one value per line in a fixed order. The
' matching load method reads those lines back by position, so a field added on one side must go in
' the same place on the other. UpdateWindowState keeps the restored bounds that SaveSizes writes,
' and CheckIfUserExits writes LastOpen.txt and ends the process once both windows are hidden.
Option Strict On
Option Explicit On
Public Class Start
    Public Shared AGState As AudioGenieSate = AudioGenieSate.Idle
    ''' <summary>
    ''' There is a single AudioGenie2 instance for the whole program. Start_Load calls
    ''' DisablePopupKey on it before either window is shown.
    ''' </summary>
    Public Shared AG As New AudioGenie2
    Public Shared Canceller As Boolean = False
    ''' <summary>
    ''' Defaults to True. Start_Load replaces it with the first line of LastOpen.txt, and
    ''' CheckIfUserExits writes it back there.
    ''' </summary>
    Public Shared LastFormOpenWasFormRenamer As Boolean = True

    Public Shared AGFiles() As FullFileInfo
    Public Shared AGWorkingWithFileNumb As Integer
    Public Shared AGTotalNumbOfFiles As Integer
    Public Shared AGStartingTime As Integer

    ''' <summary>
    ''' Runs when this form loads. It passes a key string to AudioGenie first, then opens exactly
    ''' one of the two windows, based on the saved flag.
    ''' </summary>
    Private Sub Start_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        AG.DisablePopupKey("AUDIOGENIE_KEY_PLACEHOLDER")
        Dim TheSettingsLastOpen As String = IO.Path.Combine(Application.StartupPath, "Settings\LastOpen.txt")
        Dim TheFileStream As IO.FileStream = Nothing
        Try
            TheFileStream = New IO.FileStream(TheSettingsLastOpen, IO.FileMode.OpenOrCreate, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            Dim ToRead As New IO.StreamReader(TheFileStream)
            ' Only the first line matters. CheckIfUserExits writes the Boolean as the text True or
            ' False, which CBool converts back. Any other text, or an empty file that OpenOrCreate
            ' has just created, makes CBool throw.
            LastFormOpenWasFormRenamer = CBool(ToRead.ReadLine)
            ToRead.Close()
            TheFileStream.Close()
        Catch ex As Exception
            ' A missing file or an unreadable first line falls back to the Renamer window. The
            ' file is closed here too, so that the save on exit can delete it.
            LastFormOpenWasFormRenamer = True
            If TheFileStream IsNot Nothing Then TheFileStream.Close()
        End Try
        ' Select gives the chosen window focus right after it is shown.
        If LastFormOpenWasFormRenamer Then
            FormRenamer.Show()
            FormRenamer.Select()
        Else
            FormEditor.Show()
            FormEditor.Select()
        End If

    End Sub
    ''' <summary>
    ''' Picks the window, the Settings file names and the grid columns that the save and load
    ''' methods work on.
    ''' </summary>
    Public Enum WhichForm
        FormRenamer
        FormEditor
    End Enum
    Public Enum RenameResult
        [ERRORR]
        [EXISTS]
        [EMPTY]
        [RENAMED]
    End Enum
    ''' <summary>
    ''' In a Structure, members declared with Dim are public, just like the ones marked Public.
    ''' Because this is a value type, reading an element of AGFiles into a local gives a copy, so
    ''' changes must be written through AGFiles(i) itself.
    ''' </summary>
    Public Structure FullFileInfo
        Dim Tag As TagInfo
        Dim FullFilePath As String

        Public NewFilenameWithExtension As String
        Public GridIndex As Integer
        Public NoErrors As Boolean

        Dim ResultForRenaming As RenameResult
        Dim FullFilePathNewForRenaming As String
        Dim NoNewNameForRenaming As Boolean
        Dim Cancelled As Boolean

    End Structure
    ''' <summary>
    ''' Seven String fields, held inline in each FullFileInfo and copied along with it.
    ''' </summary>
    Public Structure TagInfo
        Dim Artist As String
        Dim Title As String
        Dim Album As String
        Dim Year As String
        Dim Genre As String
        Dim Comment As String
        Dim Track As String
    End Structure
    ''' <summary>
    ''' Hold each window's last size and location while it was in the Normal state, plus its last
    ''' WindowState. SaveSizes writes these rather than the live bounds, so a maximized window still
    ''' saves its restored geometry.
    ''' </summary>
    Public Shared RenamerNormalSize As Size
    Public Shared RenamerNormalLocation As Point
    Public Shared RenamerState As FormWindowState
    Public Shared EditorNormalSize As Size
    Public Shared EditorNormalLocation As Point
    Public Shared EditorState As FormWindowState

    ''' <summary>
    ''' Does nothing while either window is visible. Once both are hidden, it rewrites LastOpen.txt
    ''' with LastFormOpenWasFormRenamer and then ends the process with End. A failed write is
    ''' swallowed by the empty Catch, and the program still ends.
    ''' </summary>
    Public Sub CheckIfUserExits()
        If FormEditor.Visible = False And FormRenamer.Visible = False Then
            Dim TheSettingsLastOpen As String = IO.Path.Combine(Application.StartupPath, "Settings\LastOpen.txt")

            Try
                ' The old file is deleted first because OpenOrCreate does not truncate. DeleteFile
                ' also creates the Settings folder if it is missing, so the stream below can be
                ' opened.
                DeleteFile(TheSettingsLastOpen)
                Dim TheFileStream As New IO.FileStream(TheSettingsLastOpen, IO.FileMode.OpenOrCreate, IO.FileAccess.Write, IO.FileShare.ReadWrite)
                Dim WriteTo As New IO.StreamWriter(TheFileStream)
                ' Boolean.ToString writes True or False, which is the text that Start_Load's CBool
                ' expects.
                WriteTo.WriteLine(LastFormOpenWasFormRenamer)
                WriteTo.Flush()
                WriteTo.Close()
                TheFileStream.Close()
            Catch ex As Exception

            End Try
            End
        End If
    End Sub
    ''' <summary>
    ''' Records the bounds of the given window for SaveSizes. A zero width or height returns early
    ''' and keeps the earlier values. Size and location are copied only in the Normal state, while
    ''' the state itself is always copied. For example, maximizing the Renamer stores Maximized in
    ''' RenamerState and leaves RenamerNormalSize at the size it had before.
    ''' </summary>
    Public Sub UpdateWindowState(ByVal TheForm As WhichForm)
        Dim Kokoa As Size
        If TheForm = WhichForm.FormRenamer Then
            Kokoa = FormRenamer.Size
            If Kokoa.Width = 0 Or Kokoa.Height = 0 Then Exit Sub

            If FormRenamer.WindowState = FormWindowState.Normal Then
                RenamerNormalSize = Kokoa
                RenamerNormalLocation = FormRenamer.Location
            End If
            RenamerState = FormRenamer.WindowState
        End If

        If TheForm = WhichForm.FormEditor Then
            Kokoa = FormEditor.Size
            If Kokoa.Width = 0 Or Kokoa.Height = 0 Then Exit Sub

            If FormEditor.WindowState = FormWindowState.Normal Then
                EditorNormalSize = Kokoa
                EditorNormalLocation = FormEditor.Location
            End If
            EditorState = FormEditor.WindowState
        End If
    End Sub

    ''' <summary>
    ''' Writes the window's geometry to RenamerS.txt or EditorS.txt as size "W;H", location "X;Y",
    ''' one width per grid column, and then the state as an integer. A Renamer at 800x600 placed at
    ''' (10,20) gives "800;600", "10;20", five widths and 0 for Normal: eight lines in all. The
    ''' Editor writes thirteen lines. Any error is silently ignored.
    ''' </summary>
    Public Sub SaveSizes(ByVal TheForm As WhichForm)
        Dim SaveTo As String
        ' IIf returns Object, so Option Strict requires the CStr. Any value other than FormEditor
        ' selects the Renamer file.
        SaveTo = CStr(IIf(TheForm = WhichForm.FormEditor, "Editor", "Renamer"))

        Dim TheSettingsSize As String = IO.Path.Combine(Application.StartupPath, "Settings\" & SaveTo & "S.txt")

        Try
            ' The delete is needed because OpenOrCreate keeps old bytes past the new end. Without
            ' it, a file whose new content is shorter would keep the tail of the previous one.
            DeleteFile(TheSettingsSize)
            Dim TheFileStream As New IO.FileStream(TheSettingsSize, IO.FileMode.OpenOrCreate, IO.FileAccess.Write, IO.FileShare.ReadWrite)
            Dim WriteTo As New IO.StreamWriter(TheFileStream)
            If TheForm = WhichForm.FormRenamer Then
                WriteTo.WriteLine(CStr(RenamerNormalSize.Width) & ";" & CStr(RenamerNormalSize.Height))
                WriteTo.WriteLine(CStr(RenamerNormalLocation.X) & ";" & CStr(RenamerNormalLocation.Y))
                ' These column Names, and their order, must match the TheColumns list in
                ' LoadSizes, which reads the widths back in that sequence.
                WriteTo.WriteLine(FormRenamer.Lista.Columns.Item("Folder").Width)
                WriteTo.WriteLine(FormRenamer.Lista.Columns.Item("Filename").Width)
                WriteTo.WriteLine(FormRenamer.Lista.Columns.Item("Extension").Width)
                WriteTo.WriteLine(FormRenamer.Lista.Columns.Item("NewFilename").Width)
                WriteTo.WriteLine(FormRenamer.Lista.Columns.Item("NewExtension").Width)
                ' The state is stored as its enum number: 0 for Normal, 1 for Minimized, 2 for
                ' Maximized.
                WriteTo.WriteLine(CInt(RenamerState))
            Else
                WriteTo.WriteLine(CStr(EditorNormalSize.Width) & ";" & CStr(EditorNormalSize.Height))
                WriteTo.WriteLine(CStr(EditorNormalLocation.X) & ";" & CStr(EditorNormalLocation.Y))
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("FilenameAndExtension").Width)
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("Artist").Width)
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("SongTitle").Width)
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("Album").Width)
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("Year").Width)
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("Genre").Width)
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("Comment").Width)
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("Track").Width)
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("TotalTracks").Width)
                WriteTo.WriteLine(FormEditor.Lista.Columns.Item("Folder").Width)
                WriteTo.WriteLine(CInt(EditorState))
            End If
            WriteTo.Flush()
            WriteTo.Close()
            TheFileStream.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads back what SaveSizes wrote, in the same line order, and applies it to the window. A
    ''' missing or bad file leaves the designer's values. Either way the shared normal bounds then
    ''' hold the window's own, so SaveSizes never writes an empty size for a window never moved.
    ''' </summary>
    Public Sub LoadSizes(ByVal TheForm As WhichForm)
        Dim LoadFrom As String
        LoadFrom = CStr(IIf(TheForm = WhichForm.FormEditor, "Editor", "Renamer"))

        Dim TheSettingsSize As String = IO.Path.Combine(Application.StartupPath, "Settings\" & LoadFrom & "S.txt")
        Dim TheWindow As Form
        Dim TheGrid As DataGridView
        Dim TheColumns() As String
        If TheForm = WhichForm.FormRenamer Then
            TheWindow = FormRenamer
            TheGrid = FormRenamer.Lista
            ' The column order here must match the order in which SaveSizes writes the widths.
            TheColumns = {"Folder", "Filename", "Extension", "NewFilename", "NewExtension"}
        Else
            TheWindow = FormEditor
            TheGrid = FormEditor.Lista
            TheColumns = {"FilenameAndExtension", "Artist", "SongTitle", "Album", "Year", "Genre", "Comment", "Track", "TotalTracks", "Folder"}
        End If

        Try
            ' Everything is parsed before anything is applied, so a bad file changes nothing.
            Dim Lines() As String = IO.File.ReadAllLines(TheSettingsSize)
            ' The first two lines are split on ";". For example, "800;600" becomes {"800","600"}
            ' and then New Size(800, 600). A line without ";" makes index 1 throw.
            Dim SizeParts() As String = Lines(0).Split(";"c)
            Dim LocationParts() As String = Lines(1).Split(";"c)
            Dim NewSize As New Size(CInt(SizeParts(0)), CInt(SizeParts(1)))
            Dim NewLocation As New Point(CInt(LocationParts(0)), CInt(LocationParts(1)))
            Dim Widths(TheColumns.Length - 1) As Integer
            For i As Integer = 0 To TheColumns.Length - 1
                Widths(i) = CInt(Lines(2 + i))
            Next
            ' The state sits on the line after the widths: index 7 for the Renamer (2 + 5) and
            ' index 12 for the Editor (2 + 10). A shorter file throws here, before anything has
            ' been applied.
            Dim NewState As FormWindowState = CType(CInt(Lines(2 + TheColumns.Length)), FormWindowState)

            ' Manual start position makes the form use the stored Location when it is shown,
            ' rather than a default placement.
            TheWindow.StartPosition = FormStartPosition.Manual
            TheWindow.Size = NewSize
            TheWindow.Location = NewLocation
            For i As Integer = 0 To TheColumns.Length - 1
                TheGrid.Columns.Item(TheColumns(i)).Width = Widths(i)
            Next
            ' The normal bounds are taken before the state may maximize the window.
            UpdateWindowState(TheForm)
            TheWindow.WindowState = NewState
        Catch ex As Exception

        End Try
        ' After a successful load, this second call records NewState. If NewState is Maximized,
        ' only the state field changes, because the size copy runs only in the Normal state.
        UpdateWindowState(TheForm)
    End Sub

    ''' <summary>
    ''' Writes the window's options to Renamer.txt or Editor.txt, one control value per line: 21
    ''' lines for the Renamer and 10 for the Editor. Booleans become True or False and text is
    ''' written as is. Each value must stay on a single line, because LoadSettings reads them back
    ''' by position.
    ''' </summary>
    Public Sub SaveSettings(ByVal TheForm As WhichForm)
        Dim SaveTo As String
        SaveTo = CStr(IIf(TheForm = WhichForm.FormEditor, "Editor", "Renamer"))

        Dim TheSettings As String = IO.Path.Combine(Application.StartupPath, "Settings\" & SaveTo & ".txt")

        Try
            DeleteFile(TheSettings)
            Dim TheFileStream As New IO.FileStream(TheSettings, IO.FileMode.OpenOrCreate, IO.FileAccess.Write, IO.FileShare.ReadWrite)
            Dim WriteTo As New IO.StreamWriter(TheFileStream)

            If TheForm = WhichForm.FormRenamer Then
                WriteTo.WriteLine(FormRenamer.CheckBox_CaseSelection.Checked)
                WriteTo.WriteLine(FormRenamer.CheckBox_RestrictFileTypes.Checked)
                WriteTo.WriteLine(FormRenamer.TextBox_AcceptedFileTypes.Text)
                WriteTo.WriteLine(FormRenamer.TextBox_FilenameSyntax.Text)
                WriteTo.WriteLine(FormRenamer.RadioButton_UCase.Checked)
                WriteTo.WriteLine(FormRenamer.RadioButton_LCase.Checked)
                WriteTo.WriteLine(FormRenamer.RadioButton_Custom.Checked)
                WriteTo.WriteLine(FormRenamer.TextBox_CustomFileExtension.Text)
                WriteTo.WriteLine(FormRenamer.RadioButton_NoChange.Checked)
                WriteTo.WriteLine(FormRenamer.CheckBox_ForceFix.Checked)
                WriteTo.WriteLine(FormRenamer.CheckBox_AutoFix.Checked)
                WriteTo.WriteLine(FormRenamer.CheckBox_Filename_RemoveTrack.Checked)
                WriteTo.WriteLine(FormRenamer.CheckBox_Filename_RemoveGroup.Checked)
                WriteTo.WriteLine(FormRenamer.TextBox_MaxGroupTagLength.Text)
                WriteTo.WriteLine(FormRenamer.CheckBox_Filename_Capitalize.Checked)
                WriteTo.WriteLine(FormRenamer.CheckBox_Filename_Replace.Checked)
                WriteTo.WriteLine(FormRenamer.CheckBox_Filename_RemoveSpace.Checked)
                WriteTo.WriteLine(FormRenamer.CheckBox_Filename_AddSpace.Checked)
                WriteTo.WriteLine(FormRenamer.TextBox_Replacements.Text)
                WriteTo.WriteLine(FormRenamer.TextBox_Delimeter.Text)
                WriteTo.WriteLine(FormRenamer.CheckBox_UseWildcards.Checked)
            Else
                ' The Editor writes AcceptedFileTypes before RestrictFileTypes, the reverse of the
                ' Renamer's order. LoadSettings follows the same per-window order.
                WriteTo.WriteLine(FormEditor.CheckBox_CaseSelection.Checked)
                WriteTo.WriteLine(FormEditor.TextBox_AcceptedFileTypes.Text)
                WriteTo.WriteLine(FormEditor.CheckBox_RestrictFileTypes.Checked)
                WriteTo.WriteLine(FormEditor.TextBox_FilenameSyntax.Text)
                WriteTo.WriteLine(FormEditor.CheckBox_ClearOtherFields.Checked)
                WriteTo.WriteLine(FormEditor.TextBox_StringToSearch.Text)
                WriteTo.WriteLine(FormEditor.TextBox_Delimeter.Text)
                WriteTo.WriteLine(FormEditor.TextBox_Replacements.Text)
                WriteTo.WriteLine(FormEditor.TextBox_DelimeterReplace.Text)
                WriteTo.WriteLine(FormEditor.CheckBox_UseWildcards.Checked)
            End If

            WriteTo.Flush()
            WriteTo.Close()
            TheFileStream.Close()
        Catch ex As Exception
            ' Unlike SaveSizes, a failure here is reported to the user.
            MsgBox("Error saving settings!", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the window's option controls either from its settings file or, when UseDefaults is
    ''' True or reading fails, from fixed defaults. InformWithMsgBox only controls whether a read
    ''' failure shows a message. Tapahtui records that the read failed.
    ''' </summary>
    Public Sub LoadSettings(ByVal UseDefaults As Boolean, ByVal TheForm As WhichForm, ByVal InformWithMsgBox As Boolean)
        Dim SaveTo As String
        SaveTo = CStr(IIf(TheForm = WhichForm.FormEditor, "Editor", "Renamer"))

        Dim TheSettings As String = IO.Path.Combine(Application.StartupPath, "Settings\" & SaveTo & ".txt")
        Dim Tapahtui As Boolean = False

        If UseDefaults = False Then
            Dim TheFileStream As IO.FileStream = Nothing
            Try
                ' A missing file is created empty here. Its first ReadLine then gives no text, the
                ' first CBool throws, and the defaults below apply.
                TheFileStream = New IO.FileStream(TheSettings, IO.FileMode.OpenOrCreate, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim ToRead As New IO.StreamReader(TheFileStream)
                If TheForm = WhichForm.FormRenamer Then
                    FormRenamer.CheckBox_CaseSelection.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.CheckBox_RestrictFileTypes.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.TextBox_AcceptedFileTypes.Text = ToRead.ReadLine()
                    FormRenamer.TextBox_FilenameSyntax.Text = ToRead.ReadLine()
                    FormRenamer.RadioButton_UCase.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.RadioButton_LCase.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.RadioButton_Custom.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.TextBox_CustomFileExtension.Text = ToRead.ReadLine()
                    FormRenamer.RadioButton_NoChange.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.CheckBox_ForceFix.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.CheckBox_AutoFix.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.CheckBox_Filename_RemoveTrack.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.CheckBox_Filename_RemoveGroup.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.TextBox_MaxGroupTagLength.Text = ToRead.ReadLine()
                    FormRenamer.CheckBox_Filename_Capitalize.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.CheckBox_Filename_Replace.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.CheckBox_Filename_RemoveSpace.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.CheckBox_Filename_AddSpace.Checked = CBool(ToRead.ReadLine)
                    FormRenamer.TextBox_Replacements.Text = ToRead.ReadLine()
                    FormRenamer.TextBox_Delimeter.Text = ToRead.ReadLine()
                    FormRenamer.CheckBox_UseWildcards.Checked = CBool(ToRead.ReadLine)
                Else
                    FormEditor.CheckBox_CaseSelection.Checked = CBool(ToRead.ReadLine)
                    FormEditor.TextBox_AcceptedFileTypes.Text = ToRead.ReadLine()
                    FormEditor.CheckBox_RestrictFileTypes.Checked = CBool(ToRead.ReadLine)
                    FormEditor.TextBox_FilenameSyntax.Text = ToRead.ReadLine()
                    FormEditor.CheckBox_ClearOtherFields.Checked = CBool(ToRead.ReadLine)
                    FormEditor.TextBox_StringToSearch.Text = ToRead.ReadLine()
                    FormEditor.TextBox_Delimeter.Text = ToRead.ReadLine()
                    FormEditor.TextBox_Replacements.Text = ToRead.ReadLine()
                    FormEditor.TextBox_DelimeterReplace.Text = ToRead.ReadLine()
                    FormEditor.CheckBox_UseWildcards.Checked = CBool(ToRead.ReadLine)

                End If
                ToRead.Close()
                TheFileStream.Close()
            Catch ex As Exception
                If InformWithMsgBox Then
                    MsgBox("Error loading settings!", MsgBoxStyle.Critical)
                End If
                ' Fields already read before the failure are then overwritten by the defaults
                ' below, so a partly read file never mixes with defaults. The file is closed here
                ' too, so that the next save can delete it.
                Tapahtui = True
                If TheFileStream IsNot Nothing Then TheFileStream.Close()
            End Try
        End If

        ' This block runs both for an explicit reset and after a failed read. In the Renamer
        ' defaults, only RadioButton_LCase is checked among the four radio buttons.
        If UseDefaults Or Tapahtui Then
            If TheForm = WhichForm.FormRenamer Then
                FormRenamer.CheckBox_CaseSelection.Checked = False
                FormRenamer.CheckBox_RestrictFileTypes.Checked = True
                FormRenamer.TextBox_AcceptedFileTypes.Text = ".mp3;.ogg;.wma;.ape"
                FormRenamer.TextBox_FilenameSyntax.Text = "%1 - %2"
                FormRenamer.RadioButton_UCase.Checked = False
                FormRenamer.RadioButton_LCase.Checked = True
                FormRenamer.RadioButton_Custom.Checked = False
                FormRenamer.TextBox_CustomFileExtension.Text = ".Mp3"
                FormRenamer.RadioButton_NoChange.Checked = False
                FormRenamer.CheckBox_ForceFix.Checked = False
                FormRenamer.CheckBox_AutoFix.Checked = False
                FormRenamer.CheckBox_Filename_RemoveTrack.Checked = False
                FormRenamer.CheckBox_Filename_RemoveGroup.Checked = False
                FormRenamer.TextBox_MaxGroupTagLength.Text = "4"
                FormRenamer.CheckBox_Filename_Capitalize.Checked = True
                FormRenamer.CheckBox_Filename_Replace.Checked = True
                FormRenamer.CheckBox_Filename_RemoveSpace.Checked = True
                FormRenamer.CheckBox_Filename_AddSpace.Checked = True
                FormRenamer.TextBox_Replacements.Text = ""
                FormRenamer.TextBox_Delimeter.Text = ";"
                FormRenamer.CheckBox_UseWildcards.Checked = True
            Else
                FormEditor.CheckBox_CaseSelection.Checked = False
                FormEditor.TextBox_AcceptedFileTypes.Text = ".mp3;.ogg;.wma;.ape"
                FormEditor.CheckBox_RestrictFileTypes.Checked = True
                FormEditor.TextBox_FilenameSyntax.Text = "%1 - %2"

                FormEditor.CheckBox_ClearOtherFields.Checked = False
                FormEditor.TextBox_StringToSearch.Text = "=;(;)"
                FormEditor.TextBox_Delimeter.Text = ";"
                FormEditor.TextBox_Replacements.Text = ""
                FormEditor.TextBox_DelimeterReplace.Text = ";"
                FormEditor.CheckBox_UseWildcards.Checked = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Deletes the given file. File.Delete does nothing when the file is absent, but it throws when
    ''' the folder is missing. The catch then creates the folder from the file's directory part, so
    ''' the caller's following FileStream can create the file. A failure to create the folder is
    ''' ignored.
    ''' </summary>
    Public Sub DeleteFile(ByVal Tiedosto As String)
        Try
            IO.File.Delete(Tiedosto)
        Catch ex As Exception
            Try
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Tiedosto))
            Catch ex2 As Exception

            End Try
        End Try
    End Sub
    ''' <summary>
    ''' The values run from 0 to 16, with Idle at 8, which is AGState's starting value. Most
    ''' operations have an in-progress member and a matching Finished member.
    ''' </summary>
    Public Enum AudioGenieSate
        ReadingTags = 0
        RemovingTags = 1
        ReplacingTags = 2
        SavingTags = 3
        ReadingFinished = 4
        RemovingFinished = 5
        ReplacingFinished = 6
        SavingFinished = 7
        Idle = 8

        AddingFilesToRenamer = 9
        AddingFilesToEditor = 10
        AddingFilesToRenamerFinished = 11
        AddingFilesToEditorFinished = 12

        PreviewingFilenames = 13
        PreviewingFilenamesFinished = 14
        RenamingFilenames = 15
        RenamingFilenamesFinished = 16
    End Enum
End Class
