' Stand-in for Visual Basic's Rename, compiled into the program so that AudioGeniesBoss's call
' binds to it. Mono's Rename throws "File already exists" when the new path is the old one;
' Windows takes that rename as done. Every other rename goes on to Visual Basic's own.
Module VisualBasicRename

    Public Sub Rename(ByVal OldPath As String, ByVal NewPath As String)
        If NewPath = OldPath Then Exit Sub
        Microsoft.VisualBasic.FileSystem.Rename(OldPath, NewPath)
    End Sub

End Module
