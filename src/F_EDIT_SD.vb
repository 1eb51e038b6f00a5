''' <summary>
''' Keeps a product list in the DataTable SD, with the columns Co, Na, Ba and GNo, and lets the user
''' edit it through controls bound to SD. When the form is shown it builds the columns and bindings,
''' then loads the system SD file on BackgroundWorker1. Saving writes SD back to the same file on
''' BackgroundWorker2. Both workers disable the form and show F_wait until their RunWorkerCompleted
''' handler re-enables it, and both use file number 1. Adding, deleting and searching work on SD
''' directly and move DataRepeater1 to the affected row.
''' </summary>
Public Class F_EDIT_SD
    Dim SD As New DataTable
    Dim P_Kensu As Integer = 0 '表示する件数

    Private Sub F_EDIT_SD_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox("変更内容を保存していない場合、変更内容が反映されません。" & vbCrLf & "画面を移行してもいいですか？", vbYesNo, "終了してもよろしいですか？") = MsgBoxResult.Yes Then
            'メインメニューへ
            F_Main.Show()
        Else
            ' Cancelling the close keeps the form open with the edits in SD unsaved, so the user
            ' can still save them.
            e.Cancel = True
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SD_Input(ByVal OpenPath As String) '読込処理（ファイルパスは指定必須）
        ' While a load is running, a second request returns without any message.
        If BackgroundWorker1.IsBusy = True Then
            Exit Sub
        Else
            Me.Enabled = False
            F_wait.Show()
            ' The repeater is unbound while the worker refills SD, and BeginLoadData holds back
            ' SD's change events so that the bound controls are not updated from that thread.
            ' Both are undone in RunWorkerCompleted.
            DataRepeater1.DataSource = Nothing
            SD.BeginLoadData()
            ' The path reaches DoWork as e.Argument.
            BackgroundWorker1.RunWorkerAsync(OpenPath)
        End If
    End Sub

    Private Sub SD_Syokika() '初期化処理
        ' Only rows are removed; the columns and bindings stay. The file on disk is unchanged
        ' until the next save.
        SD.Clear()
    End Sub

    Private Sub SD_Hozon() '保存処理（データリストにセットされているデータを保存に行う）
        ' Only a Yes result from F_Save starts the save; any other result counts as cancelled.
        If F_Save.ShowDialog = Windows.Forms.DialogResult.Yes Then
            If BackgroundWorker2.IsBusy = True Then
                Exit Sub
            Else
                Me.Enabled = False
                F_wait.Show()
                BackgroundWorker2.RunWorkerAsync()
            End If
        Else
            MsgBox("保存を中止しました。")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when no problem text was collected and 1 after showing it; BackgroundWorker2
    ''' aborts the save on any nonzero value.
    ''' </summary>
    Private Function SD_ErrorCheck() '事前にファイルに不備がないかチェック処理
        Dim ERR_Messe As String ''エラー時にどこでエラーが起きるのか簡単にユーザーに伝えます。
        ERR_Messe = ""

        If ERR_Messe = "" Then 'エラーらしきものがない場合
            Return 0
        Else 'エラーありだったら
            MsgBox("---エラー箇所---" & vbCrLf & ERR_Messe)
            Return 1
        End If
    End Function

    Private Sub 設定を保存するToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定を保存するToolStripMenuItem.Click
        SD_Hozon()
    End Sub

    Private Sub 保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存ToolStripMenuItem.Click


        'バックアップをコピーする機能
        Dim LoadPath As String
        LoadPath = P5_GET_OutputFPath("", "パソレジ5 商品情報ファイル|*.pr5sd", "パソレジ5 -商品情報ファイル保存-") '保存名を取得する
        ' An empty path means the user cancelled the dialog.
        If LoadPath <> "" Then 'パス格納
            ' Copies the SD file as it is on disk, so edits not yet saved are not in the backup.
            FileCopy(P5_Sys_GetPath(P5_Sys_FileType.SD), LoadPath)
            MsgBox("バックアップしました。")
        End If

    End Sub

    Private Sub 復元ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 復元ToolStripMenuItem.Click
        'パス取得して読み込み（InputBox)
        Dim P_Go As String
        P_Go = P5_GET_InputFPath("", "パソレジ5 商品情報ファイル|*.pr5sd", "パソレジ5 -商品情報ファイル復元-")
        ' Restoring fills SD only; the system file is overwritten only when the user saves
        ' afterwards.
        If P_Go <> "" Then
            SD_Input(P_Go)
        End If

    End Sub

    Private Sub メインメニューへ戻るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles メインメニューへ戻るToolStripMenuItem.Click
        'つまりFormClosingイベント起動
        Close()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim SCo As String '入力された商品コード
        Dim SBa As Long '売価
        Dim SNa As String '商品名
        Dim SGNo As Integer 'グループ番号

        Dim R As Pasoreji5_Kansu.Dialog_Return '入力用ダイアログ情報格納変数

        '----商品情報の入力受付-----
        '商品コード
        R = Pasoreji5_Kansu.P5_ScoInputBox("商品コード入力", "新規登録する商品コードをスキャン・入力してください。")
        ' Cancelling at any step abandons the whole entry before anything is added to SD.
        If R.D_YN = True Then
            SCo = R.D_Str '入力済みデータを格納
        Else
            MsgBox("登録を中止しました。")
            Exit Sub
        End If

        '被っている商品コードがないかを事前にチェック（楽するため）
        Dim D_Co() As DataRow
        ' Doubling single quotes keeps the code a single literal in the filter, e.g. A'B becomes
        ' 'A''B'.
        D_Co = SD.Select("Co = '" & Replace(SCo, "'", "''") & "'")
        If D_Co.Length <> 0 Then '重複検知
            MsgBox("入力された商品コードはすでに登録されています。")
            Exit Sub
        End If

        '商品名
        'この項目は処理放棄してインプットボックス
        '2013/6/15 ⇒ その他キーボードの入力を受け付ける処理が難しい(そりゃもう)
        SNa = InputBox("商品コード：" & SCo & vbLf & "の商品名を入力してください。")
        ' An empty name is treated as cancel, which also covers the InputBox Cancel button.
        If SNa = "" Then
            MsgBox("登録を中止しました。")
            Exit Sub
        End If

        '売価
        R = Pasoreji5_Kansu.P5_KINInputBox("設定売価入力", "商品名:" & SNa & vbCrLf & "設定売価を入力してください。")
        If R.D_YN = True Then
            ' Val reads the leading number, e.g. "1200" gives 1200 and text with no digits gives
            ' 0.
            SBa = Val(R.D_Str)
        Else
            MsgBox("登録を中止しました。")
            Exit Sub
        End If

        'グループ番号
        Do
            R = Pasoreji5_Kansu.P5_NUMInputBox("グループ番号設定", "商品名：" & SNa & vbCrLf & "グループ番号を1～99の間で設定してください。")
            If R.D_YN = True Then '処理を中止した場合通知
                ' Valid values are 1 to 99 inclusive; 0 or 100 shows the message and prompts
                ' again. The loop ends only on a valid value or a cancel.
                If Val(R.D_Str) > 99 Or Val(R.D_Str) < 1 Then '範囲外指定の時
                    MsgBox("グループ番号は１～99の間で設定してください。")
                Else
                    SGNo = Val(R.D_Str)
                    Exit Do
                End If
            Else
                MsgBox("登録を中止しました。")
                Exit Sub
            End If
        Loop


        'リストに追加
        SD.Rows.Add(SCo, SNa, SBa, SGNo)

        MsgBox("最終行に追加しました。")
        ' Rows.Add appends, so Count - 1 is the new row as long as the repeater shows SD in row
        ' order.
        DataRepeater1.CurrentItemIndex = SD.Rows.Count - 1 'おそらく追加したデータの行番号と同期しているはず。

        ToolStripStatusLabel1.Text = "登録件数: " & SD.Rows.Count & "件"

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MsgBox("商品情報を削除すると、削除しようとしている商品情報を利用した登録済みの仕入情報や売上情報でエラーが発生し、使用できなくなります。" & vbCrLf & "削除する商品情報は、まだ使用されていませんか？", vbYesNo, "警告") = MsgBoxResult.Yes Then
            ' Uses the repeater's current index as the row index, which relies on the same
            ' row-order match.
            SD.Rows.RemoveAt(DataRepeater1.CurrentItemIndex)
            ToolStripStatusLabel1.Text = "登録件数: " & SD.Rows.Count & "件"
            Ring_BEEP(P5_BEEP_TYPE.B_OK)
        End If
    End Sub

    Private Sub すべて削除するToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles すべて削除するToolStripMenuItem.Click
        SD_Syokika()
    End Sub

    Private Sub F_EDIT_SD_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'DataTableにカラムを作成
        With SD
            ' Shown runs only on the first display, so the columns are added once. The column
            ' order must match the positional Rows.Add calls and the 0 to 3 indexes the save loop
            ' writes.
            .Columns.Add("Co", GetType(String))
            .Columns.Add("Na", GetType(String))
            .Columns.Add("Ba", GetType(Long))
            .Columns.Add("GNo", GetType(Integer))
        End With

        '表示の調整
        Label1.DataBindings.Add("Text", SD, "Co")
        TextBox1.DataBindings.Add("Text", SD, "Na")
        TextBox2.DataBindings.Add("Text", SD, "Ba")
        NumericUpDown1.DataBindings.Add("Value", SD, "GNo")


        '読み込み開始
        SD_Input(P5_Sys_GetPath(P5_Sys_FileType.SD))

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim SCo As String
        Dim R As Pasoreji5_Kansu.Dialog_Return
        '商品コード入力
        R = Pasoreji5_Kansu.P5_ScoInputBox("商品コードで検索", "検索する商品の商品コードをスキャン・入力してください。")
        If R.D_YN = False Then
            MsgBox("検索を中止します。")
            Exit Sub
        Else
            'OK押された場合
            SCo = R.D_Str
        End If

        Dim D_Co() As DataRow
        D_Co = SD.Select("Co = '" & Replace(SCo, "'", "''") & "'")
        If D_Co.Length <> 0 Then 'データがある時
            ' Only the first match is used. IndexOf turns it into the row position the repeater
            ' uses.
            DataRepeater1.CurrentItemIndex = SD.Rows.IndexOf(D_Co(0))
        Else
            Ring_BEEP(P5_BEEP_TYPE.B_ERROR)
            MsgBox("商品コード：" & SCo & vbCrLf & "上記の商品コードは登録されていません。")
        End If

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim SDLine(3) As String '各行を格納する(0:商品コード,1:商品名,2:設定売価,3:グループ番号)

        '読み込み開始
        FileOpen(1, e.Argument, OpenMode.Input)
        Try
            '初期化
            SD_Syokika()

            ' Each record is four comma-separated fields; a file that ends mid-record makes Input
            ' fail past the end of file.
            Do Until EOF(1) = True
                Input(1, SDLine(0))
                Input(1, SDLine(1))
                Input(1, SDLine(2))
                Input(1, SDLine(3))
                'リスト追加
                SD.Rows.Add(SDLine(0), SDLine(1), SDLine(2), Val(SDLine(3)))
            Loop
        Finally
            FileClose(1)
        End Try


    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        'データのバインド
        SD.EndLoadData()
        DataRepeater1.DataSource = SD
        'SD用
        ToolStripStatusLabel1.Text = "登録件数: " & SD.Rows.Count & "件"

        ToolStrip1.Update()

        'フォームアクセス関連
        Me.Enabled = True
        Me.Activate()
        F_wait.Close()
        ' The error is reported after the form is usable again; rows loaded before the failure
        ' remain in SD.
        If e.Error IsNot Nothing Then MsgBox("読み込めませんでした。" & vbCrLf & e.Error.Message)

    End Sub

    Private Sub F_EDIT_SD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        SD_Hozon()
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        If SD_ErrorCheck() <> 0 Then 'エラーあり
            MsgBox("エラー箇所を修正してから保存しなおしてください。")
            ' Setting Cancel makes e.Cancelled true in RunWorkerCompleted, which suppresses the
            ' success message.
            e.Cancel = True
            Exit Sub
        End If

        ' Output mode empties the file before the loop writes, so every row in SD replaces the old
        ' content.
        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.SD), OpenMode.Output)
        Try
            For RowInc As Integer = 0 To SD.Rows.Count - 1 '行
                For ColumnInc As Integer = 0 To 3 '列
                    ' Write puts each field in quotes or as a number, followed by a comma.
                    ' WriteLine ends the line after GNo, so a row ("4901","Tea",120,3) becomes
                    ' "4901","Tea",120,3 on its own line. That is the format Input reads back.
                    If ColumnInc <> 3 Then 'Ba(1～2列目)
                        Write(1, SD(RowInc)(ColumnInc))
                    Else '3(N列目)
                        WriteLine(1, SD(RowInc)(ColumnInc))
                    End If
                Next
            Next
        Finally
            FileClose(1)
        End Try

    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        'フォームアクセス関連
        Me.Enabled = True
        Me.Activate()
        F_wait.Close()

        ' There are three outcomes: an exception shows its message, a cancel shows nothing here,
        ' and only a completed write reports success.
        If e.Error IsNot Nothing Then
            MsgBox("保存できませんでした。" & vbCrLf & e.Error.Message)
        ElseIf Not e.Cancelled Then
            MsgBox("商品情報を保存しました。")
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged

    End Sub

    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click
        ' Opened modally, so the editor waits until the box is closed.
        AboutBox1.ShowDialog()
    End Sub
End Class
