''' <summary>
''' Checks the entry boxes through the module functions that open them, giving each box its keys or
''' typed entry in turn.
''' </summary>
Public Class EntryBoxTests
    Inherits UiTest

    <Fact>
    Public Sub CodeBoxTakesDigitsFromTheTopRowAndTheKeypadAndBackRemovesTheLast()
        Dim R As Dialog_Return
        ' Traced through the keys: D4 gives 4, NumPad9 gives 9, A adds nothing, D0 gives 0, Back
        ' removes that 0, and NumPad1 gives 1, so the entry is 491.
        Reply(Keyed({Keys.D4, Keys.NumPad9, Keys.A, Keys.D0, Keys.Back, Keys.NumPad1}))
        OnUi(Sub() R = P5_ScoInputBox("商品コード入力", "スキャンしてください。"))
        Assert.True(R.D_YN)
        Assert.Equal("491", R.D_Str)
    End Sub

    <Fact>
    Public Sub CancelAndAnEmptyOkGiveNoEntry()
        Dim cancelled, empty As Dialog_Return
        Reply(Keyed({Keys.D1, Keys.D2}, "キャンセル"), Typed(""))
        OnUi(Sub()
                 cancelled = P5_ScoInputBox("t", "m")
                 ' The box starts empty again, so the digits of the cancelled entry are gone.
                 empty = P5_ScoInputBox("t", "m")
             End Sub)
        Assert.False(cancelled.D_YN)
        ' An OK with nothing entered counts as no entry, just like Cancel.
        Assert.False(empty.D_YN)
    End Sub

    <Fact>
    Public Sub AmountQuantityAndNumberBoxesGiveTheValueOfTheEntry()
        Dim kin, kosu, num As Dialog_Return
        Dim title As String = ""
        Reply(Sub(f)
                  title = f.Text & "|" & CType(f, F_SCOINPUTBOX).L_Messe.Text
                  Typed("0500")(f)
              End Sub, Typed("007"), Typed("0042"))
        OnUi(Sub()
                 kin = P5_KINInputBox("設定売価入力", "売価を入力してください。")
                 kosu = P5_KOSUInputBox("仕入個数を入力", "個数")
                 num = P5_NUMInputBox("取引番号で検索", "番号")
             End Sub)
        Assert.Equal("設定売価入力|売価を入力してください。", title)
        ' The leading zeros disappear because the callers take Val of the entry: 0500 becomes 500
        ' and 007 becomes 7.
        Assert.Equal({"500", "7", "42"}, {kin.D_Str, kosu.D_Str, num.D_Str})
    End Sub
End Class
