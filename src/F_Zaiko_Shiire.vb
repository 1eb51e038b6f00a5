''' <summary>
''' Windows form for keeping a list of purchase records: each record is a Hi date, a Co code, Ka and
''' Ko amounts, and a display text taken from a product table. On load, SD_ROAD fills SD from the
''' product file, and then BackgroundWorker1 reads the records file into _dt, which is bound to the
''' labels and DataRepeater1. The user adds rows through three input dialogs and deletes the current
''' row or all rows. Saves run on BackgroundWorker2. While either worker runs, the form is disabled
''' and F_wait is shown, and each worker's completed handler undoes both.
''' </summary>
Public Class F_Zaiko_Shiire

    ''' <summary>
    ''' The SDINF column is rebuilt from SD whenever a row is added or loaded, and it is never
    ''' written to the file.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Holds the table that SD_ROAD fills from the product file; Syoukai_SDINF looks rows up here
    ''' by Co.
    ''' </summary>
    Private SD As New DataTable

    Private Sub F_Zaiko_Shiire_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing does not save, so Yes discards unsaved rows and shows F_main; No cancels the
        ' close.
        If MsgBox("変更内容を保存していない場合、変更内容が反映されません。" & vbCrLf & "画面を移行してもいいですか？", MsgBoxStyle.YesNo, "終了してもよろしいですか？") = MsgBoxResult.Yes Then
            F_Main.Show()
        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub F_Zaiko_Shiire_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With _dt
            ' Column order matters, because every Rows.Add passes values by position and
            ' BackgroundWorker2 writes columns 0 to 3 by index.
            .Columns.Add("Hi", GetType(Date))
            .Columns.Add("Co", GetType(String))
            .Columns.Add("Ka", GetType(Long))
            .Columns.Add("Ko", GetType(Long))
            .Columns.Add("SDINF", GetType(String))
        End With
        With SD
            .Columns.Add("Co", GetType(String))
            .Columns.Add("Na", GetType(String))
            ' Syoukai_SDINF reads Na and ba by index 1 and 2.
            .Columns.Add("ba", GetType(Long))
        End With
        Label7.DataBindings.Add("Text", _dt, "Hi")
        Label8.DataBindings.Add("Text", _dt, "SDINF")
        Label5.DataBindings.Add("Text", _dt, "Ka")
        Label6.DataBindings.Add("Text", _dt, "Ko")
        Label11.DataBindings.Add("Text", _dt, "Co")
        DataRepeater1.DataSource = _dt
        ' SD must be filled before the records are read, because each loaded row takes its SDINF
        ' text from a lookup in SD.
        SD_ROAD()
        DT_SYOKIKA()
        DT_Yomikomi(P5_Sys_GetPath(P5_Sys_FileType.ZSD))
    End Sub
    Private Sub DT_Yomikomi(ByVal P As String)
        ' A load asked for while one is still running is dropped without any message.
        If BackgroundWorker1.IsBusy = True Then
            Exit Sub
        End If
        Me.Enabled = False
        F_wait.Show()
        ' The repeater is unbound while rows are added on the worker thread, and BeginLoadData holds
        ' back the table's change events, so the bound labels are not updated from that thread.
        ' Both are undone in BackgroundWorker1_RunWorkerCompleted.
        Me.DataRepeater1.DataSource = Nothing
        _dt.BeginLoadData()
        BackgroundWorker1.RunWorkerAsync(P)
    End Sub
    Private Sub DT_SYOKIKA()
        _dt.Clear()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MessageBox.Show("選択したデータを削除してもよろしいですか？", _
        "確認", MessageBoxButtons.OKCancel, _
        MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' The repeater's current item index is used directly as the row index, which relies on the
        ' repeater being bound to _dt in row order.
        _dt.Rows.RemoveAt(Me.DataRepeater1.CurrentItemIndex)
        Ring_BEEP(P5_BEEP_TYPE.B_OK)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SD_ROAD()
        Dim YCON As String = ""
        Dim YKAM As Long
        Dim YNAM As String = ""
        Dim YETC As String
        SD.Clear()
        ' Each record holds four fields read in turn: Co, Na, ba, and a fourth that is read into
        ' YETC and not kept.
        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.SD), OpenMode.Input)
        Try
            Do Until EOF(1)
                Input(1, YCON)
                Input(1, YNAM)
                Input(1, YKAM)
                Input(1, YETC)
                SD.Rows.Add(YCON, YNAM, YKAM)
            Loop
        Finally
            ' The file is closed even when a badly formed field makes Input throw; the exception
            ' then goes on to the Load handler.
            FileClose(1)
        End Try
    End Sub
    Private Sub DT_Hozon()
        ' A save is only started if F_Save returns Yes; if a save is already running, the request
        ' is dropped without a message.
        If F_Save.ShowDialog = Windows.Forms.DialogResult.Yes Then
            If BackgroundWorker2.IsBusy = True Then
                Exit Sub
            End If
            Me.Enabled = False
            F_wait.Show()
            BackgroundWorker2.RunWorkerAsync()
        Else
            MsgBox("保存を中止しました。")
        End If
    End Sub
    Private Function Syoukai_SDINF(ByVal CO As String)
        ' Single quotes are doubled so that the code stays a valid filter literal; for example,
        ' A'1 becomes 'A''1'.
        Dim IR As DataRow() = SD.Select("Co = '" & Replace(CO, "'", "''") & "'")
        ' Exactly one match is needed, so a missing code or a duplicated code both give an empty
        ' string, which DT_Tsuika treats as an unregistered code.
        If IR.Length = 1 Then
            ' For example, a row with Na X and ba 100 gives 商品名：X followed by four spaces and
            ' 設定売価:100.
            Syoukai_SDINF = "商品名：" & IR(0)(1) & "    設定売価:" & IR(0)(2)
        Else
            Syoukai_SDINF = ""
        End If
    End Function
    Private Sub DT_Tsuika()
        ' The time is taken when the input flow starts, not when the row is finally added.
        Dim YNOW As Date = Now
        Dim I_CO As Dialog_Return
        Dim INPUT_CO As String
        Dim I_KA As Dialog_Return
        Dim INPUT_KA As Long
        Dim I_KO As Dialog_Return
        Dim INPUT_KO As Long
        Dim I_SDINF As String
        Dim RET As Integer
        ' Each of the three dialogs can be cancelled (D_YN False), which ends the flow without
        ' adding a row.
        I_CO = P5_ScoInputBox("商品コード入力", "仕入情報を追加する商品の商品コードをスキャン・入力してください。")
        If I_CO.D_YN = False Then
            MsgBox("登録を中止しました。")
            Exit Sub
        Else
            INPUT_CO = I_CO.D_Str
            I_SDINF = Syoukai_SDINF(INPUT_CO)
            If I_SDINF = "" Then
                MsgBox("入力された商品コードは、登録されていません。")
                Exit Sub
            Else
                RET = MsgBox("仕入情報を追加する商品は、" & vbLf & I_SDINF & vbLf & "の商品ですか？", MsgBoxStyle.YesNo)
                If RET = MsgBoxResult.Yes Then
                    '処理
                    I_KA = P5_KINInputBox("仕入金額を入力(単価)", "仕入金額（単価）を入力してください。")
                    If I_KA.D_YN = False Then
                        MsgBox("登録を中止しました。")
                        Exit Sub
                    Else
                        ' Val reads the leading number only, so 12abc gives 12 and text that is
                        ' not a number gives 0.
                        INPUT_KA = Val(I_KA.D_Str)
                        I_KO = P5_KOSUInputBox("仕入個数を入力", "仕入個数を入力してください。")
                        If I_KO.D_YN = False Then
                            MsgBox("登録を中止しました。")
                            Exit Sub
                        Else
                            INPUT_KO = Val(I_KO.D_Str)
                            _dt.Rows.Add(YNOW, INPUT_CO, INPUT_KA, INPUT_KO, Syoukai_SDINF(INPUT_CO))
                            MsgBox("最終行に追加しました。")
                            ' Moving to the new last row makes the bound labels show the record
                            ' just added.
                            DataRepeater1.CurrentItemIndex = _dt.Rows.Count - 1
                        End If
                    End If
                Else
                    Exit Sub
                End If
            End If
        End If
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DT_Hozon()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        DT_Tsuika()
    End Sub

    Private Sub 保存して閉じるToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存して閉じるToolStripMenuItem.Click
        DT_Hozon()
    End Sub

    Private Sub 在庫管理画面に戻るToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 在庫管理画面に戻るToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub すべて削除するToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles すべて削除するToolStripMenuItem.Click
        ' Only the in-memory rows are cleared; the file keeps its contents until the next save.
        _dt.Clear()
    End Sub

    Private Sub 保存ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存ToolStripMenuItem.Click
        ' The backup copies the saved file and not the table, so rows that have not been saved are
        ' not in it. An empty path means the dialog was cancelled.
        Dim FPATH As String = P5_GET_OutputFPath("", "パソレジ5　在庫仕入データ|*.pr5zsd", "在庫仕入データバックアップ")
        If FPATH = "" Then Exit Sub
        FileCopy(P5_Sys_GetPath(P5_Sys_FileType.ZSD), FPATH)
        MsgBox("バックアップしました。")
    End Sub

    Private Sub 復元ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 復元ToolStripMenuItem.Click
        Dim FPATH As String = P5_GET_InputFPath("", "パソレジ5　在庫仕入データ|*.pr5zsd", "在庫仕入データ復元")
        If FPATH = "" Then Exit Sub
        ' The restored rows replace the list in memory only; the system file changes only on the
        ' next save.
        DT_SYOKIKA()
        DT_Yomikomi(FPATH)
        ' This message appears as soon as the load has started; read errors are reported later by
        ' BackgroundWorker1_RunWorkerCompleted.
        MsgBox("復元しました")
    End Sub

    Private Sub F_Zaiko_Shiire_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim YCON As String = ""
        Dim YNOW As Date
        Dim YKAM As Long
        Dim YKON As Long

        ' e.Argument is the path passed by DT_Yomikomi, and each record is read as Hi, Co, Ka, Ko,
        ' the same order BackgroundWorker2 writes.
        FileOpen(1, e.Argument, OpenMode.Input)
        Try
            Do Until EOF(1)
                Input(1, YNOW)
                Input(1, YCON)
                Input(1, YKAM)
                Input(1, YKON)
                _dt.Rows.Add(YNOW, YCON, YKAM, YKON, Syoukai_SDINF(YCON))
            Loop
        Finally
            FileClose(1)
        End Try
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Rows read before a failing record stay in the table, because nothing is rolled back
        ' here.
        _dt.EndLoadData()
        Me.DataRepeater1.DataSource = _dt
        Me.Enabled = True
        F_wait.Close()
        If e.Error IsNot Nothing Then MsgBox("読み込めませんでした。" & vbCrLf & e.Error.Message)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        DT_Hozon()
    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        P5_Sys_Create(P5_Sys_GetPath(P5_Sys_FileType.ZSD))
        ' Output mode replaces the whole file with the current rows.
        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.ZSD), OpenMode.Output)

        Try
            For i As Long = 0 To _dt.Rows.Count - 1
                ' Write puts a comma after each of the first three fields, and WriteLine ends the
                ' record, so every row becomes one line that BackgroundWorker1_DoWork reads back
                ' with four Inputs.
                For j As Integer = 0 To 3
                    If j = 3 Then
                        WriteLine(1, _dt(i)(j))
                    Else
                        Write(1, _dt(i)(j))
                    End If
                Next
            Next
        Finally
            FileClose(1)
        End Try

    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        ' This runs on the UI thread whether or not the save failed, so the form is always
        ' re-enabled before the result is shown.
        Me.Enabled = True
        F_wait.Close()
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
