''' <summary>
''' The code entry box behind P5_ScoInputBox; the amount, quantity and number boxes inherit it.
''' Digits come from the keyboard or a barcode scanner (top row or keypad, through
''' P5_KeysHenkan); Back removes the last one. OK, or Enter, hands the entry over in
''' P5_ReturnChar; Cancel, or Escape, closes without it.
''' </summary>
Public Class F_SCOINPUTBOX

    Private Sub F_SCOINPUTBOX_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The default instance is shown again and again, so each showing starts empty.
        If Me.Visible Then L_Input.Text = ""
    End Sub

    Private Sub F_SCOINPUTBOX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Suuji As String = P5_KeysHenkan(e.KeyCode)
        If Suuji <> "" Then
            L_Input.Text &= Suuji
            Ring_BEEP(P5_BEEP_TYPE.B_KEYTYPE)
        ElseIf e.KeyCode = Keys.Back AndAlso L_Input.Text <> "" Then
            L_Input.Text = L_Input.Text.Substring(0, L_Input.Text.Length - 1)
        End If
    End Sub

    Private Sub B_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_OK.Click
        P5_ReturnChar = L_Input.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
