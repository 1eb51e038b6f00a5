' Shows stock status per product by loading product, sales and purchase records from three
' delimited files into in-memory tables and totaling them on a background worker. The Shown
' handler sets the order. Load has already defined the columns, then SYSLOAD fills SD, TD and ZSD,
' and then ZaikoKeisan starts the worker. DoWork builds a new result table and points Zaiko at it.
' RunWorkerCompleted, on the UI thread, binds that table to the grid.
Imports System.ComponentModel

Public Class F_Zaiko_Jyoukyo

    ''' <summary>
    ''' Starts as the table defined in Load, but the worker replaces it with its own result table,
    ''' which the grid then shows.
    ''' </summary>
    Dim Zaiko As New DataTable
    Dim SD As New DataTable
    Dim TD As New DataTable
    Dim ZSD As New DataTable
    Dim DS As New DataSet

    ''' <summary>
    ''' Any way of closing, including the menu item below, brings the main form back.
    ''' </summary>
    Private Sub F_Zaiko_Jyoukyo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        F_Main.Show()
    End Sub

    Private Sub 在庫管理メニューに戻るToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 在庫管理メニューに戻るToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Columns must exist before SYSLOAD adds rows, because Rows.Add fills values by position in
    ''' this column order.
    ''' </summary>
    Private Sub F_Zaiko_Jyoukyo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With SD
            SD.Columns.Add("商品コード", GetType(String))
            SD.Columns.Add("商品名", GetType(String))
        End With
        With TD
            TD.Columns.Add("取引番号", GetType(String))
            TD.Columns.Add("取引日時", GetType(DateTime))
            TD.Columns.Add("商品コード", GetType(String))
            TD.Columns.Add("商品名", GetType(String))
            TD.Columns.Add("単価", GetType(Int64))
            TD.Columns.Add("売上個数", GetType(Int64))
        End With
        With ZSD
            ZSD.Columns.Add("取引日", GetType(DateTime))
            ZSD.Columns.Add("商品コード", GetType(String))
            ZSD.Columns.Add("単価", GetType(Int64))
            ZSD.Columns.Add("仕入個数", GetType(Int64))
        End With
        With Zaiko
            Zaiko.Columns.Add("商品コード", GetType(String))
            Zaiko.Columns.Add("商品名", GetType(String))
            Zaiko.Columns.Add("仕入個数", GetType(Int64))
            Zaiko.Columns.Add("売上個数", GetType(Int64))
        End With

    End Sub

    Private Sub ZaikoKeisan()

        ' Skipping when busy avoids a second RunWorkerAsync, which BackgroundWorker rejects while
        ' a run is in progress.
        If Me.BackgroundWorker1.IsBusy = True Then
        Else
            Me.Enabled = False
            F_wait.Show()
            DataGridView1.DataSource = Nothing
            BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

    '*** SD、TD、ZSDを開く
    Private Sub SYSLOAD()
        Dim SDD, SDN As String
        Dim TDR As Int64
        Dim TKS As Int64
        Dim ZDate As DateTime
        Dim SSR As Int64
        Dim SDDummy As String = ""

        '*** SD
        SDD = ""
        SDN = ""
        ' File number 1 is reused for all three files, so each must be closed in Finally before
        ' the next FileOpen.
        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.SD), OpenMode.Input)

        Try
            Do Until EOF(1)
                Input(1, SDD)
                Input(1, SDN)
                ' Each product record has four fields, and the last two are read only to reach the
                ' next record.
                Input(1, SDDummy)
                Input(1, SDDummy)
                SD.Rows.Add(SDD, SDN)
            Loop
        Finally
            FileClose(1)
        End Try

        '*** TD
        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.TD), OpenMode.Input)
        Try
            Do Until EOF(1)
                Input(1, TDR)
                Input(1, ZDate)
                Input(1, SDD)
                Input(1, SDN)
                Input(1, TKS)
                Input(1, SSR)
                TD.Rows.Add(TDR, ZDate, SDD, SDN, TKS, SSR)
            Loop
        Finally
            FileClose(1)
        End Try


        '*** ZSD
        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.ZSD), OpenMode.Input)
        Try
            Do Until EOF(1)
                Input(1, ZDate)
                Input(1, SDD)
                Input(1, TKS)
                Input(1, SSR)
                ZSD.Rows.Add(ZDate, SDD, TKS, SSR)
            Loop
        Finally
            FileClose(1)
        End Try

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' Zaiko now refers to SD itself, so the view below reads the loaded product rows.
        Zaiko = SD

        Dim DV As DataView = New DataView(Zaiko)
        Dim ColumnName() As String = New String() {"商品コード", "商品名"}
        ' Distinct on code and name means two identical product records become one row, while the
        ' same code with two names stays as two rows that each get the full total for that code.
        Dim DTable As DataTable = DV.ToTable(True, ColumnName)
        DTable.Columns.Add("仕入個数", GetType(Int64))


        For Each Drow As DataRow In DTable.Rows
            ' Single quotes are doubled, so a code such as A'1 yields the valid filter 商品コード =
            ' 'A''1'.
            Dim filter As String = String.Format("商品コード = '{0}'", Replace(Drow("商品コード"), "'", "''"))
            ' With no matching purchase rows, SUM gives DBNull, which the ISNULL in the computed
            ' column below treats as 0.
            Drow("仕入個数") = ZSD.Compute("SUM(仕入個数)", filter)
        Next

        Zaiko = DTable

        Dim XV As DataView = New DataView(Zaiko)
        Dim XColumnName() As String = New String() {"商品コード", "商品名", "仕入個数"}
        Dim XTable As DataTable = XV.ToTable(True, XColumnName)
        XTable.Columns.Add("売上個数", GetType(Int64))

        For Each Drow As DataRow In XTable.Rows
            Dim Xfilter As String = String.Format("商品コード = '{0}'", Replace(Drow("商品コード"), "'", "''"))
            Drow("売上個数") = TD.Compute("SUM(売上個数)", Xfilter)
        Next

        Zaiko = XTable
        Dim Add_Column_CalcZaiko As New DataColumn("計算在庫量", GetType(Int64))
        ' Derived per row, e.g. 12 purchased minus 5 sold gives 7; an empty count counts as 0.
        Add_Column_CalcZaiko.Expression = "ISNULL(仕入個数, 0) - ISNULL(売上個数, 0)"
        Zaiko.Columns.Add(Add_Column_CalcZaiko)

    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Me.Enabled = True
        Me.Activate()
        F_wait.Close()
        ' The grid is still bound after an error and shows whatever table Zaiko refers to when the
        ' worker stopped.
        If e.Error IsNot Nothing Then MsgBox("読み込めませんでした。" & vbCrLf & e.Error.Message)

        DataGridView1.DataSource = Zaiko

    End Sub

    Private Sub F_Zaiko_Jyoukyo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' SYSLOAD runs on the UI thread before the worker starts, so the worker only reads tables
        ' that are already filled.
        Call SYSLOAD()
        Call ZaikoKeisan()
    End Sub

    Private Sub ToolStripLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripLabel1.Click
        AboutBox1.ShowDialog()
    End Sub
End Class
