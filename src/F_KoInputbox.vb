''' <summary>
''' The 個数 entry box behind P5_KOSUInputBox: the code entry box, whose entry the caller reads with Val.
''' </summary>
Public Class F_KoInputbox
    Inherits F_SCOINPUTBOX

End Class
