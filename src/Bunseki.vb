' Loads product and transaction records from two files into in-memory DataTables, aggregates them
' into per-product, per-period and per-group sales tables, and shows the chosen table in a grid
' and as a chart. Bunseki_Load defines the tables and calls SYSLOAD, then Bunseki_Shown starts
' BackgroundWorker1, whose DoWork runs URIKINSet, URIKOSet, URITIMESet and GROUPSUM in that order.
' The order is required because URIKINSet adds the 売上金額 expression column to TD, and GROUPSUM sums
' that column. RunWorkerCompleted shows the amount ranking first. After that, each menu handler
' rebinds DataGridView1 and passes a GRPtype to GRP_Create, which rebuilds Chart1 from the
' matching table.
Imports System.ComponentModel
Public Class Bunseki
    ''' <summary>
    ''' Per-product sales amounts. URIKINSet replaces this table with one sorted by 売上金額 descending,
    ''' and GRP_Create reads its columns by position as code, name and amount.
    ''' </summary>
    Private Bunseki_Urikin As New DataTable
    Private Bunseki_Uriko As New DataTable
    ''' <summary>
    ''' The hour, day and month tables hold one row per period, in the order URITIMESet meets them.
    ''' Their 日時 column is a text label rather than a Date, so the charts plot the periods as
    ''' categories in row order.
    ''' </summary>
    Private Bunseki_TimeH As New DataTable
    Private Bunseki_TimeD As New DataTable
    Private Bunseki_TimeM As New DataTable
    ''' <summary>
    ''' Per-group totals. GROUPSUM replaces this table with one row per group number, sorted
    ''' ascending.
    ''' </summary>
    Private Bunseki_Group As New DataTable
    ''' <summary>
    ''' Holds one row per record of the product file. URIKINSet, URIKOSet and GROUPSUM take distinct
    ''' rows from it as the list of products to total.
    ''' </summary>
    Private SD As New DataTable         '生データストレージテーブル
    ''' <summary>
    ''' Holds one row per transaction record. URITIMESet reads its columns by index (1 date, 4 unit
    ''' price, 5 count), so the column order set in Load must not change.
    ''' </summary>
    Private TD As New DataTable         'トランザクションテーブル
    Private GRP As New DataTable
    ''' <summary>
    ''' Grand totals of amount and count over every transaction. SYSLOAD sets them, the status bar
    ''' shows them, and the pie charts use them to size the その他 slice.
    ''' </summary>
    Private GTKIN As Long
    Private GTKO As Long
    ''' <summary>
    ''' Selects which table and chart layout GRP_Create builds; each member is handled by its own
    ''' Case.
    ''' </summary>
    Private Enum GRPtype
        KinTop8                                     '売上金額TOP8（棒）
        KoTop8                                      '売上個数TOP8（棒）
        KinPie                                      '売上金額を円グラフに（円）
        KoPie                                       '売上個数を円グラフに（円）
        DayHour                                     '日付ごとの売上情報を棒グラフに（棒）
        DayDay                                      '日付ごとの売上情報を棒グラフに（棒）
        DayMonth                                    '日付ごとの売上情報を棒グラフに（棒）
        GRSum                                       'グループ別販売情報（棒）
    End Enum

    ''' <summary>
    ''' Closing this form by any route, including the return-to-menu item, brings the main form
    ''' back.
    ''' </summary>
    Private Sub Bunseki_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        F_Main.Show()
    End Sub


    ''' <summary>
    ''' Runs before Shown, so SD, TD and the grand totals are filled before the background
    ''' aggregation reads them.
    ''' </summary>
    Private Sub Bunseki_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        '############################################
        '            データテーブル定義
        '############################################

        ' 分析のための売上情報テーブル（売上高）
        With Bunseki_Urikin
            ' The aggregation methods replace this layout with ToTable output that has the same
            ' column names in the same order.
            .Columns.Add("商品コード", GetType(String))
            .Columns.Add("商品名", GetType(String))
            .Columns.Add("売上金額", GetType(Long))
        End With

        With Bunseki_Uriko
            .Columns.Add("商品コード", GetType(String))
            .Columns.Add("商品名", GetType(String))
            .Columns.Add("売上個数", GetType(Long))
        End With

        With Bunseki_TimeH
            ' Labels are built from month, day and hour values such as "3/4 10時", not from a
            ' formatted Date.
            .Columns.Add("日時", GetType(String))
            .Columns.Add("売上金額", GetType(Long))
            .Columns.Add("売上個数", GetType(Long))
        End With

        With Bunseki_TimeD
            .Columns.Add("日時", GetType(String))
            .Columns.Add("売上金額", GetType(Long))
            .Columns.Add("売上個数", GetType(Long))
        End With

        With Bunseki_TimeM
            .Columns.Add("日時", GetType(String))
            .Columns.Add("売上金額", GetType(Long))
            .Columns.Add("売上個数", GetType(Long))
        End With

        With Bunseki_Group
            .Columns.Add("グループナンバー", GetType(Integer))
            .Columns.Add("売上金額", GetType(Long))
            .Columns.Add("売上個数", GetType(Long))
        End With

        '生データストレージテーブル
        With SD
            .Columns.Add("商品コード", GetType(String))
            .Columns.Add("商品名", GetType(String))
            .Columns.Add("グループナンバー", GetType(Integer))
        End With

        'トランザクションテーブル
        With TD
            ' URITIMESet reads these columns by position, and URIKINSet later appends a computed
            ' 売上金額 column after 個数.
            .Columns.Add("取引番号", GetType(String))
            .Columns.Add("取引日時", GetType(Date))
            .Columns.Add("商品コード", GetType(String))
            .Columns.Add("商品名", GetType(String))
            .Columns.Add("単価", GetType(Long))
            .Columns.Add("個数", GetType(Long))
        End With

        '############################################
        '           データロード＆ステータス表示
        '############################################
        SYSLOAD()
        ' Stamped after SYSLOAD returns, so it shows the time the files were read.
        ToolStripStatusLabel1.Text = "データ取得日時：" & Now
    End Sub

    '売上データ読込み処理
    Private Sub SYSLOAD()
        ' Reads both data files sequentially with the Input statement, fills SD and TD, and
        ' recomputes the grand totals from zero, so running it again does not add to earlier
        ' totals.
        Dim S_COD As String = ""        '一時：商品コード
        Dim S_TUK As String = ""        '一時：単価
        Dim S_NAM As String = ""        '一時：商品名
        Dim S_GNO As Integer = 0        '一時：グループナンバー
        Dim T_NUM As Long          '一時：取引番号
        Dim T_DAT As DateTime          '一時：取引日時
        Dim T_TUK As Long          '一時：取引単価
        Dim T_KO As Long          '一時：取引個数
        GTKIN = 0               'リセット
        GTKO = 0                'リセット

        ' File number 1 is used for both files in turn; the Finally blocks close it even when a
        ' read fails, so the second FileOpen can reuse the number.
        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.SD), OpenMode.Input)
        Try
            Do Until EOF(1)
                ' Each product record is four fields in this order: code, name, unit price, group
                ' number.
                Input(1, S_COD)
                Input(1, S_NAM)
                Input(1, S_TUK)
                Input(1, S_GNO)
                ' Each record becomes one SD row, and duplicates are kept; the aggregation methods
                ' later reduce them with distinct views.
                SD.Rows.Add(S_COD, S_NAM, S_GNO)
            Loop
        Finally
            FileClose(1)
        End Try

        FileOpen(1, P5_Sys_GetPath(P5_Sys_FileType.TD), OpenMode.Input)
        Try
            Do Until EOF(1)
                ' Each transaction record is six fields: number, date and time, product code,
                ' name, unit price, count.
                Input(1, T_NUM)
                Input(1, T_DAT)
                Input(1, S_COD)
                Input(1, S_NAM)
                Input(1, T_TUK)
                Input(1, T_KO)
                TD.Rows.Add(T_NUM, T_DAT, S_COD, S_NAM, T_TUK, T_KO)
                ' Amount is unit price times count, so a row with 150 and 3 adds 450 to GTKIN and
                ' 3 to GTKO.
                GTKIN = GTKIN + (T_TUK * T_KO)
                GTKO = GTKO + T_KO
            Loop
        Finally
            FileClose(1)
        End Try
        'ステータスに情報を表示
        ToolStripStatusLabel2.Text = "[合計]   売上高 : " _
            & P5_Hyouji_Suchi(P5_HyoujiType.Kin, GTKIN) & "        売上個数 : " & P5_Hyouji_Suchi(P5_HyoujiType.Kosu, GTKO)
    End Sub

    '売上データを時間ごとに集計した後にトランザクションテーブルからBunseki_TimeHテーブルに移譲
    Private Sub URITIMESet()
        ' Nothing gives DateTime.MinValue (year 1, January 1, hour 0), so the first comparison
        ' below is against year 1, month 1, day 1 or hour 0.
        Dim T_DATA As DateTime = Nothing
        ' Builds the hour, day and month tables in three separate passes over TD. Each pass adds a
        ' new bucket row whenever the period key changes and adds the row's amount and count to
        ' the last bucket. If the file later returns to a period it already passed, a second row
        ' with the same label is added rather than the earlier one being updated.
        Dim N_DATA As DateTime
        Dim R_DATA As DataRow
        '時間ごと
        For L As Long = 0 To TD.Rows.Count - 1
            N_DATA = TD(L)(1)            '現在の時刻を取得
            ' A new bucket starts when the year, month, day or hour differs from the current
            ' bucket's; the label shows all but the year. Rows are taken in file order. With 10:05,
            ' 10:40 and 11:02 on 3/4, the rows are "3/4 10時" holding two sales and "3/4 11時"
            ' holding one.
            If T_DATA.Year <> N_DATA.Year Or T_DATA.Month <> N_DATA.Month Or T_DATA.Day <> N_DATA.Day Or T_DATA.Hour <> N_DATA.Hour Then       '年・月・日・時のどれかが変わればT_DATAを取得時刻で更新し、新しい行を追加する
                T_DATA = N_DATA
                Bunseki_TimeH.Rows.Add(T_DATA.Month & "/" & T_DATA.Day & " " & T_DATA.Hour & "時", 0, 0)
            End If
            ' This branch covers a first transaction at MinValue itself (year 1, January 1, hour 0),
            ' which the check above does not catch. Without it there would be no row to add into.
            If Bunseki_TimeH.Rows.Count = 0 Then    'Bunseki_TimeHに一行もない場合
                T_DATA = N_DATA            '現在の時刻を取得
                Bunseki_TimeH.Rows.Add(T_DATA.Month & "/" & T_DATA.Day & " " & T_DATA.Hour & "時", 0, 0)     '最初の一行を追加
                R_DATA = Bunseki_TimeH(Bunseki_TimeH.Rows.Count - 1)
                ' Column 1 collects unit price times count and column 2 collects count; both start
                ' at 0 when the bucket row is created.
                R_DATA(1) += TD(L)(4) * TD(L)(5)     '単価×個数
                R_DATA(2) += TD(L)(5)                           '個数
            Else
                R_DATA = Bunseki_TimeH(Bunseki_TimeH.Rows.Count - 1)
                R_DATA(1) += TD(L)(4) * TD(L)(5)
                R_DATA(2) += TD(L)(5)
            End If
        Next
        '日ごと
        T_DATA = Nothing
        ' Same bucketing as above, keyed on the date; the label shows its month and day.
        For L As Long = 0 To TD.Rows.Count - 1
            N_DATA = TD(L)(1)
            ' The hour is left out of the key, so all transactions on one calendar day fall into
            ' one bucket.
            If T_DATA.Year <> N_DATA.Year Or T_DATA.Month <> N_DATA.Month Or T_DATA.Day <> N_DATA.Day Then
                T_DATA = N_DATA
                Bunseki_TimeD.Rows.Add(T_DATA.Month & "/" & T_DATA.Day, 0, 0)
            End If
            If Bunseki_TimeD.Rows.Count = 0 Then
                T_DATA = N_DATA
                Bunseki_TimeD.Rows.Add(T_DATA.Month & "/" & T_DATA.Day, 0, 0)
                R_DATA = Bunseki_TimeD(Bunseki_TimeD.Rows.Count - 1)
                R_DATA(1) += TD(L)(4) * TD(L)(5)
                R_DATA(2) += TD(L)(5)                           '個数
            Else
                R_DATA = Bunseki_TimeD(Bunseki_TimeD.Rows.Count - 1)
                R_DATA(1) += TD(L)(4) * TD(L)(5)
                R_DATA(2) += TD(L)(5)
            End If
        Next
        '月ごと
        T_DATA = Nothing
        ' Same bucketing, keyed on the year and month of the label, for example "2013/4".
        For L As Long = 0 To TD.Rows.Count - 1
            N_DATA = TD(L)(1)
            ' Only year and month are compared; with sales on 4/30 and 5/1, two rows "Y/4" and
            ' "Y/5" result.
            If T_DATA.Year <> N_DATA.Year Or T_DATA.Month <> N_DATA.Month Then
                T_DATA = N_DATA
                Bunseki_TimeM.Rows.Add(T_DATA.Year & "/" & T_DATA.Month, 0, 0)
            End If
            If Bunseki_TimeM.Rows.Count = 0 Then
                T_DATA = N_DATA
                Bunseki_TimeM.Rows.Add(T_DATA.Year & "/" & T_DATA.Month, 0, 0)
                R_DATA = Bunseki_TimeM(Bunseki_TimeM.Rows.Count - 1)
                R_DATA(1) += TD(L)(4) * TD(L)(5)
                R_DATA(2) += TD(L)(5)
            Else
                R_DATA = Bunseki_TimeM(Bunseki_TimeM.Rows.Count - 1)
                R_DATA(1) += TD(L)(4) * TD(L)(5)
                R_DATA(2) += TD(L)(5)
            End If
        Next
    End Sub

    '売上データをグループナンバーで集計したものをストレージテーブルに移譲
    Private Sub GROUPSUM()
        ' Only the reference is copied, so the DataView reads SD directly; ToTable then builds new
        ' tables, and SD itself is not changed.
        Bunseki_Group = SD

        Dim sview As DataView = New DataView(Bunseki_Group)
        Dim doubleflag As Boolean = True
        Dim colname As String() = New String() {"商品コード", "グループナンバー"}
        ' ToTable with distinct set to True keeps one row per code and group pair, so a product
        ' listed twice in the file is totalled once.
        Dim DT As DataTable = sview.ToTable(doubleflag, colname)
        DT.Columns.Add("売上金額", GetType(Long))
        DT.Columns.Add("売上個数", GetType(Long))

        For Each r As DataRow In DT.Rows
            ' Single quotes in the code are doubled so that the filter literal stays well formed;
            ' code A'1 becomes 商品コード = 'A''1'.
            Dim sf As String = String.Format("商品コード = '{0}'", r("商品コード").ToString().Replace("'", "''"))
            ' Relies on the 売上金額 expression column that URIKINSet adds to TD, which is why DoWork
            ' calls URIKINSet first. Compute returns DBNull for a product with no transactions.
            r("売上金額") = TD.Compute("SUM(売上金額)", sf)
            r("売上個数") = TD.Compute("SUM(個数)", sf)
        Next

        Bunseki_Group = DT

        sview = New DataView(Bunseki_Group)
        doubleflag = True
        colname = New String() {"グループナンバー"}
        ' Second stage: one row per distinct group number, summed from the per-product rows of the
        ' first stage. For example, products of group 1 with 800 and 3 and 200 and 1 give a group
        ' row of 1000 and 4.
        DT = sview.ToTable(doubleflag, colname)
        DT.Columns.Add("売上金額", GetType(Long))
        DT.Columns.Add("売上個数", GetType(Long))

        For Each r As DataRow In DT.Rows
            ' The group number is formatted into a quoted literal and compared with the Integer
            ' column by the DataTable expression engine.
            Dim sf As String = String.Format("グループナンバー = '{0}'", r("グループナンバー"))
            r("売上金額") = Bunseki_Group.Compute("SUM(売上金額)", sf)
            r("売上個数") = Bunseki_Group.Compute("SUM(売上個数)", sf)
        Next

        Bunseki_Group = DT
        sview = New DataView(Bunseki_Group)
        ' Sorting ascending makes the group chart's X axis run in group-number order.
        sview.Sort = "グループナンバー ASC"
        Bunseki_Group = sview.ToTable()

    End Sub

    ''' <summary>
    ''' Builds the per-product count table: distinct code and name pairs from SD, each given the sum
    ''' of 個数 over its TD rows, then sorted by that sum in descending order. GRP_Create takes the
    ''' first rows as the ranking.
    ''' </summary>
    Private Sub URIKOSet()
        Bunseki_Uriko = SD
        Dim sview As DataView = New DataView(Bunseki_Uriko)
        Dim doubleflag As Boolean = True
        Dim colname As String() = New String() {"商品コード", "商品名"}
        ' Distinct rows on code and name, so one product appearing twice in SD under the same name
        ' is counted once.
        Dim DT As DataTable = sview.ToTable(doubleflag, colname)
        DT.Columns.Add("売上個数", GetType(Long))

        For Each r As DataRow In DT.Rows
            Dim sf As String = String.Format("商品コード = '{0}'", r("商品コード").ToString().Replace("'", "''"))
            ' Sums TD's 個数 directly, so this does not depend on the computed column that URIKINSet
            ' adds.
            r("売上個数") = TD.Compute("SUM(個数)", sf)
        Next

        Bunseki_Uriko = DT
        sview = New DataView(Bunseki_Uriko)
        sview.Sort = "売上個数 DESC"
        Bunseki_Uriko = sview.ToTable()

    End Sub

    ''' <summary>
    ''' Clears Chart1's titles and series and rebinds it for the requested view. The ranking and pie
    ''' views copy leading rows of the sorted product tables into a new DT. The time and group views
    ''' bind the aggregated table itself and add a column series for amount and a line series for
    ''' count.
    ''' </summary>
    Private Sub GRP_Create(ByVal GRP_Type As GRPtype)
        Dim DT As New DataTable
        Dim SERI_Name As String = String.Empty
        Select Case GRP_Type
            Case GRPtype.KinTop8
                SERI_Name = "商品別売上金額 TOP8"
                With DT
                    .Columns.Add("商品コード", GetType(String))
                    .Columns.Add("商品名", GetType(String))
                    .Columns.Add("売上金額", GetType(Long))
                End With

                'DTにBunseki_UrikinからTOP８を加えたものを移す
                For i As Integer = 0 To Bunseki_Urikin.Rows.Count - 1
                    DT.Rows.Add(Bunseki_Urikin(i)(0), Bunseki_Urikin(i)(1), Bunseki_Urikin(i)(2))
                    ' Exits after the row at index 7 is added, so at most eight bars are shown;
                    ' with fewer products every product is shown.
                    If i >= 7 Then Exit For
                Next
                With Chart1
                    .DataSource = DT
                    .Titles.Clear()
                    .Series.Clear()
                    .Titles.Add(SERI_Name)
                    SERI_Name = "売上金額"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    ' This resolves to the name 商品名, which Bunseki_Urikin also has, so bars are
                    ' labelled by product name.
                    .Series(SERI_Name).XValueMember = Bunseki_Uriko.Columns(1).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    ' #VALY{C} prints each bar's Y value in currency format.
                    .Series(SERI_Name).Label = "#VALY{C}"
                    .Series(SERI_Name).IsValueShownAsLabel = True
                    .ChartAreas(0).AxisX.Title = "商品名"
                    .ChartAreas(0).AxisX.MajorGrid.Enabled = False
                    .ChartAreas(0).AxisY.Title = "売上金額"
                    .ChartAreas(0).AxisY.LabelStyle.Format = "C"
                    .ChartAreas(0).AxisY.TextOrientation = DataVisualization.Charting.TextOrientation.Stacked
                    .Legends(0).Enabled = True
                    .Legends(0).Docking = DataVisualization.Charting.Docking.Bottom
                    .ChartAreas(0).Area3DStyle.Enable3D = False
                End With
                ' DataBind pulls the rows from DataSource into the series using the X and Y member
                ' names set above.
                Chart1.DataBind()
            Case GRPtype.KoTop8
                SERI_Name = "商品別売上個数 TOP8"
                With DT
                    .Columns.Add("商品コード", GetType(String))
                    .Columns.Add("商品名", GetType(String))
                    .Columns.Add("売上個数", GetType(Long))
                End With
                For i As Integer = 0 To Bunseki_Uriko.Rows.Count - 1
                    DT.Rows.Add(Bunseki_Uriko(i)(0), Bunseki_Uriko(i)(1), Bunseki_Uriko(i)(2))
                    ' Same cap of eight rows as the amount ranking, taken from the count-sorted
                    ' table.
                    If i >= 7 Then Exit For
                Next
                With Chart1
                    .DataSource = DT
                    .Titles.Clear()
                    .Series.Clear()
                    .Titles.Add(SERI_Name)
                    SERI_Name = "売上個数"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    .Series(SERI_Name).XValueMember = Bunseki_Uriko.Columns(1).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    ' Counts are labelled with the plain Y value, without a currency format.
                    .Series(SERI_Name).Label = "#VALY"
                    .Series(SERI_Name).IsValueShownAsLabel = True
                    .ChartAreas(0).AxisX.Title = "商品名"
                    .ChartAreas(0).AxisX.MajorGrid.Enabled = False
                    .ChartAreas(0).AxisY.Title = "売上個数"
                    .ChartAreas(0).AxisY.LabelStyle.Format = ""
                    .ChartAreas(0).AxisY.TextOrientation = DataVisualization.Charting.TextOrientation.Stacked
                    .Legends(0).Enabled = True
                    .Legends(0).Docking = DataVisualization.Charting.Docking.Bottom
                    .ChartAreas(0).Area3DStyle.Enable3D = False
                End With
                Chart1.DataBind()
            Case GRPtype.KinPie
                SERI_Name = "売上金額割合"
                ' GT collects the amounts of the slices added individually, so the remainder slice
                ' is GTKIN minus GT.
                Dim GT As Long = 0
                With DT
                    .Columns.Add("商品コード", GetType(String))
                    .Columns.Add("商品名", GetType(String))
                    .Columns.Add("売上金額", GetType(Long))
                End With

                'DTにBunseki_UrikinからTOP８を加えたものを移す
                For i As Integer = 0 To Bunseki_Urikin.Rows.Count - 1
                    ' Indices 0 to 6 become seven named slices, and at index 7 one その他 slice takes
                    ' the rest. With GTKIN 10000 and seven slices totalling 8000, その他 is 2000.
                    ' With seven or fewer products no その他 row is added.
                    If i >= 7 Then
                        DT.Rows.Add("Other", "その他", (GTKIN - GT))
                        Exit For
                    Else
                        DT.Rows.Add(Bunseki_Urikin(i)(0), Bunseki_Urikin(i)(1), Bunseki_Urikin(i)(2))
                        ' An unsold product has DBNull here and adds nothing.
                        If Not IsDBNull(Bunseki_Urikin(i)(2)) Then GT = GT + Bunseki_Urikin(i)(2)
                    End If
                Next
                With Chart1
                    .DataSource = DT
                    .Titles.Clear()
                    .Series.Clear()
                    .Titles.Add(SERI_Name)
                    SERI_Name = "売上金額"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                    ' Pie slices take their names from the 商品名 column of DT.
                    .Series(SERI_Name).XValueMember = Bunseki_Uriko.Columns(1).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    ' Each slice shows its product name and, on a second line, its share of the
                    ' pie total.
                    .Series(SERI_Name).Label = "#AXISLABEL" & vbCrLf & "#PERCENT"
                    .Series(SERI_Name).IsValueShownAsLabel = True
                    .ChartAreas(0).AxisX.Title = "商品名"
                    .ChartAreas(0).AxisY.Title = "売上金額"
                    .ChartAreas(0).AxisY.LabelStyle.Format = "C"
                    .ChartAreas(0).AxisY.TextOrientation = DataVisualization.Charting.TextOrientation.Stacked
                    .Legends(0).Enabled = True
                    .Legends(0).Docking = DataVisualization.Charting.Docking.Bottom
                    ' The pie views turn 3D on, and every other view turns it off, so switching
                    ' views resets the style.
                    .ChartAreas(0).Area3DStyle.Enable3D = True
                End With
                Chart1.DataBind()
            Case GRPtype.KoPie
                SERI_Name = "売上個数割合"
                ' Same seven-plus-remainder layout as the amount pie, using counts and GTKO.
                Dim GT As Long = 0
                With DT
                    .Columns.Add("商品コード", GetType(String))
                    .Columns.Add("商品名", GetType(String))
                    .Columns.Add("売上個数", GetType(Long))
                End With

                'DTにBunseki_UrikoからTOP８を加えたものを移す
                For i As Integer = 0 To Bunseki_Uriko.Rows.Count - 1
                    If i >= 7 Then
                        DT.Rows.Add("Other", "その他", (GTKO - GT))
                        Exit For
                    Else
                        DT.Rows.Add(Bunseki_Uriko(i)(0), Bunseki_Uriko(i)(1), Bunseki_Uriko(i)(2))
                        If Not IsDBNull(Bunseki_Uriko(i)(2)) Then GT = GT + Bunseki_Uriko(i)(2)
                    End If
                Next
                With Chart1
                    .DataSource = DT
                    .Titles.Clear()
                    .Series.Clear()
                    .Titles.Add(SERI_Name)
                    SERI_Name = "売上個数"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                    .Series(SERI_Name).XValueMember = Bunseki_Uriko.Columns(1).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    .Series(SERI_Name).Label = "#AXISLABEL" & vbCrLf & "#PERCENT"
                    .Series(SERI_Name).IsValueShownAsLabel = True
                    .ChartAreas(0).AxisX.Title = "商品名"
                    .ChartAreas(0).AxisY.Title = "売上個数"
                    .ChartAreas(0).AxisY.LabelStyle.Format = ""
                    .ChartAreas(0).AxisY.TextOrientation = DataVisualization.Charting.TextOrientation.Stacked
                    .Legends(0).Enabled = True
                    .Legends(0).Docking = DataVisualization.Charting.Docking.Bottom
                    .ChartAreas(0).Area3DStyle.Enable3D = True
                End With
                Chart1.DataBind()
            ' The DT columns defined here are discarded when DT is pointed at Bunseki_TimeH; the
            ' chart binds the hour table directly.
            Case GRPtype.DayHour
                SERI_Name = String.Empty
                With DT
                    .Columns.Add("日時", GetType(String))
                    .Columns.Add("売上金額", GetType(String))
                    .Columns.Add("売上個数", GetType(Long))
                End With
                DT = Bunseki_TimeH
                With Chart1
                    .DataSource = DT
                    .Titles.Clear()
                    .Series.Clear()
                    .Titles.Add("1時間ごとの売上情報")
                    SERI_Name = "売上金額"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    ' The first column of the time tables is named 日時, which is the X member for
                    ' both series.
                    .Series(SERI_Name).XValueMember = Bunseki_TimeH.Columns(0).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    .Series(SERI_Name).IsValueShownAsLabel = False
                    SERI_Name = "売上個数"
                    .Series.Add(SERI_Name)
                    ' Count is drawn as an orange line with gold star markers over the amount
                    ' columns.
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Line
                    .Series(SERI_Name).Color = Color.Orange
                    .Series(SERI_Name).MarkerStyle = DataVisualization.Charting.MarkerStyle.Star5
                    .Series(SERI_Name).MarkerSize = 15
                    .Series(SERI_Name).MarkerColor = Color.Gold
                    .Series(SERI_Name).XValueMember = Bunseki_TimeH.Columns(0).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    ' Count uses the secondary Y axis, so its small values are not flattened
                    ' against the amount scale.
                    .Series(SERI_Name).YAxisType = DataVisualization.Charting.AxisType.Secondary
                    .ChartAreas(0).AxisX.Title = "日時"
                    .ChartAreas(0).AxisX.MajorGrid.Enabled = False
                    .ChartAreas(0).AxisY.Title = "売上金額"
                    .ChartAreas(0).AxisY.LabelStyle.Format = "C"
                    .ChartAreas(0).AxisY2.Title = "売上個数"
                    .ChartAreas(0).AxisY.TextOrientation = DataVisualization.Charting.TextOrientation.Stacked
                    .Legends(0).Enabled = True
                    .Legends(0).Docking = DataVisualization.Charting.Docking.Bottom
                    .ChartAreas(0).Area3DStyle.Enable3D = False
                End With
                Chart1.DataBind()
            Case GRPtype.DayDay
                SERI_Name = String.Empty
                With DT
                    .Columns.Add("日時", GetType(String))
                    .Columns.Add("売上金額", GetType(String))
                    .Columns.Add("売上個数", GetType(Long))
                End With
                ' The day view binds Bunseki_TimeD while taking the X member name from
                ' Bunseki_TimeH. Both first columns are named 日時, so binding resolves.
                DT = Bunseki_TimeD
                With Chart1
                    .DataSource = DT
                    .Titles.Clear()
                    .Series.Clear()
                    .Titles.Add("1日ごとの売上情報")
                    SERI_Name = "売上金額"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    .Series(SERI_Name).XValueMember = Bunseki_TimeH.Columns(0).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    .Series(SERI_Name).IsValueShownAsLabel = False
                    SERI_Name = "売上個数"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Line
                    .Series(SERI_Name).Color = Color.Orange
                    .Series(SERI_Name).MarkerStyle = DataVisualization.Charting.MarkerStyle.Star5
                    .Series(SERI_Name).MarkerSize = 15
                    .Series(SERI_Name).MarkerColor = Color.Gold
                    .Series(SERI_Name).XValueMember = Bunseki_TimeH.Columns(0).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    .Series(SERI_Name).YAxisType = DataVisualization.Charting.AxisType.Secondary
                    .ChartAreas(0).AxisX.Title = "日時"
                    .ChartAreas(0).AxisX.MajorGrid.Enabled = False
                    .ChartAreas(0).AxisY.Title = "売上金額"
                    .ChartAreas(0).AxisY.LabelStyle.Format = "C"
                    .ChartAreas(0).AxisY2.Title = "売上個数"
                    .ChartAreas(0).AxisY.TextOrientation = DataVisualization.Charting.TextOrientation.Stacked
                    .Legends(0).Enabled = True
                    .Legends(0).Docking = DataVisualization.Charting.Docking.Bottom
                    .ChartAreas(0).Area3DStyle.Enable3D = False
                End With
                Chart1.DataBind()

            Case GRPtype.DayMonth
                SERI_Name = String.Empty
                With DT
                    .Columns.Add("日時", GetType(String))
                    .Columns.Add("売上金額", GetType(String))
                    .Columns.Add("売上個数", GetType(Long))
                End With
                ' Same two-series layout as the hour view, bound to the month table whose labels
                ' include the year.
                DT = Bunseki_TimeM
                With Chart1
                    .DataSource = DT
                    .Titles.Clear()
                    .Series.Clear()
                    .Titles.Add("1ケ月ごとの売上情報")
                    SERI_Name = "売上金額"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    .Series(SERI_Name).XValueMember = Bunseki_TimeH.Columns(0).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    .Series(SERI_Name).IsValueShownAsLabel = False
                    SERI_Name = "売上個数"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Line
                    .Series(SERI_Name).Color = Color.Orange
                    .Series(SERI_Name).MarkerStyle = DataVisualization.Charting.MarkerStyle.Star5
                    .Series(SERI_Name).MarkerSize = 15
                    .Series(SERI_Name).MarkerColor = Color.Gold
                    .Series(SERI_Name).XValueMember = Bunseki_TimeH.Columns(0).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    .Series(SERI_Name).YAxisType = DataVisualization.Charting.AxisType.Secondary
                    .ChartAreas(0).AxisX.Title = "日時"
                    .ChartAreas(0).AxisX.MajorGrid.Enabled = False
                    .ChartAreas(0).AxisY.Title = "売上金額"
                    .ChartAreas(0).AxisY.LabelStyle.Format = "C"
                    .ChartAreas(0).AxisY2.Title = "売上個数"
                    .ChartAreas(0).AxisY.TextOrientation = DataVisualization.Charting.TextOrientation.Stacked
                    .Legends(0).Enabled = True
                    .Legends(0).Docking = DataVisualization.Charting.Docking.Bottom
                    .ChartAreas(0).Area3DStyle.Enable3D = False
                End With
                Chart1.DataBind()
            Case GRPtype.GRSum
                SERI_Name = String.Empty
                With DT
                    .Columns.Add("グループナンバー", GetType(Integer))
                    .Columns.Add("売上金額", GetType(String))
                    .Columns.Add("売上個数", GetType(Long))
                End With
                ' The group view binds Bunseki_Group, whose rows GROUPSUM sorted by group number.
                DT = Bunseki_Group
                With Chart1
                    .DataSource = DT
                    .Titles.Clear()
                    .Series.Clear()
                    .Titles.Add("グループナンバー別売上情報")
                    SERI_Name = "売上金額"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    ' Group numbers are plotted as string categories, one per distinct group.
                    .Series(SERI_Name).XValueMember = Bunseki_Group.Columns(0).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    .Series(SERI_Name).IsValueShownAsLabel = False
                    SERI_Name = "売上個数"
                    .Series.Add(SERI_Name)
                    .Series(SERI_Name).ChartType = DataVisualization.Charting.SeriesChartType.Line
                    .Series(SERI_Name).Color = Color.Orange
                    .Series(SERI_Name).MarkerStyle = DataVisualization.Charting.MarkerStyle.Star5
                    .Series(SERI_Name).MarkerSize = 15
                    .Series(SERI_Name).MarkerColor = Color.Gold
                    .Series(SERI_Name).XValueMember = Bunseki_Group.Columns(0).ColumnName
                    .Series(SERI_Name).XValueType = DataVisualization.Charting.ChartValueType.String
                    .Series(SERI_Name).YValueMembers = SERI_Name
                    .Series(SERI_Name).YAxisType = DataVisualization.Charting.AxisType.Secondary
                    .ChartAreas(0).AxisX.Title = "グループナンバー"
                    .ChartAreas(0).AxisX.MajorGrid.Enabled = False
                    .ChartAreas(0).AxisY.Title = "売上金額"
                    .ChartAreas(0).AxisY.LabelStyle.Format = "C"
                    .ChartAreas(0).AxisY2.Title = "売上個数"
                    .ChartAreas(0).AxisY.TextOrientation = DataVisualization.Charting.TextOrientation.Stacked
                    .Legends(0).Enabled = True
                    .Legends(0).Docking = DataVisualization.Charting.Docking.Bottom
                    .ChartAreas(0).Area3DStyle.Enable3D = False
                End With
                Chart1.DataBind()
        End Select
    End Sub

    ''' <summary>
    ''' Adds a computed amount column to TD, then builds the per-product amount table: distinct code
    ''' and name pairs from SD, each given the sum of that column over its TD rows, then sorted by
    ''' amount in descending order.
    ''' </summary>
    Private Sub URIKINSet()
        'TDに"売上金額"の計算式カラムを追加
        Dim TER As New DataColumn("売上金額", GetType(Long)) With {.Expression = "単価 * 個数"}
        ' Columns.Add rejects a second column with the same name, so this method can run only once
        ' per TD.
        TD.Columns.Add(TER)
        Bunseki_Urikin = SD

        Dim sview As DataView = New DataView(Bunseki_Urikin)
        Dim doubleflag As Boolean = True
        Dim colname As String() = New String() {"商品コード", "商品名"}
        ' Distinct on code and name gives one row per product, including products with no sales.
        Dim DT As DataTable = sview.ToTable(doubleflag, colname)
        DT.Columns.Add("売上金額", GetType(Long))

        For Each r As DataRow In DT.Rows
            Dim sf As String = String.Format("商品コード = '{0}'", r("商品コード").ToString().Replace("'", "''"))
            ' Products with no matching transactions get DBNull from Compute, which the pie code
            ' checks for with IsDBNull.
            r("売上金額") = TD.Compute("SUM(売上金額)", sf)
        Next

        Bunseki_Urikin = DT
        sview = New DataView(Bunseki_Urikin)
        ' Descending order puts the best-selling products first, which the TOP8 and pie views rely
        ' on.
        sview.Sort = "売上金額 DESC"
        Bunseki_Urikin = sview.ToTable()


    End Sub

    '----------------------------------------------------------
    'メインメニューに戻るメニュー
    Private Sub メインメニューに戻るToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles メインメニューに戻るToolStripMenuItem.Click
        ' Closing raises FormClosing, which shows the main form again.
        Me.Close()
    End Sub

    '売上個数で分析
    Private Sub 売上個数で分析ToolStripMenuItem_Click_1(sender As Object, e As System.EventArgs) Handles 売上個数で分析ToolStripMenuItem.Click
        ' Rebinding the grid replaces the table shown; the chart-only menu items below leave the
        ' grid as it is.
        DataGridView1.DataSource = Bunseki_Uriko
        GRP_Create(GRPtype.KoTop8)
        Naiyou.Text = "売上個数で分析"
    End Sub

    '売上金額で分析
    Private Sub 売上金額で分析ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 売上金額で分析ToolStripMenuItem.Click
        DataGridView1.DataSource = Bunseki_Urikin
        ' Format "c" shows amounts as currency. The 売上金額 column must exist in the bound table,
        ' which holds for every table bound with this line.
        DataGridView1.Columns("売上金額").DefaultCellStyle.Format = "c"
        GRP_Create(GRPtype.KinTop8)
        Naiyou.Text = "売上金額で分析"
    End Sub

    Private Sub 売上金額TOP8ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 売上金額TOP8ToolStripMenuItem.Click
        ' Chart-only menu items change Chart1 and leave the grid and the Naiyou label unchanged.
        GRP_Create(GRPtype.KinTop8)
    End Sub

    Private Sub 売上個数TOP8ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 売上個数TOP8ToolStripMenuItem.Click
        GRP_Create(GRPtype.KoTop8)
    End Sub

    Private Sub 売上金額円グラフToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 売上金額円グラフToolStripMenuItem.Click
        GRP_Create(GRPtype.KinPie)
    End Sub

    Private Sub 売上個数円グラフToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 売上個数円グラフToolStripMenuItem.Click
        GRP_Create(GRPtype.KoPie)
    End Sub

    Private Sub 時間ごとの売上金額ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 時間ごとの売上金額ToolStripMenuItem.Click
        GRP_Create(GRPtype.DayHour)
    End Sub



    'FORMがShownになったときにプログレスバーも開始する
    Private Sub Bunseki_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Guards against starting the worker a second time while it is still running.
        If BackgroundWorker1.IsBusy Then
            Exit Sub
        End If

        ' The form stays disabled until RunWorkerCompleted, so no menu handler reads the tables
        ' while DoWork is replacing them on the worker thread.
        Me.Enabled = False

        ' The wait window stays open until RunWorkerCompleted closes it.
        F_wait.Show()

        BackgroundWorker1.WorkerReportsProgress = True
        ' Runs DoWork on a background thread; the completion handler runs after DoWork returns.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    'プログレスバー処理内容
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, _
     ByVal e As System.ComponentModel.DoWorkEventArgs) _
     Handles BackgroundWorker1.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker
        worker = CType(sender, System.ComponentModel.BackgroundWorker)
        ' Progress values 1 to 4 are reported before each aggregation step.
        worker.ReportProgress(1)
        ' URIKINSet must come first because it adds the 売上金額 column to TD, which GROUPSUM sums.
        URIKINSet()
        worker.ReportProgress(2)
        URIKOSet()
        worker.ReportProgress(3)
        URITIMESet()
        worker.ReportProgress(4)
        ' GROUPSUM runs last, after TD has its computed amount column.
        GROUPSUM()
    End Sub

    'PBで進行度を反映
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, _
     ByVal e As System.ComponentModel.ProgressChangedEventArgs _
     ) Handles BackgroundWorker1.ProgressChanged

    End Sub

    'PBが終了した場合の処理
    Private Sub BackgroundWorker1_RunWorkerCompleted( _
     ByVal sender As Object, _
     ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs _
     ) Handles BackgroundWorker1.RunWorkerCompleted
        'PBを閉じる
        DataGridView1.DataSource = Bunseki_Urikin
        ' Sets up the same view as the amount menu item, so the form opens on the amount ranking.
        DataGridView1.Columns("売上金額").DefaultCellStyle.Format = "c"
        GRP_Create(GRPtype.KinTop8)
        Naiyou.Text = "売上金額で分析"
        ' The wait window is closed and the form enabled only after the grid and chart are bound.
        F_wait.Close()
        Me.Enabled = True
        Me.Focus()
    End Sub

    '時間毎メニュー処理
    Private Sub 時間毎ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 時間毎ToolStripMenuItem.Click
        ' Shows the hour buckets in the grid with amounts formatted as currency, along with the
        ' matching chart.
        DataGridView1.DataSource = Bunseki_TimeH
        DataGridView1.Columns("売上金額").DefaultCellStyle.Format = "c"
        GRP_Create(GRPtype.DayHour)
        Naiyou.Text = "売上時間で分析(１時間毎）"

    End Sub

    '日毎メニュー処理
    Private Sub 日毎ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 日毎ToolStripMenuItem.Click
        ' Day buckets and their chart; the grid and the chart bind the same table.
        DataGridView1.DataSource = Bunseki_TimeD
        DataGridView1.Columns("売上金額").DefaultCellStyle.Format = "c"
        GRP_Create(GRPtype.DayDay)
        Naiyou.Text = "売上時間で分析（１日毎）"
    End Sub

    'ヶ月毎メニュー処理
    Private Sub ヶ月毎ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ヶ月毎ToolStripMenuItem.Click
        ' Month buckets and their chart.
        DataGridView1.DataSource = Bunseki_TimeM
        DataGridView1.Columns("売上金額").DefaultCellStyle.Format = "c"
        GRP_Create(GRPtype.DayMonth)
        Naiyou.Text = "売上時間で分析（１ヶ月毎）"
    End Sub

    '日毎の売上情報を棒グラフにするメニュー処理
    Private Sub 日毎の売上金額ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 日毎の売上金額ToolStripMenuItem.Click
        GRP_Create(GRPtype.DayDay)
    End Sub

    '月毎の売上情報を棒グラフにするメニュー処理
    Private Sub ヶ月毎の売上金額ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ヶ月毎の売上金額ToolStripMenuItem.Click
        GRP_Create(GRPtype.DayMonth)
    End Sub

    'グループナンバーで分析メニュー処理
    Private Sub グループナンバーで分析ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles グループナンバーで分析ToolStripMenuItem.Click
        ' Group totals built by GROUPSUM and their chart.
        DataGridView1.DataSource = Bunseki_Group
        DataGridView1.Columns("売上金額").DefaultCellStyle.Format = "c"
        GRP_Create(GRPtype.GRSum)
        Naiyou.Text = "グループナンバーで分析"
    End Sub

    'グループ別グラフ処理
    Private Sub グループ別売上情報ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles グループ別売上情報ToolStripMenuItem.Click
        ' Redraws only the group chart and leaves the grid unchanged.
        GRP_Create(GRPtype.GRSum)
    End Sub


    Private Sub ToolStripLabel1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripLabel1.Click
        ' ShowDialog blocks this form until the about box closes.
        AboutBox1.ShowDialog()
    End Sub

End Class
