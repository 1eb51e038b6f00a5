''' <summary>
''' Checks the stock screen's rows, code|name|purchased|sold|stock, built from the product, sales
''' and purchase files.
''' </summary>
Public Class StockTests
    Inherits UiTest

    <Fact>
    Public Sub StockIsPurchasedLessSoldWithAMissingCountAsZero()
        WriteData(P5_Sys_FileType.SD, """4901"",""りんご"",120,1", """4902"",""ばなな"",98,2", """4903"",""ぶどう"",450,2")
        WriteData(P5_Sys_FileType.TD, "1,#2026-03-04 10:05:00#,""4901"",""りんご"",120,3", "2,#2026-03-04 10:40:00#,""4903"",""ぶどう"",450,1",
                  "3,#2026-03-05 10:20:00#,""4901"",""りんご"",120,2")
        WriteData(P5_Sys_FileType.ZSD, "#2026-03-01 09:00:00#,""4901"",80,10", "#2026-03-02 09:00:00#,""4902"",60,5", "#2026-03-03 09:00:00#,""4901"",80,5")
        Dim rows As String() = Nothing
        OnUi(Sub()
                 Dim screen = OpenFromMenu(Of F_Zaiko_Jyoukyo)(Function(m) m.Button4, Function(s) s.DataGridView1.DataSource IsNot Nothing)
                 rows = CType(screen.DataGridView1.DataSource, DataTable).AsEnumerable().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
             End Sub)
        ' For 4901, purchased is 10+5=15 and sold is 3+2=5, so stock is 10. 4902 has no sale, so
        ' sold is blank and counts as 0. 4903 has no purchase, so stock is 0−1=−1.
        Assert.Equal({"4901|りんご|15|5|10", "4902|ばなな|5||5", "4903|ぶどう||1|-1"}, rows)
    End Sub
End Class
