' Stand-in for the AudioGenie tag library, a Windows COM component that can't be had here. It
' holds only the members that JalreZo calls and hands the real work on to TagLibSharp. A file
' that can't be read or written throws; the callers catch that.
Public Class AudioGenie2

    Private Artist, Title, Album, Year, Genre, Comment, Track As String

    ''' <summary>
    ''' Takes the library's licence key. This stand-in accepts no key at all and shows no popup.
    ''' </summary>
    Public Function DisablePopupKey(ByVal Key As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Reads the file's tags; the AUDIO* properties then hold them until the next analysis.
    ''' </summary>
    Public Sub AUDIOAnalyzeFile(ByVal FileName As String)
        Using TheFile As TagLib.File = TagLib.File.Create(FileName)
            Dim Tag As TagLib.Tag = TheFile.Tag
            Artist = If(Tag.FirstPerformer, "")
            Title = If(Tag.Title, "")
            Album = If(Tag.Album, "")
            Year = If(Tag.Year = 0, "", CStr(Tag.Year))
            Genre = If(Tag.FirstGenre, "")
            Comment = If(Tag.Comment, "")
            Track = If(Tag.Track = 0, "", CStr(Tag.Track)) & If(Tag.TrackCount = 0, "", "/" & Tag.TrackCount)
        End Using
    End Sub

    Public Property AUDIOArtist As String
        Get
            Return Artist
        End Get
        Set(ByVal Value As String)
            Artist = Value
        End Set
    End Property

    Public Property AUDIOTitle As String
        Get
            Return Title
        End Get
        Set(ByVal Value As String)
            Title = Value
        End Set
    End Property

    Public Property AUDIOAlbum As String
        Get
            Return Album
        End Get
        Set(ByVal Value As String)
            Album = Value
        End Set
    End Property

    Public Property AUDIOYear As String
        Get
            Return Year
        End Get
        Set(ByVal Value As String)
            Year = Value
        End Set
    End Property

    Public Property AUDIOGenre As String
        Get
            Return Genre
        End Get
        Set(ByVal Value As String)
            Genre = Value
        End Set
    End Property

    Public Property AUDIOComment As String
        Get
            Return Comment
        End Get
        Set(ByVal Value As String)
            Comment = Value
        End Set
    End Property

    ''' <summary>
    ''' The track as "track/total", "track" or "".
    ''' </summary>
    Public Property AUDIOTrack As String
        Get
            Return Track
        End Get
        Set(ByVal Value As String)
            Track = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes the values of the AUDIO* properties into the file's tags.
    ''' </summary>
    Public Sub AUDIOSaveChangesToFile(ByVal FileName As String)
        Using TheFile As TagLib.File = TagLib.File.Create(FileName)
            Dim Tag As TagLib.Tag = TheFile.Tag
            Tag.Performers = Listed(Artist)
            Tag.Title = EmptyToNothing(Title)
            Tag.Album = EmptyToNothing(Album)
            Tag.Year = CUInt(Val(Year))
            Tag.Genres = Listed(Genre)
            Tag.Comment = EmptyToNothing(Comment)
            Dim Parts() As String = Split(If(Track, ""), "/")
            Tag.Track = CUInt(Val(Parts(0)))
            Tag.TrackCount = CUInt(Val(If(Parts.Length > 1, Parts(1), "")))
            TheFile.Save()
        End Using
    End Sub

    Public Sub ID3V2RemoveTagFromFile(ByVal FileName As String)
        RemoveTag(FileName, TagLib.TagTypes.Id3v2)
    End Sub

    Public Sub ID3V1RemoveTagFromFile(ByVal FileName As String)
        RemoveTag(FileName, TagLib.TagTypes.Id3v1)
    End Sub

    Public Sub APERemoveTagFromFile(ByVal FileName As String)
        RemoveTag(FileName, TagLib.TagTypes.Ape)
    End Sub

    Public Sub OGGRemoveTagFromFile(ByVal FileName As String)
        RemoveTag(FileName, TagLib.TagTypes.Xiph)
    End Sub

    ''' <summary>
    ''' TagLibSharp has no Lyrics3, so its block is cut out by hand: a Lyrics3v2 block ends in a
    ''' six-digit size and "LYRICS200", a Lyrics3v1 block in "LYRICSEND", each right before the
    ''' ID3v1 tag or at the end of the file, and both start with "LYRICSBEGIN".
    ''' </summary>
    Public Sub LYRICSRemoveTagFromFile(ByVal FileName As String)
        Dim Data() As Byte = IO.File.ReadAllBytes(FileName)
        Dim Content As String = System.Text.Encoding.GetEncoding(28591).GetString(Data)
        Dim TheEnd As Integer = Content.Length
        If TheEnd >= 128 AndAlso Content.Substring(TheEnd - 128, 3) = "TAG" Then TheEnd -= 128
        Dim Begin As Integer = -1
        If TheEnd >= 15 AndAlso Content.Substring(TheEnd - 9, 9) = "LYRICS200" Then
            Begin = TheEnd - 15 - CInt(Val(Content.Substring(TheEnd - 15, 6)))
        ElseIf TheEnd >= 9 AndAlso Content.Substring(TheEnd - 9, 9) = "LYRICSEND" Then
            Begin = Content.LastIndexOf("LYRICSBEGIN", TheEnd - 9, StringComparison.Ordinal)
        End If
        If Begin < 0 OrElse String.CompareOrdinal(Content, Begin, "LYRICSBEGIN", 0, 11) <> 0 Then Exit Sub
        Using Stream As New IO.FileStream(FileName, IO.FileMode.Open, IO.FileAccess.Write)
            Stream.Position = Begin
            Stream.Write(Data, TheEnd, Data.Length - TheEnd)
            Stream.SetLength(Begin + Data.Length - TheEnd)
        End Using
    End Sub

    Private Sub RemoveTag(ByVal FileName As String, ByVal Which As TagLib.TagTypes)
        Using TheFile As TagLib.File = TagLib.File.Create(FileName)
            If (TheFile.TagTypesOnDisk And Which) = TagLib.TagTypes.None Then Exit Sub
            ' TagLibSharp adds empty tags of the other kinds on opening, filled from the ones on disk;
            ' they go too, so that the save writes back only what was on disk, less this tag.
            TheFile.RemoveTags(Which Or Not TheFile.TagTypesOnDisk)
            TheFile.Save()
        End Using
    End Sub

    Private Shared Function Listed(ByVal Value As String) As String()
        Return If(String.IsNullOrEmpty(Value), New String() {}, New String() {Value})
    End Function

    Private Shared Function EmptyToNothing(ByVal Value As String) As String
        Return If(String.IsNullOrEmpty(Value), Nothing, Value)
    End Function

End Class
