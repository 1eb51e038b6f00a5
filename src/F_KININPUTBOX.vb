''' <summary>
''' The 金額 entry box behind P5_KINInputBox: the code entry box, whose entry the caller reads with Val.
''' </summary>
Public Class F_KININPUTBOX
    Inherits F_SCOINPUTBOX

End Class
