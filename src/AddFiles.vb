' Fills either the renamer grid or the editor grid with files taken from a list of file and folder
' paths, and does the work on a background thread. AddItems prepares the forms, resets the shared
' counters and starts a thread that runs AddFileArgs.StartAdding. That method calls
' FilesAndFolders and then Done. Folders are walked recursively. Each file goes to AddFile through
' the grid's Invoke, so rows and counters are changed on the grid's thread. Start.Canceller is
' checked between items to stop early. The shared active-run counts decide when counters reset and
' when the finished state is set.
Imports System.IO
Imports System.Threading
Public Class AddFiles

    Private Delegate Sub EndAddItemsDelegate(ByVal ThreadName As String, ByVal Target As Target)
    Private Delegate Sub AddItemDelegate(ByVal FullPath As String, ByVal DataGridView As DataGridView, ByVal Target As Target)
    Private Delegate Sub StartAddItemsDelegate(ByVal Items As Object(), ByVal DataGridView As DataGridView, ByVal Target As Target)
    Private Delegate Sub UpdateLabelStatus2Delegate(ByVal Label_Status2 As Label, ByVal AddToVal1 As Integer, ByVal AddToVal2 As Integer)
    ''' <summary>
    ''' Used only to give each started thread a distinct name. It is incremented on the calling
    ''' thread.
    ''' </summary>
    Shared ThreadCount As Integer
    ''' <summary>
    ''' Semicolon-separated extensions, read again on every AddFile call, so a change takes effect
    ''' from the next file.
    ''' </summary>
    Public Shared FormEditorTextBox_AcceptedFileTypes As String = ".mp3;.ogg;.wma;.ape"
    Public Shared FormEditorCheckBox_RestrictFileTypes As Boolean = True
    Public Shared FormRenamerTextBox_AcceptedFileTypes As String = ".mp3;.ogg;.wma;.ape"
    Public Shared FormRenamerCheckBox_RestrictFileTypes As Boolean = True
    'int type is 32 bit
    Public Shared AddingFilesToRenamer As Integer = 0
    ''' <summary>
    ''' Number of active runs per target. AddItems raises it and Done lowers it. Zero means idle,
    ''' which lets the next run reset the counters.
    ''' </summary>
    Public Shared AddingFilesToEditor As Integer = 0
    ''' <summary>
    ''' Added counts only accepted files, while Searched counts every file checked under the rules
    ''' in AddFile.
    ''' </summary>
    Public Shared FilesAddedRenamer As Integer = 0
    Public Shared FilesAddedEditor As Integer = 0
    Public Shared FilesSearchedEditor As Integer = 0
    Public Shared FilesSearchedRenamer As Integer = 0
    ''' <summary>
    ''' Chooses which settings, counters, state values and row layout a run uses.
    ''' </summary>
    Public Enum Target
        Renamer
        Editor
    End Enum

    ''' <summary>
    ''' Carries the run's data into the thread, because the thread starts a method with no
    ''' parameters.
    ''' </summary>
    Private Class AddFileArgs
        Public Items As Object() 'An item can be either a file or a folder
        Public DataGridView As DataGridView
        Public Target As Target
        Public StartDelegate As StartAddItemsDelegate
        Public EndDelegate As EndAddItemsDelegate
        ''' <summary>
        ''' Done runs after FilesAndFolders returns, including when it returned early because of
        ''' Start.Canceller.
        ''' </summary>
        Public Sub StartAdding()
            StartDelegate.Invoke(Items, DataGridView, Target)
            EndDelegate.Invoke(Thread.CurrentThread.Name, Target)
        End Sub
    End Class

    Private Sub FilesAndFolders(ByVal Items As Object(), ByVal DataGridView As DataGridView, ByVal Target As Target)
        For Each Item As Object In Items
            'Is this a file path
            'Check if the thread is canceled or not
            If Target = Target.Editor Then
                If Start.Canceller = True Then Exit Sub
            ElseIf Target = Target.Renamer Then
                If Start.Canceller = True Then Exit Sub
            End If
            ' A path that is neither an existing file nor an existing folder is skipped and not
            ' counted.
            If File.Exists(Item) = True Then
                ' Invoke runs AddFile on the grid's thread and waits for it, so each row is added
                ' before the next item is taken.
                If DataGridView.InvokeRequired = True Then
                    DataGridView.Invoke(New AddItemDelegate(AddressOf AddFile), Item.ToString, DataGridView, Target)
                Else
                    AddFile(Item.ToString, DataGridView, Target)
                End If
            ElseIf Directory.Exists(Item) = True Then
                ' Runs on the worker thread. AddDirectory marshals each file to the grid on its
                ' own.
                AddDirectory(Item.ToString, DataGridView, Target)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds one file as a row and updates the counters for its target. With restriction on, the
    ''' file's extension must match an entry in that target's list.
    ''' </summary>
    Private Sub AddFile(ByVal FilePath As String, ByVal DataGridView As DataGridView, ByVal Target As Target)
        Dim i As Integer = 0
        Dim AllowedFileTypes() As String = Nothing
        Dim CheckFileTypes As Boolean
        If Target = Target.Editor Then
            If Start.Canceller = True Then Exit Sub
            AllowedFileTypes = FormEditorTextBox_AcceptedFileTypes.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            CheckFileTypes = FormEditorCheckBox_RestrictFileTypes
        ElseIf Target = Target.Renamer Then
            If Start.Canceller = True Then Exit Sub
            AllowedFileTypes = FormRenamerTextBox_AcceptedFileTypes.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            CheckFileTypes = FormRenamerCheckBox_RestrictFileTypes
        End If
        ' With restriction off, every file is added and counted both as added and as searched.
        If CheckFileTypes = False Then
            If Target = Target.Editor Then
                FilesAddedEditor = FilesAddedEditor + 1
                FilesSearchedEditor = FilesSearchedEditor + 1
            ElseIf Target = Target.Renamer Then
                FilesAddedRenamer = FilesAddedRenamer + 1
                FilesSearchedRenamer = FilesSearchedRenamer + 1
            End If
            If Target = Target.Renamer Then
                With DataGridView
                    ' For "C:\Music\song.mp3" the renamer row is "", "C:\Music", "song", ".mp3".
                    .Rows.Add("", Path.GetDirectoryName(FilePath), Path.GetFileNameWithoutExtension(FilePath), Path.GetExtension(FilePath))
                End With
            ElseIf Target = Target.Editor Then
                With DataGridView
                    ' For the same file the editor row is "", "song.mp3", then eight empty cells,
                    ' then "C:\Music" in the eleventh column.
                    .Rows.Add("", Path.GetFileName(FilePath), "", "", "", "", "", "", "", "", Path.GetDirectoryName(FilePath))
                End With
            End If
        Else
            ' The first matching entry adds the row and leaves the loop, so ".mp3;mp3" still adds
            ' a file only once. If the list has no entries, such as ";", the loop never runs and
            ' the file is neither added nor counted.
            For Each CurrectFileType As String In AllowedFileTypes
                i = i + 1
                ' The match ignores case and the leading dot is optional, so "mp3" and
                ' ".MP3" both accept "song.Mp3". Empty entries, such as the one after a
                ' trailing ";", were dropped by the split, so every entry here has text.
                If UCase(Path.GetExtension(FilePath)) = IIf(Left(CurrectFileType, 1) = ".", "", ".") & UCase(CurrectFileType) Then
                    If Target = Target.Editor Then
                        FilesAddedEditor = FilesAddedEditor + 1
                        FilesSearchedEditor = FilesSearchedEditor + 1
                    ElseIf Target = Target.Renamer Then
                        FilesAddedRenamer = FilesAddedRenamer + 1
                        FilesSearchedRenamer = FilesSearchedRenamer + 1
                    End If
                    If Target = Target.Renamer Then
                        With DataGridView
                            .Rows.Add("", Path.GetDirectoryName(FilePath), Path.GetFileNameWithoutExtension(FilePath), Path.GetExtension(FilePath))
                        End With
                        Exit For
                    ElseIf Target = Target.Editor Then
                        With DataGridView
                            .Rows.Add("", Path.GetFileName(FilePath), "", "", "", "", "", "", "", "", Path.GetDirectoryName(FilePath))
                        End With
                        Exit For
                    End If
                    Exit For
                Else
                    ' A non-matching file counts as searched only when this is the last
                    ' entry in the list.
                    If i = AllowedFileTypes.Length Then
                        If Target = Target.Editor Then
                            FilesSearchedEditor = FilesSearchedEditor + 1
                        ElseIf Target = Target.Renamer Then
                            FilesSearchedRenamer = FilesSearchedRenamer + 1
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Lists the files first, then recurses into each subfolder. The two Try blocks are separate,
    ''' so an error listing files still lets the subfolders be walked, and the reverse.
    ''' </summary>
    Private Sub AddDirectory(ByVal Directory As String, ByVal DataGridView As DataGridView, ByVal Target As Target)
        Try
            ' "*" takes every file, and the extension filter is applied in AddFile.
            Dim Files() As String = System.IO.Directory.GetFiles(Directory, "*")
            For Each f As String In Files
                'Is this a file path
                'Check if the thread is canceled or not
                If Target = Target.Editor Then
                    ' Exit Sub leaves only this level. The caller checks Canceller again before
                    ' its next subfolder, so the recursion unwinds level by level.
                    If Start.Canceller = True Then Exit Sub
                ElseIf Target = Target.Renamer Then
                    If Start.Canceller = True Then Exit Sub
                End If
                If DataGridView.InvokeRequired = True Then
                    DataGridView.Invoke(New AddItemDelegate(AddressOf AddFile), f, DataGridView, Target)
                Else
                    AddFile(f, DataGridView, Target)
                End If
            Next
        Catch            ' If access is denied for the directory, just ignore it
        End Try
        Try
            Dim SubDirectories() As String = System.IO.Directory.GetDirectories(Directory, "*")
            For Each Dir As String In SubDirectories
                'Is this a file path
                'Check if the thread is canceled or not
                If Target = Target.Editor Then
                    If Start.Canceller = True Then Exit Sub
                ElseIf Target = Target.Renamer Then
                    If Start.Canceller = True Then Exit Sub
                End If
                ' Recursion depth follows folder depth.
                AddDirectory(Dir, DataGridView, Target)
            Next
        Catch            ' If access is denied for the directory, just ignore it
        End Try
    End Sub

    Private Sub Done(ByVal threadName As String, ByVal Target As Target)
        If Target = Target.Editor Then
            ' Done runs on the worker thread. The finished state is set only when the last
            ' active run for this target ends.
            ' Interlocked keeps the count right when this meets another run's start or end.
            If Interlocked.Decrement(AddingFilesToEditor) = 0 Then
                Start.AGState = Start.AudioGenieSate.AddingFilesToEditorFinished
            End If
        ElseIf Target = Target.Renamer Then
            If Interlocked.Decrement(AddingFilesToRenamer) = 0 Then
                Start.AGState = Start.AudioGenieSate.AddingFilesToRenamerFinished
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts one run for the given target and returns at once. The grid fills in as the worker
    ''' thread proceeds.
    ''' </summary>
    Public Sub AddItems(ByVal Items As Object(), ByVal DataGridView As DataGridView, ByVal Target As Target)
        Dim Args As AddFileArgs
        Dim T As Thread
        Try
            ' Each form's preparation has its own Try, so an exception from one form does not stop
            ' the other or the run.
            FormEditor.ChangeButtonState(False, Buttons.MainButtons, False)
            FormEditor.Cursor = Cursors.AppStarting
        Catch ex As Exception
        End Try
        Try
            FormRenamer.ChangeButtonState(False, Buttons.MainButtons, False)
            FormRenamer.Cursor = Cursors.AppStarting
        Catch ex As Exception
        End Try
        ' Canceller is shared by both targets, so starting a run also clears a cancel request for
        ' any run still going.
        Start.Canceller = False
        If Target = Target.Editor Then
            ' Counters and start time reset only when no run of this target is active. A second
            ' call made while one run is active keeps the totals and raises the count from 1 to 2.
            ' The finished state then waits until both runs have called Done.
            If AddingFilesToEditor = 0 Then
                FilesAddedEditor = 0
                FilesSearchedEditor = 0
                Start.AGStartingTime = My.Computer.Clock.TickCount
            End If
            Interlocked.Increment(AddingFilesToEditor)
            Start.AGState = Start.AudioGenieSate.AddingFilesToEditor
        ElseIf Target = Target.Renamer Then
            'If the thread is canceled and the user has already queued another thread for scanning
            If AddingFilesToRenamer = 0 Then
                FilesAddedRenamer = 0
                FilesSearchedRenamer = 0
                Start.AGStartingTime = My.Computer.Clock.TickCount
            End If
            Interlocked.Increment(AddingFilesToRenamer)
            Start.AGState = Start.AudioGenieSate.AddingFilesToRenamer
        End If
        Args = New AddFileArgs
        Args.Target = Target
        Args.Items = Items
        Args.DataGridView = DataGridView
        Args.StartDelegate = New StartAddItemsDelegate(AddressOf FilesAndFolders)
        Args.EndDelegate = New EndAddItemsDelegate(AddressOf Done)
        ' The thread runs at below-normal priority and as a background thread, so it does not keep
        ' the process alive on exit.
        T = New Thread(AddressOf Args.StartAdding)
        ThreadCount += 1
        T.Name = "Thread " & ThreadCount
        T.Priority = ThreadPriority.BelowNormal
        T.IsBackground = True
        T.Start()
    End Sub

    ''' <summary>
    ''' Wraps a single path in a one-element array and starts a run the same way.
    ''' </summary>
    Public Sub AddItems(ByVal Item As Object, ByVal DataGridView As DataGridView, ByVal Target As Target)
        AddItems(New Object() {Item}, DataGridView, Target)
    End Sub

End Class
