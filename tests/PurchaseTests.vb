''' <summary>
''' Drives the purchase screen through the main menu against product and purchase files written
''' before each test. Dialog answers are queued with Reply, in the order the dialogs appear, before
''' OnUi runs the body. Each test then checks the repeater's rows and labels, the messages seen and
''' what reached disk.
''' </summary>
Public Class PurchaseTests
    Inherits UiTest

    ''' <summary>
    ''' Lines as the file stores them; saved files are compared with these exact strings.
    ''' </summary>
    Private Shared ReadOnly TwoPurchases As String() = {"#2026-03-01 09:00:00#,""4901"",80,10", "#2026-03-02 09:00:00#,""4902"",60,5"}

    Public Sub New()
        WriteData(P5_Sys_FileType.SD, """4901"",""りんご"",120,1", """4902"",""ばなな"",98,2")
        WriteData(P5_Sys_FileType.ZSD, TwoPurchases)
    End Sub

    Private Shared Function OpenPurchases() As F_Zaiko_Shiire
        Return OpenFromMenu(Of F_Zaiko_Shiire)(Function(m) m.Button3, Function(s) s.DataRepeater1.DataSource IsNot Nothing)
    End Function

    Private Shared Function Codes(screen As F_Zaiko_Shiire) As IEnumerable(Of String)
        Return CType(screen.DataRepeater1.DataSource, DataTable).AsEnumerable().Select(Function(r) r("Co").ToString)
    End Function

    <Fact>
    Public Sub ShowsEachPurchaseWithTheNameAndPriceOfItsProduct()
        OnUi(Sub()
                 ' Hooked on the default instance before opening, which the menu is expected to
                 ' show, so the label must be filled on the UI thread.
                 Dim offUi = ChangedOffUi(Forms.F_Zaiko_Shiire.Label11)
                 Dim screen = OpenPurchases()
                 Assert.False(offUi())
                 Assert.Equal({"4901", "商品名：りんご    設定売価:120", "80", "10"}, {screen.Label11.Text, screen.Label8.Text, screen.Label5.Text, screen.Label6.Text})
                 screen.DataRepeater1.CurrentItemIndex = 1
                 Assert.Equal("商品名：ばなな    設定売価:98", screen.Label8.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub AddingRefusesAnUnregisteredCodeAndSavesARegisteredOneWithTheTime()
        Dim seen As New List(Of String)
        ' Order matters: 9999 is refused with a message (seen(0)), and 4902 shows its product for
        ' confirmation (seen(1)). Then 65 and 12 are typed, and the last three answers go to the
        ' save.
        Reply(Typed("9999"), Press("OK", seen),
              Typed("4902"), Press("Yes", seen), Typed("65"), Typed("12"), Press("OK"),
              Press("はい"), Press("OK"), Press("Yes"))
        Dim before As Date = Now.AddSeconds(-1)
        OnUi(Sub()
                 Dim screen = OpenPurchases()
                 screen.ToolStripButton1.PerformClick()
                 Assert.Equal(2, Codes(screen).Count)
                 screen.ToolStripButton1.PerformClick()
                 Assert.Equal(2, screen.DataRepeater1.CurrentItemIndex)
                 screen.ToolStripButton2.PerformClick()
                 WaitIdle(screen, Function() True)
                 screen.Close()
                 screen = OpenPurchases()
                 screen.DataRepeater1.CurrentItemIndex = 2
                 Assert.Equal({"4902", "65", "12"}, {screen.Label11.Text, screen.Label5.Text, screen.Label6.Text})
                 ' The lower bound falls back to the start of the minute one second before the
                 ' add, so a stored time without seconds still fits.
                 Assert.InRange(CDate(screen.Label7.Text), before.AddSeconds(-before.Second), Now)
             End Sub)
        Assert.Equal("入力された商品コードは、登録されていません。", seen(0))
        Assert.Contains("商品名：ばなな    設定売価:98", seen(1))
        ' The existing rows are written back in the same text form, with the new one after them.
        Assert.Equal(TwoPurchases, ReadData(P5_Sys_FileType.ZSD).Take(2))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheShownOneAndDeleteAllEmptiesTheList()
        ' The first delete is cancelled and the second removes the shown first row. Delete all
        ' must ask nothing, because any further dialog would fail OnUi.
        Reply(Press("Cancel"), Press("OK"))
        OnUi(Sub()
                 Dim screen = OpenPurchases()
                 screen.Button1.PerformClick()
                 Assert.Equal({"4901", "4902"}, Codes(screen))
                 screen.Button1.PerformClick()
                 Assert.Equal({"4902"}, Codes(screen))
                 screen.すべて削除するToolStripMenuItem.PerformClick()
                 Assert.Empty(Codes(screen))
             End Sub)
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeReadOrWrittenIsSaid()
        ' The second line stops after the code, so loading keeps only the first row and then
        ' reports a failure.
        WriteData(P5_Sys_FileType.ZSD, TwoPurchases(0), "#2026-03-02 09:00:00#,""4902""")
        Dim seen = SaveAfterAFailedLoad(P5_Sys_FileType.ZSD, AddressOf OpenPurchases,
                                        Sub(screen) Assert.Equal({"4901"}, Codes(screen)), Function(screen) screen.ToolStripButton2)
        Assert.StartsWith("読み込めませんでした。", seen(0))
        Assert.Equal("保存しました。", seen(1))
        Assert.StartsWith("保存できませんでした。", seen(2))
    End Sub

    <Fact>
    Public Sub BackupCopiesTheFileAndRestoreLoadsAnotherIntoTheList()
        Dim backup As String = Path.Combine(Folder, "backup.pr5zsd")
        Dim other As String = Path.Combine(Folder, "other.pr5zsd")
        File.WriteAllLines(other, {"#2026-04-01 08:00:00#,""4902"",55,3"})
        Reply(Filled(backup, "Save"), Press("OK"), Filled(other, "Open"), Press("OK"))
        OnUi(Sub()
                 Dim screen = OpenPurchases()
                 screen.保存ToolStripMenuItem.PerformClick()
                 screen.復元ToolStripMenuItem.PerformClick()
                 ' Restoring loads on a background worker, so the list is checked only once the
                 ' data source is back.
                 WaitIdle(screen, Function() screen.DataRepeater1.DataSource IsNot Nothing)
                 Assert.Equal({"4902"}, Codes(screen))
                 Assert.Equal("商品名：ばなな    設定売価:98", screen.Label8.Text)
             End Sub)
        Assert.Equal(TwoPurchases, File.ReadAllLines(backup))
    End Sub
End Class
