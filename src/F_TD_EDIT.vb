''' <summary>
''' Loads transaction records from the TD data file into an in-memory DataTable and shows them one
''' at a time through a DataRepeater and bound labels. The user can delete one row or all rows,
''' search by transaction number, and write the table back to the file. Loading runs on
''' BackgroundWorker1 when the form is shown, and saving runs on BackgroundWorker2. Each worker
''' disables the form and shows F_wait until its completion handler re-enables it. Both workers use
''' file number 1, so a load and a save must not overlap, and edits stay in memory until they are
''' saved.
''' </summary>
Public Class F_TD_EDIT
    ''' <summary>
    ''' TD's six columns are created in Load, and their order is the field order read from and
    ''' written to the file.
    ''' </summary>
    Private TD As New DataTable

    Private Sub F_TD_EDIT_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Yes lets the close go ahead and shows F_Main again, while No cancels it so the unsaved
        ' rows in TD are kept.
        If MsgBox("変更内容を保存していない場合、変更内容が反映されません。" & vbCrLf &
                  "画面を移行してもいいですか？", MsgBoxStyle.YesNo, "終了してもよろしいですか？") = MsgBoxResult.Yes Then
            F_Main.Show()
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub F_TD_EDIT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With TD
            ' BackgroundWorker2 reads these columns by the indices noted here through Item(0) to
            ' Item(5), so reordering them changes the saved file layout.
            .Columns.Add("取引番号", GetType(String))               'Col[0]
            .Columns.Add("取引日時", GetType(DateTime))           'Col[1]
            .Columns.Add("商品コード", GetType(String))             'Col[2]
            .Columns.Add("商品名", GetType(String))               'Col[3]
            .Columns.Add("単価", GetType(Long))                  'Col[4]
            .Columns.Add("個数", GetType(Long))                  'Col[5]
        End With

        ' The bindings are set before any rows exist and follow TD's current row.
        Label7.DataBindings.Add("Text", TD, "取引番号")
        Label8.DataBindings.Add("Text", TD, "取引日時")
        Label9.DataBindings.Add("Text", TD, "商品コード")
        Label10.DataBindings.Add("Text", TD, "商品名")
        Label11.DataBindings.Add("Text", TD, "単価")
        Label12.DataBindings.Add("Text", TD, "個数")
    End Sub

    Private Sub メインメニューに戻るToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles メインメニューに戻るToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If MsgBox("指定した取引情報を削除してもよろしいですか？", MsgBoxStyle.YesNo, "確認") = MsgBoxResult.Yes Then
            ' CurrentItemIndex is used directly as TD's row index because the repeater is bound to
            ' TD itself with no sort set in this form.
            TD.Rows.RemoveAt(DataRepeater1.CurrentItemIndex)
            Ring_BEEP(P5_BEEP_TYPE.B_OK)
            MsgBox("削除しました。")
        End If
    End Sub

    Private Sub すべて削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles すべて削除ToolStripMenuItem.Click
        ' Only the rows are cleared and the columns stay, and the file is unchanged until a save.
        TD.Clear()
    End Sub

    Private Sub 変更を保存するToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 変更を保存するToolStripMenuItem.Click
        TD_Hozon()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim tmpProCode As String = ""
        Dim tmpDateTime As DateTime
        Dim tmpKosu As Long
        Dim tmpProName As String = ""

        ' Each record is six fields in the order BackgroundWorker2 writes them, with Write
        ' separating the fields and WriteLine ending the record.
        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.TD), OpenMode.Input)
        Dim tmpTanka As Long
        Dim tmpTID As Long
        Try
            Do Until EOF(1)
                Input(1, tmpTID)
                Input(1, tmpDateTime)
                Input(1, tmpProCode)
                Input(1, tmpProName)
                Input(1, tmpTanka)
                Input(1, tmpKosu)

                ' Values are converted to the column types as they are added, so a number read as
                ' 42 is stored as the string "42" in 取引番号.
                TD.Rows.Add(tmpTID, tmpDateTime, tmpProCode, tmpProName, tmpTanka, tmpKosu)
            Loop
        Finally
            ' File 1 is closed even if Input throws, and the exception then reaches
            ' RunWorkerCompleted as e.Error.
            FileClose(1)
        End Try
    End Sub

    Private Sub F_TD_EDIT_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The load is not started a second time while an earlier one is still running.
        If BackgroundWorker1.IsBusy Then
            Exit Sub
        End If

        Me.Enabled = False
        F_wait.Show()

        ' The repeater is detached while the worker thread fills TD, and BeginLoadData holds back
        ' TD's change events so that the bound labels are not updated from that thread. Both are
        ' undone only in RunWorkerCompleted.
        DataRepeater1.DataSource = Nothing
        TD.BeginLoadData()

        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Load mode is ended before rebinding so that the repeater sees the complete table.
        TD.EndLoadData()
        DataRepeater1.DataSource = TD
        Me.Enabled = True
        Me.Activate()
        F_wait.Close()
        ' Any rows read before a failure stay in TD.
        If e.Error IsNot Nothing Then MsgBox("読み込めませんでした。" & vbCrLf & e.Error.Message)
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim T As Dialog_Return = P5_NUMInputBox("取引番号で検索", "検索する取引の取引番号を入力してください。")
        If T.D_YN = False Then
            MsgBox("検索を中止します。")
            Exit Sub
        End If

        Dim TID As String = T.D_Str
        ' Doubling single quotes keeps the input inside the filter's string literal, so the input
        ' 12 gives the filter 取引番号 = '12'.
        Dim rows = TD.Select("取引番号 = '" & Replace(TID, "'", "''") & "'")

        If rows.Length() <> 0 Then
            ' Only the first matching row is shown.
            DataRepeater1.CurrentItemIndex = TD.Rows.IndexOf(rows(0))
        Else
            Ring_BEEP(P5_BEEP_TYPE.B_ERROR)
            MsgBox("取引番号：" & TID & vbCrLf & "上記の取引番号の取引は見つかりませんでした。")
        End If

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        TD_Hozon()
    End Sub

    Private Sub TD_Hozon()
        ' Only a Yes result from F_Save starts a save.
        If F_Save.ShowDialog = DialogResult.Yes Then                ' 設定保存確認画面
            If BackgroundWorker2.IsBusy Then                        ' BGWがビジー状態の場合
                Exit Sub
            End If
            Me.Enabled = False

            F_wait.Show()                                           ' 待機画面を表示する
            BackgroundWorker2.RunWorkerAsync()                      ' 保存作業の実行
        Else
            MsgBox("保存を中止しました。")
            Exit Sub
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' Output mode replaces the file's contents, so each save rewrites the whole table.
        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.TD), OpenMode.Output)

        Dim tmpTID As Long
        Dim tmpDateTime As Date
        Dim tmpProCode As String
        Dim tmpProName As String
        Dim tmpTanka As Long
        Dim tmpKosu As Long

        Try
            For i As Long = 0 To TD.Rows.Count - 1 Step 1
                ' Each Item value is converted implicitly to its local type, so the string
                ' transaction number goes back to a Long.
                tmpTID = TD(i).Item(0)
                tmpDateTime = TD(i).Item(1)
                tmpProCode = TD(i).Item(2)
                tmpProName = TD(i).Item(3)
                tmpTanka = TD(i).Item(4)
                tmpKosu = TD(i).Item(5)

                Write(1, tmpTID)
                Write(1, tmpDateTime)
                Write(1, tmpProCode)
                Write(1, tmpProName)
                Write(1, tmpTanka)
                ' Write puts quotes around strings and # marks around dates, which is the form
                ' that Input reads back in BackgroundWorker1.
                WriteLine(1, tmpKosu)

            Next
        Finally
            FileClose(1)
        End Try
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Me.Enabled = True
        Me.Activate()
        F_wait.Close()
        ' The form is re-enabled before the message appears, whether the save succeeded or failed.
        If e.Error IsNot Nothing Then
            MsgBox("保存できませんでした。" & vbCrLf & e.Error.Message)
        Else
            MsgBox("保存しました。")
        End If
    End Sub

    Private Sub ToolStripLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripLabel1.Click
        AboutBox1.ShowDialog()
    End Sub
End Class
