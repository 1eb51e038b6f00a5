''' <summary>
''' The 番号 entry box behind P5_NUMInputBox: the code entry box, whose entry the caller reads with Val.
''' </summary>
Public Class F_NUMINPUTBOX
    Inherits F_SCOINPUTBOX

End Class
