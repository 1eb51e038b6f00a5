Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Opens the analysis screen from the menu and checks its table and its chart after each menu
''' choice, using product and sales files written before the UI starts. The helpers flatten results
''' into strings: table rows become values joined by |, and chart points become label=value, so
''' whole expected sequences can be compared. The fixture numbers are chosen so that the totals are
''' simple sums of squares and of counts.
''' </summary>
Public Class AnalysisTests
    Inherits UiTest

    ''' <summary>Nine products, code i sold i times at i × 100 (group 1 for odd codes, 2 for even).</summary>
    Private Shared Sub WriteNineProducts()
        ' The group is 2 − i Mod 2, so odd codes get group 1 and even codes group 2; for example,
        ' code 4 gives "4","P4",400,2.
        WriteData(P5_Sys_FileType.SD, Enumerable.Range(1, 9).Select(Function(i) String.Format("""{0}"",""P{0}"",{1},{2}", i, i * 100, 2 - i Mod 2)).ToArray())
        ' Sale i sells quantity i at i × 100, so code 3 brings in 900. All nine sales fall in the
        ' same hour, so the hour, day and month analyses each collapse to one row.
        WriteData(P5_Sys_FileType.TD, Enumerable.Range(1, 9).Select(Function(i) String.Format("{0},#2026-03-04 10:00:00#,""{0}"",""P{0}"",{1},{0}", i, i * 100)).ToArray())
    End Sub

    Private Shared Function OpenAnalysis() As Bunseki
        ' The screen counts as ready once Naiyou reads 売上金額で分析, the analysis it opens on.
        Return OpenFromMenu(Of Bunseki)(Function(m) m.Button5, Function(s) s.Naiyou.Text = "売上金額で分析")
    End Function

    Private Shared Function Grid(screen As Bunseki) As String()
        ' Each row flattens to its values joined by |, so code 9 reads 9|P9|8100.
        Return CType(screen.DataGridView1.DataSource, DataTable).AsEnumerable().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    Private Shared Function Points(screen As Bunseki, series As String) As String()
        ' An empty point yields its label with nothing after =, as with P3= for an unsold product.
        Return screen.Chart1.Series(series).Points.Select(Function(p) p.AxisLabel & "=" & If(p.IsEmpty, "", p.YValues(0).ToString)).ToArray()
    End Function

    <Fact>
    Public Sub OpeningShowsTheTotalsThenTheAmountTableAndItsTop8Chart()
        WriteNineProducts()
        OnUi(Sub()
                 Dim screen = OpenAnalysis()
                 ' Σ i × 100 × i for i = 1 to 9 is 28,500; Σ i is 45.
                 Assert.Equal("[合計]   売上高 : \28,500        売上個数 : 45個", screen.ToolStripStatusLabel2.Text)
                 Assert.Equal(9, Grid(screen).Length)
                 ' The amount table is ordered largest first: 9 × 100 × 9 = 8,100 comes first,
                 ' then 8 × 100 × 8 = 6,400.
                 Assert.Equal({"9|P9|8100", "8|P8|6400"}, Grid(screen).Take(2))
                 ' The chart keeps the eight largest of the nine products and drops P1, whose
                 ' total is only 100.
                 Assert.Equal({"P9=8100", "P8=6400", "P7=4900", "P6=3600", "P5=2500", "P4=1600", "P3=900", "P2=400"}, Points(screen, "売上金額"))
             End Sub)
    End Sub

    <Fact>
    Public Sub EachAnalysisFillsTheGridAndItsChart()
        WriteNineProducts()
        OnUi(Sub()
                 Dim screen = OpenAnalysis()
                 screen.売上個数で分析ToolStripMenuItem.PerformClick()
                 ' The quantity table is also ordered largest first, with code 9 at 9 sold.
                 Assert.Equal({"9|P9|9", "8|P8|8"}, Grid(screen).Take(2))
                 Assert.Equal(8, Points(screen, "売上個数").Length)
                 screen.時間毎ToolStripMenuItem.PerformClick()
                 ' A single row holds every sale, so it shows 28,500 and 45, the same totals as
                 ' the status line.
                 Assert.Equal({"3/4 10時|28500|45"}, Grid(screen))
                 Assert.Equal({"3/4 10時=45"}, Points(screen, "売上個数"))
                 screen.日毎ToolStripMenuItem.PerformClick()
                 Assert.Equal({"3/4|28500|45"}, Grid(screen))
                 screen.ヶ月毎ToolStripMenuItem.PerformClick()
                 ' Unlike the day and hour labels, the month label includes the year: 2026/3.
                 Assert.Equal({"2026/3|28500|45"}, Grid(screen))
                 Assert.Equal({"2026/3=28500"}, Points(screen, "売上金額"))
                 screen.グループナンバーで分析ToolStripMenuItem.PerformClick()
                 ' Odd codes: 100 + 900 + 2500 + 4900 + 8100; even codes: 400 + 1600 + 3600 + 6400.
                 Assert.Equal({"1|16500|25", "2|12000|20"}, Grid(screen))
                 Assert.Equal({"1=16500", "2=12000"}, Points(screen, "売上金額"))
                 screen.売上金額で分析ToolStripMenuItem.PerformClick()
                 Assert.Equal("売上金額で分析", screen.Naiyou.Text)
                 ' Choosing the amount analysis again rebuilds its table rather than keeping the
                 ' last one shown.
                 Assert.Equal("9|P9|8100", Grid(screen)(0))
             End Sub)
    End Sub

    <Fact>
    Public Sub ChartMenuDrawsTop8PiesWithTheRestAsOtherAndTheTimeAndGroupCharts()
        WriteNineProducts()
        OnUi(Sub()
                 Dim screen = OpenAnalysis()
                 screen.売上個数TOP8ToolStripMenuItem.PerformClick()
                 Assert.Equal("商品別売上個数 TOP8", screen.Chart1.Titles(0).Text)
                 ' The quantity TOP8 chart has eight points and no その他 slice, unlike the pies that
                 ' follow.
                 Assert.Equal(8, Points(screen, "売上個数").Length)
                 screen.売上金額円グラフToolStripMenuItem.PerformClick()
                 ' その他 is the grand total less the seven slices: 28,500 − (8100 + … + 900) = 500.
                 Assert.Equal({"P3=900", "その他=500"}, Points(screen, "売上金額").Skip(6))
                 screen.売上個数円グラフToolStripMenuItem.PerformClick()
                 ' In the quantity pie, その他 is 45 − (9 + 8 + … + 3) = 45 − 42 = 3, which is the
                 ' sales of codes 1 and 2.
                 Assert.Equal("その他=3", Points(screen, "売上個数").Last())
                 screen.時間ごとの売上金額ToolStripMenuItem.PerformClick()
                 Assert.Equal("1時間ごとの売上情報", screen.Chart1.Titles(0).Text)
                 screen.日毎の売上金額ToolStripMenuItem.PerformClick()
                 Assert.Equal({"3/4=28500"}, Points(screen, "売上金額"))
                 screen.ヶ月毎の売上金額ToolStripMenuItem.PerformClick()
                 Assert.Equal({"2026/3=45"}, Points(screen, "売上個数"))
                 screen.グループ別売上情報ToolStripMenuItem.PerformClick()
                 ' Group 1 sold 1 + 3 + 5 + 7 + 9 = 25 items, and group 2 sold 2 + 4 + 6 + 8 = 20.
                 Assert.Equal({"1=25", "2=20"}, Points(screen, "売上個数"))
                 screen.売上金額TOP8ToolStripMenuItem.PerformClick()
                 Assert.Equal(8, Points(screen, "売上金額").Length)
             End Sub)
    End Sub

    <Fact>
    Public Sub PiesShowAnUnsoldProductAsAnEmptySlice()
        WriteData(P5_Sys_FileType.SD, """1"",""P1"",100,1", """2"",""P2"",200,1", """3"",""P3"",300,1")
        ' P3 is in the product file but has no sale. P1 sells 2 at 100 and P2 sells 1 at 200, so
        ' both total 200.
        WriteData(P5_Sys_FileType.TD, "1,#2026-03-04 10:00:00#,""1"",""P1"",100,2", "2,#2026-03-04 11:00:00#,""2"",""P2"",200,1")
        OnUi(Sub()
                 Dim screen = OpenAnalysis()
                 screen.売上金額円グラフToolStripMenuItem.PerformClick()
                 ' The unsold product still gets a slice, but it is empty rather than zero.
                 Assert.Equal({"P1=200", "P2=200", "P3="}, Points(screen, "売上金額"))
                 screen.売上個数円グラフToolStripMenuItem.PerformClick()
                 Assert.Equal({"P1=2", "P2=1", "P3="}, Points(screen, "売上個数"))
             End Sub)
    End Sub

    <Fact>
    Public Sub TimeRowsStartAnewWhenAnyPartOfTheirLabelChanges()
        WriteData(P5_Sys_FileType.SD, """1"",""P1"",100,1")
        WriteData(P5_Sys_FileType.TD,
                  "1,#2026-03-04 10:05:00#,""1"",""P1"",100,1",
                  "2,#2026-03-04 10:40:00#,""1"",""P1"",100,2",
                  "3,#2026-03-05 10:20:00#,""1"",""P1"",100,1",
                  "4,#2026-04-05 11:00:00#,""1"",""P1"",100,1",
                  "5,#2026-04-05 12:00:00#,""1"",""P1"",100,1",
                  "6,#2027-04-05 12:00:00#,""1"",""P1"",100,1")
        OnUi(Sub()
                 Dim screen = OpenAnalysis()
                 screen.時間毎ToolStripMenuItem.PerformClick()
                 ' 3/4 10時 merges sales 1 and 2 (100 + 200, quantity 1 + 2). The same hour on 3/5
                 ' starts a new row. The last two rows read alike, 4/5 12時, yet stay apart because
                 ' their years differ.
                 Assert.Equal({"3/4 10時|300|3", "3/5 10時|100|1", "4/5 11時|100|1", "4/5 12時|100|1", "4/5 12時|100|1"}, Grid(screen))
                 screen.日毎ToolStripMenuItem.PerformClick()
                 ' By day, the two 2026 sales on 4/5 merge to 200 and 2, while the 2027 sale stays
                 ' separate even though its label is the same.
                 Assert.Equal({"3/4|300|3", "3/5|100|1", "4/5|200|2", "4/5|100|1"}, Grid(screen))
                 screen.ヶ月毎ToolStripMenuItem.PerformClick()
                 ' By month, the three sales in March 2026 total 400 with a quantity of 4.
                 Assert.Equal({"2026/3|400|4", "2026/4|200|2", "2027/4|100|1"}, Grid(screen))
             End Sub)
    End Sub
End Class
