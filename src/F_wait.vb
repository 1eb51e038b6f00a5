''' <summary>
''' The wait screen: each screen shows it with Show while its background worker loads or saves,
''' and closes it with Close when the worker completes.
''' </summary>
Public Class F_wait

    Private Const WM_CLOSE As Integer = &H10

    ''' <summary>
    ''' Mono leaves a close unanswered while another form's message box is up (the purchases
    ''' screen says 復元しました while it still loads), so the wait screen answers it itself.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_CLOSE Then
            Me.Dispose()
        Else
            MyBase.WndProc(m)
        End If
    End Sub
End Class
