''' <summary>
''' Drives the transaction screen, opened from the main menu's second button, over a sales file of
''' numbered transactions. Tests browse rows, search by number and delete one or all. They also
''' check what saving writes back and how read and write failures are reported, with dialog answers
''' queued in order before OnUi.
''' </summary>
Public Class TransactionTests
    Inherits UiTest

    ''' <summary>
    ''' Each line holds a transaction number, a date literal, a quoted code and name, then two
    ''' numbers; saved files are compared with these exact strings.
    ''' </summary>
    Private Shared ReadOnly ThreeSales As String() = {
        "1,#2026-03-04 10:05:00#,""4901"",""りんご"",120,3",
        "2,#2026-03-04 10:40:00#,""4902"",""ばなな"",98,1",
        "3,#2026-03-05 10:20:00#,""4901"",""りんご"",120,2"}

    Private Shared Function OpenTransactions() As F_TD_EDIT
        Return OpenFromMenu(Of F_TD_EDIT)(Function(m) m.Button2, Function(s) s.DataRepeater1.DataSource IsNot Nothing)
    End Function

    <Fact>
    Public Sub ShowsTheTransactionsOfTheFileOneAtATime()
        WriteData(P5_Sys_FileType.TD, ThreeSales)
        OnUi(Sub()
                 Dim offUi = ChangedOffUi(Forms.F_TD_EDIT.Label7)
                 Dim screen = OpenTransactions()
                 Assert.False(offUi())
                 Assert.Equal(3, CType(screen.DataRepeater1.DataSource, DataTable).Rows.Count)
                 Assert.Equal({"1", "4901", "りんご", "120", "3"}, {screen.Label7.Text, screen.Label9.Text, screen.Label10.Text, screen.Label11.Text, screen.Label12.Text})
                 ' The label shows the date in the current culture's default format, so the
                 ' expected text is built the same way.
                 Assert.Equal(#3/4/2026 10:05:00 AM#.ToString, screen.Label8.Text)
                 screen.DataRepeater1.CurrentItemIndex = 1
                 Assert.Equal("ばなな", screen.Label10.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub SearchMovesToTheNumberAndAnUnknownNumberIsSaid()
        WriteData(P5_Sys_FileType.TD, ThreeSales)
        Dim seen As New List(Of String)
        ' 3 finds the third row, index 2; 99 finds nothing, so its message is kept and the shown
        ' row stays.
        Reply(Typed("3"), Typed("99"), Press("OK", seen))
        OnUi(Sub()
                 Dim screen = OpenTransactions()
                 screen.ToolStripButton1.PerformClick()
                 Assert.Equal(2, screen.DataRepeater1.CurrentItemIndex)
                 screen.ToolStripButton1.PerformClick()
                 Assert.Equal(2, screen.DataRepeater1.CurrentItemIndex)
             End Sub)
        Assert.Contains("取引番号：99" & vbCrLf & "上記の取引番号の取引は見つかりませんでした。", seen.Single())
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheShownOneAndSavingWritesTheRestBackInTheSameForm()
        WriteData(P5_Sys_FileType.TD, ThreeSales)
        ' Yes and OK answer the delete; the last three answers go to the save.
        Reply(Press("Yes"), Press("OK"), Press("はい"), Press("OK"), Press("Yes"))
        OnUi(Sub()
                 Dim screen = OpenTransactions()
                 screen.DataRepeater1.CurrentItemIndex = 1
                 screen.Button1.PerformClick()
                 screen.ToolStripButton2.PerformClick()
                 WaitIdle(screen, Function() True)
                 screen.Close()
                 ' The saved file reads back: the dates that Write wrote come back through Input.
                 screen = OpenTransactions()
                 ' Deleting index 1 removed transaction 2, and the survivors keep their numbers.
                 Assert.Equal({"1", "3"}, CType(screen.DataRepeater1.DataSource, DataTable).AsEnumerable().Select(Function(r) r(0).ToString))
                 screen.DataRepeater1.CurrentItemIndex = 1
                 Assert.Equal(#3/5/2026 10:20:00 AM#.ToString, screen.Label8.Text)
             End Sub)
        ' Rows read back are written in the same text form, so the file equals the kept lines.
        Assert.Equal({ThreeSales(0), ThreeSales(2)}, ReadData(P5_Sys_FileType.TD))
    End Sub

    <Fact>
    Public Sub DeleteAllEmptiesTheListUntilItIsSaved()
        WriteData(P5_Sys_FileType.TD, ThreeSales)
        OnUi(Sub()
                 Dim screen = OpenTransactions()
                 ' No dialog is answered here, so delete all must ask nothing; the file stays
                 ' whole because nothing is saved.
                 screen.すべて削除ToolStripMenuItem.PerformClick()
                 Assert.Equal(0, CType(screen.DataRepeater1.DataSource, DataTable).Rows.Count)
             End Sub)
        Assert.Equal(ThreeSales, ReadData(P5_Sys_FileType.TD))
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeReadOrWrittenIsSaid()
        ' The second record stops after its code, so only the first row loads and a read failure
        ' is reported.
        WriteData(P5_Sys_FileType.TD, ThreeSales(0), "2,#2026-03-04 10:40:00#,""4902""")
        Dim seen = SaveAfterAFailedLoad(P5_Sys_FileType.TD, AddressOf OpenTransactions,
                                        Sub(screen) Assert.Equal(1, CType(screen.DataRepeater1.DataSource, DataTable).Rows.Count), Function(screen) screen.ToolStripButton2)
        Assert.StartsWith("読み込めませんでした。", seen(0))
        Assert.Equal("保存しました。", seen(1))
        Assert.StartsWith("保存できませんでした。", seen(2))
    End Sub
End Class
