<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_SCOINPUTBOX
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.L_Messe = New System.Windows.Forms.Label()
        Me.L_Input = New System.Windows.Forms.Label()
        Me.B_OK = New System.Windows.Forms.Button()
        Me.B_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L_Messe
        '
        Me.L_Messe.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_Messe.Location = New System.Drawing.Point(12, 12)
        Me.L_Messe.Name = "L_Messe"
        Me.L_Messe.Size = New System.Drawing.Size(396, 48)
        Me.L_Messe.TabIndex = 2
        Me.L_Messe.Text = "L_Messe"
        '
        'L_Input
        '
        Me.L_Input.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Input.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_Input.Location = New System.Drawing.Point(12, 66)
        Me.L_Input.Name = "L_Input"
        Me.L_Input.Size = New System.Drawing.Size(396, 36)
        Me.L_Input.TabIndex = 3
        Me.L_Input.Text = ""
        Me.L_Input.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'B_OK
        '
        Me.B_OK.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.B_OK.Location = New System.Drawing.Point(172, 112)
        Me.B_OK.Name = "B_OK"
        Me.B_OK.Size = New System.Drawing.Size(112, 36)
        Me.B_OK.TabIndex = 0
        Me.B_OK.Text = "OK"
        Me.B_OK.UseVisualStyleBackColor = True
        '
        'B_Cancel
        '
        Me.B_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancel.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.B_Cancel.Location = New System.Drawing.Point(296, 112)
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(112, 36)
        Me.B_Cancel.TabIndex = 1
        Me.B_Cancel.Text = "キャンセル"
        Me.B_Cancel.UseVisualStyleBackColor = True
        '
        'F_SCOINPUTBOX
        '
        Me.AcceptButton = Me.B_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.B_Cancel
        Me.ClientSize = New System.Drawing.Size(420, 160)
        Me.Controls.Add(Me.B_Cancel)
        Me.Controls.Add(Me.B_OK)
        Me.Controls.Add(Me.L_Input)
        Me.Controls.Add(Me.L_Messe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_SCOINPUTBOX"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "F_SCOINPUTBOX"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_Messe As System.Windows.Forms.Label
    Friend WithEvents L_Input As System.Windows.Forms.Label
    Friend WithEvents B_OK As System.Windows.Forms.Button
    Friend WithEvents B_Cancel As System.Windows.Forms.Button
End Class
