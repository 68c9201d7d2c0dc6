' Runs batch jobs over the shared file list in Start, with each job walking Start.AGFiles from
' index 0 to Start.AGTotalNumbOfFiles - 1 through the Start.AG tag object. Each routine sets
' Start.AGState to a working value on entry and to a matching finished value on exit. It keeps the
' current index in Start.AGWorkingWithFileNumb, so other code can read progress while the job
' runs. A failure on one file is caught and recorded in that file's NoErrors flag, and the batch
' carries on. Because each Do...Loop tests its condition at the bottom, the body runs once before
' any count check, so the list is expected to hold at least one entry.
Imports System.IO

Module AudioGeniesBoss

    ''' <summary>
    ''' Loads each file with AUDIOAnalyzeFile, then copies seven fields (artist, title, album, year,
    ''' genre, comment, track) from Start.AG into that file's Tag. The properties are read right
    ''' after the analyze call on the same path, so they describe the current file.
    ''' </summary>
    Public Sub AGReadTags()
        Start.AGState = Start.AudioGenieSate.ReadingTags
        Start.AGWorkingWithFileNumb = 0
        Do
            Try
                ' If the analyze call or any property read throws, the Tag fields copied before
                ' the failure stay changed and NoErrors becomes False.
                Start.AG.AUDIOAnalyzeFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Artist = Start.AG.AUDIOArtist
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Title = Start.AG.AUDIOTitle
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Album = Start.AG.AUDIOAlbum
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Year = Start.AG.AUDIOYear
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Genre = Start.AG.AUDIOGenre
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Comment = Start.AG.AUDIOComment
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Track = Start.AG.AUDIOTrack
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = True
            Catch ex As Exception
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = False
            End Try

            ' The index moves forward before the cancel check, so the range below covers only
            ' files not yet reached. For example, with 5 files and a cancel seen after index 1,
            ' the index becomes 2 and files 2, 3 and 4 are marked Cancelled. The file just
            ' processed keeps its earlier Cancelled value. If the cancel is seen after the last
            ' file, the range is empty.
            Start.AGWorkingWithFileNumb += 1
            If Start.Canceller = True Then
                For i = Start.AGWorkingWithFileNumb To Start.AGTotalNumbOfFiles - 1
                    Start.AGFiles(i).Cancelled = True
                Next
                Exit Do
            Else
                ' Minus one because the index has already moved to the next file.
                Start.AGFiles(Start.AGWorkingWithFileNumb - 1).Cancelled = False
            End If
        Loop While Start.AGWorkingWithFileNumb < Start.AGTotalNumbOfFiles
        Start.AGState = Start.AudioGenieSate.ReadingFinished
    End Sub


    ''' <summary>
    ''' Writes each file's Tag fields back into the file through Start.AG, skipping files that are
    ''' read-only or missing.
    ''' </summary>
    Public Sub AGSaveTags()
        Start.AGState = Start.AudioGenieSate.SavingTags
        Start.AGWorkingWithFileNumb = 0
        Do
            Try
                Dim fi As New FileInfo(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                ' Or does not short-circuit, so both tests always run. Either one sends the file
                ' to the shared step with NoErrors False.
                If (fi.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Or _
                        Not File.Exists(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath) Then
                    Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = False
                    ' Jumps past the write but still lands on the cancel step, so a skipped file
                    ' is still counted and still handled on cancel.
                    GoTo NextFile
                End If
                ' The file is analyzed before the properties are set, so the values and
                ' AUDIOSaveChangesToFile both apply to this path.
                Start.AG.AUDIOAnalyzeFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.AUDIOArtist = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Artist
                Start.AG.AUDIOTitle = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Title
                Start.AG.AUDIOAlbum = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Album
                Start.AG.AUDIOYear = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Year
                Start.AG.AUDIOGenre = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Genre
                Start.AG.AUDIOComment = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Comment
                Start.AG.AUDIOTrack = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Track
                Start.AG.AUDIOSaveChangesToFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = True
            Catch ex As Exception
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = False
            End Try
NextFile:
            Start.AGWorkingWithFileNumb += 1
            If Start.Canceller = True Then
                For i = Start.AGWorkingWithFileNumb To Start.AGTotalNumbOfFiles - 1
                    Start.AGFiles(i).Cancelled = True
                Next
                Exit Do
            Else
                Start.AGFiles(Start.AGWorkingWithFileNumb - 1).Cancelled = False
            End If
        Loop While Start.AGWorkingWithFileNumb < Start.AGTotalNumbOfFiles
        Start.AGState = Start.AudioGenieSate.SavingFinished
    End Sub


    ''' <summary>
    ''' Strips five tag kinds from each writable file, in a fixed order: ID3v2, ID3v1, Lyrics, APE,
    ''' then Ogg.
    ''' </summary>
    Public Sub AGRemoveTags()
        Start.AGState = Start.AudioGenieSate.RemovingTags
        Start.AGWorkingWithFileNumb = 0
        Do
            Try
                Dim fi As New FileInfo(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                If (fi.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Or _
                        Not File.Exists(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath) Then
                    Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = False
                    GoTo NextFile
                End If
                ' If any removal throws, the later removals are skipped for this file and the
                ' earlier ones stay done. NoErrors then becomes False.
                Start.AG.ID3V2RemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.ID3V1RemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.LYRICSRemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.APERemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.OGGRemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = True
            Catch ex As Exception
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = False
            End Try
NextFile:
            Start.AGWorkingWithFileNumb += 1
            If Start.Canceller = True Then
                For i = Start.AGWorkingWithFileNumb To Start.AGTotalNumbOfFiles - 1
                    Start.AGFiles(i).Cancelled = True
                Next
                Exit Do
            Else
                Start.AGFiles(Start.AGWorkingWithFileNumb - 1).Cancelled = False
            End If
        Loop While Start.AGWorkingWithFileNumb < Start.AGTotalNumbOfFiles
        Start.AGState = Start.AudioGenieSate.RemovingFinished
    End Sub


    ''' <summary>
    ''' Strips every tag kind and then writes the held Tag fields into the file. Afterward, the file
    ''' carries only the values kept in Tag.
    ''' </summary>
    Public Sub AGReplaceTags()
        Start.AGState = Start.AudioGenieSate.ReplacingTags
        Start.AGWorkingWithFileNumb = 0
        Do
            Try
                Dim fi As New FileInfo(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                If (fi.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Or _
                        Not File.Exists(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath) Then
                    Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = False
                    GoTo NextFile
                End If
                Start.AG.ID3V2RemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.ID3V1RemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.LYRICSRemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.APERemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.OGGRemoveTagFromFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                ' The file is analyzed again after the removals, so Start.AG works on the stripped
                ' file before the new values are set and saved.
                Start.AG.AUDIOAnalyzeFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AG.AUDIOArtist = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Artist
                Start.AG.AUDIOTitle = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Title
                Start.AG.AUDIOAlbum = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Album
                Start.AG.AUDIOYear = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Year
                Start.AG.AUDIOGenre = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Genre
                Start.AG.AUDIOComment = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Comment
                Start.AG.AUDIOTrack = Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Track
                Start.AG.AUDIOSaveChangesToFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = True
            Catch ex As Exception
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = False
            End Try
NextFile:
            Start.AGWorkingWithFileNumb += 1
            If Start.Canceller = True Then
                For i = Start.AGWorkingWithFileNumb To Start.AGTotalNumbOfFiles - 1
                    Start.AGFiles(i).Cancelled = True
                Next
                Exit Do
            Else
                Start.AGFiles(Start.AGWorkingWithFileNumb - 1).Cancelled = False
            End If
        Loop While Start.AGWorkingWithFileNumb < Start.AGTotalNumbOfFiles
        Start.AGState = Start.AudioGenieSate.ReplacingFinished
    End Sub


    ''' <summary>
    ''' Runs the same read steps as AGReadTags. It reports progress under the PreviewingFilenames
    ''' states instead of the reading states.
    ''' </summary>
    Public Sub AGPreviewFilenames()
        Start.AGState = Start.AudioGenieSate.PreviewingFilenames
        Start.AGWorkingWithFileNumb = 0
        Do
            Try
                Start.AG.AUDIOAnalyzeFile(Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath)
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Artist = Start.AG.AUDIOArtist
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Title = Start.AG.AUDIOTitle
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Album = Start.AG.AUDIOAlbum
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Year = Start.AG.AUDIOYear
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Genre = Start.AG.AUDIOGenre
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Comment = Start.AG.AUDIOComment
                Start.AGFiles(Start.AGWorkingWithFileNumb).Tag.Track = Start.AG.AUDIOTrack
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = True
            Catch ex As Exception
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = False
            End Try

            Start.AGWorkingWithFileNumb += 1
            If Start.Canceller = True Then
                For i = Start.AGWorkingWithFileNumb To Start.AGTotalNumbOfFiles - 1
                    Start.AGFiles(i).Cancelled = True
                Next
                Exit Do
            Else
                Start.AGFiles(Start.AGWorkingWithFileNumb - 1).Cancelled = False
            End If
        Loop While Start.AGWorkingWithFileNumb < Start.AGTotalNumbOfFiles
        Start.AGState = Start.AudioGenieSate.PreviewingFilenamesFinished
    End Sub


    ''' <summary>
    ''' Renames each file to FullFilePathNewForRenaming and records the outcome in
    ''' ResultForRenaming. Here NoErrors True means an outcome was recorded, not that the rename
    ''' worked.
    ''' </summary>
    Public Sub AGRenameFilenames()
        Start.AGState = Start.AudioGenieSate.RenamingFilenames
        Start.AGWorkingWithFileNumb = 0
        Do
            Try
                Dim fullFilePath As String = Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePath
                Dim newFullFilePath As String = Start.AGFiles(Start.AGWorkingWithFileNumb).FullFilePathNewForRenaming
                Dim fi As New FileInfo(fullFilePath)
                ' The checks are tested in order, so a read-only or missing source is reported as
                ' ERRORR even when its target exists or it has no new name.
                If (fi.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Or _
                        Not File.Exists(fullFilePath) Then
                    Start.AGFiles(Start.AGWorkingWithFileNumb).ResultForRenaming = Start.RenameResult.ERRORR
                ElseIf File.Exists(newFullFilePath) And Not UCase(newFullFilePath) = UCase(fullFilePath) Then
                    Start.AGFiles(Start.AGWorkingWithFileNumb).ResultForRenaming = Start.RenameResult.EXISTS
                ElseIf Start.AGFiles(Start.AGWorkingWithFileNumb).NoNewNameForRenaming Then
                    Start.AGFiles(Start.AGWorkingWithFileNumb).ResultForRenaming = Start.RenameResult.EMPTY
                Else
                    Try
                        ' Rename here is the Visual Basic runtime call, and it throws on failure.
                        ' Failures are caught by the inner Try and mapped to ERRORR.
                        Rename(fullFilePath, newFullFilePath)
                        ' Success means the new path exists and the old one is gone. For a
                        ' case-only rename both paths name the same file, so only the new path's
                        ' existence is checked. For example, with a.mp3 renamed to A.MP3, both
                        ' File.Exists calls return True, and the second test reports RENAMED.
                        If (File.Exists(newFullFilePath) And Not File.Exists(fullFilePath)) Or (UCase(newFullFilePath) = UCase(fullFilePath) And File.Exists(newFullFilePath)) Then
                            Start.AGFiles(Start.AGWorkingWithFileNumb).ResultForRenaming = Start.RenameResult.RENAMED
                        Else
                            Start.AGFiles(Start.AGWorkingWithFileNumb).ResultForRenaming = Start.RenameResult.ERRORR
                        End If
                    Catch ex As Exception
                        Start.AGFiles(Start.AGWorkingWithFileNumb).ResultForRenaming = Start.RenameResult.ERRORR
                    End Try
                End If
                ' Every outcome branch reaches this line, including ERRORR, because rename errors
                ' never leave the inner Try.
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = True
            Catch ex As Exception
                Start.AGFiles(Start.AGWorkingWithFileNumb).NoErrors = False
            End Try

            ' Shares the cancel step used by the other routines: files not yet reached are marked
            ' Cancelled, and otherwise the finished file is marked not cancelled.
            Start.AGWorkingWithFileNumb += 1
            If Start.Canceller = True Then
                For i = Start.AGWorkingWithFileNumb To Start.AGTotalNumbOfFiles - 1
                    Start.AGFiles(i).Cancelled = True
                Next
                Exit Do
            Else
                Start.AGFiles(Start.AGWorkingWithFileNumb - 1).Cancelled = False
            End If
        Loop While Start.AGWorkingWithFileNumb < Start.AGTotalNumbOfFiles
        Start.AGState = Start.AudioGenieSate.RenamingFilenamesFinished
    End Sub


End Module
