Imports System.Threading

' The forms live on one thread, so every test runs on the same one.
<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

''' <summary>
''' The program's own forms, as My.Forms hands them to each other, and the files the tests work on.
''' </summary>
Public Class Program
    Implements IDisposable

    Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "JalreZo.Tests." & Guid.NewGuid.ToString("N"))
    Public Shared ReadOnly SettingsFolder As String = IO.Path.Combine(Application.StartupPath, "Settings")

    Public Sub New()
        IO.Directory.CreateDirectory(Folder)
        ' The build makes this folder beside the program; the tests run in the test host's folder.
        IO.Directory.CreateDirectory(SettingsFolder)
        Start.Canceller = False
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(Folder, True)
        IO.Directory.Delete(SettingsFolder, True)
    End Sub

    Public Shared ReadOnly Property Launcher As Start
        Get
            Return JalreZo.My.MyProject.Forms.Start
        End Get
    End Property

    Public Shared ReadOnly Property Editor As FormEditor
        Get
            Return JalreZo.My.MyProject.Forms.FormEditor
        End Get
    End Property

    Public Shared ReadOnly Property Renamer As FormRenamer
        Get
            Return JalreZo.My.MyProject.Forms.FormRenamer
        End Get
    End Property

    ''' <summary>
    ''' Runs the message loop, timers included, until the condition holds.
    ''' </summary>
    Public Shared Sub Pump(ByVal Condition As Func(Of Boolean))
        Dim Until As Date = Now.AddSeconds(30)
        Do Until Condition()
            If Now > Until Then Throw New TimeoutException()
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Shows the window and adds the files to its list as Add Files does, then waits until the
    ''' adding is over and the buttons are back.
    ''' </summary>
    Public Shared Sub ShowWithFiles(ByVal TheForm As Form, ByVal Grid As DataGridView, ByVal Target As AddFiles.Target, ByVal ParamArray Files() As String)
        Editor.Show()
        Renamer.Show()
        Grid.Rows.Clear()
        Call New AddFiles().AddItems(Files, Grid, Target)
        Pump(Function() Start.AGState = Start.AudioGenieSate.Idle AndAlso Grid.Rows.Count = Files.Length AndAlso Grid.Enabled)
        Grid.ClearSelection()
    End Sub

    ''' <summary>
    ''' Clicks the button and waits until the run is over and the list is enabled again.
    ''' </summary>
    Public Shared Sub Run(ByVal TheButton As Button, ByVal Grid As DataGridView)
        TheButton.PerformClick()
        Pump(Function() Start.AGState = Start.AudioGenieSate.Idle AndAlso Grid.Enabled)
    End Sub

    ''' <summary>
    ''' Writes a short MPEG-1 Layer III file (silent 128 kbit/s frames) with the given tags.
    ''' </summary>
    Public Function MakeMp3(ByVal Name As String, Optional ByVal Artist As String = Nothing, Optional ByVal Title As String = Nothing, Optional ByVal Track As String = Nothing) As String
        Dim ThePath As String = IO.Path.Combine(Folder, Name)
        Dim Frame(416) As Byte
        Frame(0) = &HFF : Frame(1) = &HFB : Frame(2) = &H90
        Using Stream As New IO.FileStream(ThePath, IO.FileMode.Create)
            For i As Integer = 1 To 20
                Stream.Write(Frame, 0, Frame.Length)
            Next
        End Using
        If Artist IsNot Nothing Then
            Using TheFile As TagLib.File = TagLib.File.Create(ThePath)
                TheFile.Tag.Performers = {Artist}
                TheFile.Tag.Title = Title
                If Track IsNot Nothing Then
                    TheFile.Tag.Track = CUInt(Split(Track, "/")(0))
                    TheFile.Tag.TrackCount = CUInt(Split(Track, "/")(1))
                End If
                TheFile.Save()
            End Using
        End If
        Return ThePath
    End Function

    Public Shared Function Tags(ByVal ThePath As String) As TagLib.File
        Using TheFile As TagLib.File = TagLib.File.Create(ThePath)
            Return TheFile
        End Using
    End Function

End Class

Public Module Events

    ''' <summary>
    ''' Raises a control's event as Windows Forms does, through its protected On... method.
    ''' </summary>
    Public Sub Raise(ByVal Target As Control, ByVal OnEvent As String, ByVal Args As EventArgs)
        Target.GetType().GetMethod(OnEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {Args.GetType()}, Nothing).Invoke(Target, {Args})
    End Sub

End Module
