''' <summary>
''' The save confirmation. The screens save only when ShowDialog returns Yes.
''' </summary>
Public Class F_Save

End Class
