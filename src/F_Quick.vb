''' <summary>
''' The quick code entry that P5_ScoQuick opens: the code entry box as it is.
''' </summary>
Public Class F_Quick
    Inherits F_SCOINPUTBOX

End Class
