''' <summary>
''' Declares five enumerations with explicit values; in Buttons, AllButtons is 3, which equals
''' AddButtons (1) Or MainButtons (2).
''' </summary>
Public Enum Buttons As Integer
    AddButtons = 1
    MainButtons = 2
    AllButtons = 3
End Enum

Public Enum PictureLink As Short
    AS_FILENAME = -1
    AS_PICTURE = 0
End Enum

Public Enum SwitchMode As Integer
    SwitchOnly = 0
    SwitchAndMove = 1
    SwitchAndCopy = 2
End Enum

Public Enum SyncLyricTimeFormat As Short
    UNGUELTIG = -1
    MPEGFRAMES = 1
    MILLISEKUNDEN = 2
End Enum

Public Enum StateEnum
    Idle = 0
    Adding = 1
    Previewing = 2
    Renaming = 3
    Cancelling = 4
End Enum
