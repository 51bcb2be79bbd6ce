''' <summary>
''' Mouse interaction kinds numbered from 1: Click is 1 and MousePressed is 5.
''' </summary>
Public Enum TipoClick
    Click = 1
    MouseDown
    MouseMove
    MouseUp
    MousePressed
End Enum
