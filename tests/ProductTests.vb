''' <summary>
''' Drives the products screen through its toolbar, menus and buttons. It covers browsing, adding,
''' searching, deleting, saving, backup, restore and the question asked on close. Each test writes
''' the product file first, answers the screen's dialogs in order, and then checks the count on the
''' status line, the shown fields or the file itself.
''' </summary>
Public Class ProductTests
    Inherits UiTest

    ''' <summary>
    ''' Each line holds the quoted code, the quoted name, the price and the group number.
    ''' </summary>
    Private Shared ReadOnly ThreeProducts As String() = {"""4901"",""りんご"",120,1", """4902"",""ばなな"",98,2", """4903"",""ぶどう"",450,2"}

    Private Shared Function OpenProducts() As F_EDIT_SD
        ' The screen counts as ready once the repeater is bound, since the list loads in the
        ' background.
        Return OpenFromMenu(Of F_EDIT_SD)(Function(m) m.Button1, Function(s) s.DataRepeater1.DataSource IsNot Nothing)
    End Function

    Private Shared Function Rows(screen As F_EDIT_SD) As DataTable
        Return CType(screen.DataRepeater1.DataSource, DataTable)
    End Function

    <Fact>
    Public Sub ShowsTheProductsOfTheFileOneAtATime()
        WriteData(P5_Sys_FileType.SD, ThreeProducts)
        OnUi(Sub()
                 ' Label1 is watched from before the screen opens, so a change made to it off the
                 ' UI thread during the load would be caught.
                 Dim offUi = ChangedOffUi(Forms.F_EDIT_SD.Label1)
                 Dim screen = OpenProducts()
                 Assert.False(offUi())
                 Assert.Equal("登録件数: 3件", screen.ToolStripStatusLabel1.Text)
                 Assert.Equal({"4901", "りんご", "120", "1"}, {screen.Label1.Text, screen.TextBox1.Text, screen.TextBox2.Text, screen.NumericUpDown1.Value.ToString})
                 ' Moving the repeater to index 2 shows the third product.
                 screen.DataRepeater1.CurrentItemIndex = 2
                 Assert.Equal({"4903", "ぶどう"}, {screen.Label1.Text, screen.TextBox1.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub AddingAppendsTheProductAndRefusesADuplicateCodeAndAGroupOutside1To99()
        WriteData(P5_Sys_FileType.SD, ThreeProducts)
        Dim seen As New List(Of String)
        ' The first add takes code 5001, name みかん and price 150. It then offers groups 0 and 100,
        ' each refused with a message, before 7 is accepted. The second add offers 4901, which is
        ' already in the file.
        Reply(Typed("5001"), Filled("みかん", "OK"), Typed("150"),
              Typed("0"), Press("OK", seen), Typed("100"), Press("OK", seen), Typed("7"), Press("OK"),
              Typed("4901"), Press("OK", seen))
        OnUi(Sub()
                 Dim screen = OpenProducts()
                 screen.ToolStripButton1.PerformClick()
                 Assert.Equal("登録件数: 4件", screen.ToolStripStatusLabel1.Text)
                 ' The new product goes at the end, at index 3 after the three that were read.
                 Assert.Equal(3, screen.DataRepeater1.CurrentItemIndex)
                 Assert.Equal({"5001", "みかん", "150", "7"}, {screen.Label1.Text, screen.TextBox1.Text, screen.TextBox2.Text, screen.NumericUpDown1.Value.ToString})
                 screen.ToolStripButton1.PerformClick()
                 ' The refused duplicate leaves the list at four rows.
                 Assert.Equal(4, Rows(screen).Rows.Count)
             End Sub)
        Assert.All(seen.Take(2), Sub(m) Assert.Contains("グループ番号は１～99の間で設定してください。", m))
        Assert.Contains("すでに登録されています", seen(2))
    End Sub

    <Fact>
    Public Sub SearchMovesToTheCodeAndAnUnknownCodeIsSaid()
        WriteData(P5_Sys_FileType.SD, ThreeProducts)
        Dim seen As New List(Of String)
        Reply(Typed("4903"), Typed("9999"), Press("OK", seen))
        OnUi(Sub()
                 Dim screen = OpenProducts()
                 screen.ToolStripButton2.PerformClick()
                 Assert.Equal("4903", screen.Label1.Text)
                 screen.ToolStripButton2.PerformClick()
                 ' An unknown code leaves the position where the search for 4903 put it.
                 Assert.Equal(2, screen.DataRepeater1.CurrentItemIndex)
             End Sub)
        Assert.Contains("9999" & vbCrLf & "上記の商品コードは登録されていません。", seen.Single())
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheShownProductAndDeleteAllEmptiesTheList()
        WriteData(P5_Sys_FileType.SD, ThreeProducts)
        Reply(Press("Yes"))
        OnUi(Sub()
                 Dim screen = OpenProducts()
                 screen.DataRepeater1.CurrentItemIndex = 1
                 screen.Button1.PerformClick()
                 Assert.Equal("登録件数: 2件", screen.ToolStripStatusLabel1.Text)
                 ' Index 1 was 4902, so 4901 and 4903 remain, in their original order.
                 Assert.Equal({"4901", "4903"}, Rows(screen).AsEnumerable().Select(Function(r) r("Co").ToString))
                 screen.すべて削除するToolStripMenuItem.PerformClick()
                 Assert.Equal(0, Rows(screen).Rows.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeReadOrWrittenIsSaid()
        ' The second line lacks a price and a group, so only the first product is read.
        WriteData(P5_Sys_FileType.SD, ThreeProducts(0), """4902"",""ばなな""")
        Dim seen = SaveAfterAFailedLoad(P5_Sys_FileType.SD, AddressOf OpenProducts,
                                        Sub(screen) Assert.Equal("登録件数: 1件", screen.ToolStripStatusLabel1.Text), Function(screen) screen.ToolStripButton3)
        Assert.StartsWith("読み込めませんでした。", seen(0))
        Assert.Equal("商品情報を保存しました。", seen(1))
        ' The messages come in order: the failed read, a successful save, then a save that could
        ' not write.
        Assert.StartsWith("保存できませんでした。", seen(2))
    End Sub

    <Fact>
    Public Sub SavingWritesTheFileThatTheScreenShowsNextTimeAndNoLeavesItAlone()
        WriteData(P5_Sys_FileType.SD, ThreeProducts)
        Dim seen As New List(Of String)
        ' In order: Yes confirms the deletion, いいえ declines the save, OK acknowledges the
        ' cancellation, はい accepts the second save, OK acknowledges its message, and Yes answers
        ' the question on close.
        Reply(Press("Yes"), Press("いいえ"), Press("OK", seen), Press("はい"), Press("OK", seen), Press("Yes"))
        OnUi(Sub()
                 Dim screen = OpenProducts()
                 screen.DataRepeater1.CurrentItemIndex = 0
                 screen.Button1.PerformClick()
                 screen.ToolStripButton3.PerformClick()
                 ' Declining the save leaves the file exactly as it was written.
                 Assert.Equal(ThreeProducts, ReadData(P5_Sys_FileType.SD))
                 screen.ToolStripButton3.PerformClick()
                 ' The save completes in the background, so the test waits for its message before
                 ' closing.
                 WaitIdle(screen, Function() seen.Count = 2)
                 screen.Close()
                 ' A fresh screen reads the saved file and finds two products.
                 Assert.Equal("登録件数: 2件", OpenProducts().ToolStripStatusLabel1.Text)
             End Sub)
        Assert.Equal({"保存を中止しました。", "商品情報を保存しました。"}, seen)
        Assert.Equal(ThreeProducts.Skip(1), ReadData(P5_Sys_FileType.SD))
    End Sub

    <Fact>
    Public Sub BackupCopiesTheFileAndRestoreLoadsAnotherIntoTheList()
        WriteData(P5_Sys_FileType.SD, ThreeProducts)
        Dim backup As String = Path.Combine(Folder, "backup.pr5sd")
        Dim other As String = Path.Combine(Folder, "other.pr5sd")
        File.WriteAllLines(other, {"""7001"",""なし"",10,3"})
        Reply(Filled(backup, "Save"), Press("OK"), Filled(other, "Open"))
        OnUi(Sub()
                 Dim screen = OpenProducts()
                 screen.保存ToolStripMenuItem.PerformClick()
                 screen.復元ToolStripMenuItem.PerformClick()
                 ' Restore loads in the background, so the test waits until the list is bound
                 ' again.
                 WaitIdle(screen, Function() screen.DataRepeater1.DataSource IsNot Nothing)
                 Assert.Equal("登録件数: 1件", screen.ToolStripStatusLabel1.Text)
                 Assert.Equal("7001", screen.Label1.Text)
             End Sub)
        ' The backup matches the product file line for line.
        Assert.Equal(ThreeProducts, File.ReadAllLines(backup))
    End Sub

    <Fact>
    Public Sub ClosingAsksFirstAndNoKeepsTheScreenOpen()
        Reply(Press("No"), Press("Yes"))
        OnUi(Sub()
                 Dim screen = OpenProducts()
                 screen.Close()
                 ' Answering No keeps the screen open. The menu item's close then receives Yes.
                 Assert.True(screen.Visible)
                 screen.メインメニューへ戻るToolStripMenuItem.PerformClick()
                 Assert.True(screen.IsDisposed)
                 ' Once the screen closes, the menu is shown again.
                 Assert.True(Forms.F_Main.Visible)
             End Sub)
    End Sub
End Class
