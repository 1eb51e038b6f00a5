''' <summary>
''' Checks the main menu: the data files it makes at start, the hide-and-show round trip through
''' each screen, whether screens that fail to read the product file let go of it, and the about box.
''' </summary>
Public Class MainMenuTests
    Inherits UiTest

    <Fact>
    Public Sub StartMakesTheFourFilesAndKeepsOneThatExists()
        ' Only the product file exists beforehand. After start it must still hold its single line,
        ' while every other file is created empty.
        WriteData(P5_Sys_FileType.SD, """4901"",""りんご"",120,1")
        OnUi(Sub()
                 Forms.F_Main.Show()
                 ' Every member of P5_Sys_FileType must have a file, so a kind added to the enum
                 ' is checked as well.
                 For Each kind As P5_Sys_FileType In [Enum].GetValues(GetType(P5_Sys_FileType))
                     Assert.True(File.Exists(P5_Sys_GetPath(kind)), kind.ToString)
                 Next
                 Assert.Equal({"""4901"",""りんご"",120,1"}, ReadData(P5_Sys_FileType.SD))
                 Assert.Empty(ReadData(P5_Sys_FileType.TD))
             End Sub)
    End Sub

    <Fact>
    Public Sub EachButtonOpensItsScreenAndTheMenuComesBackWhenItCloses()
        OnUi(Sub()
                 Dim menu As F_Main = Forms.F_Main
                 menu.Show()
                 Dim buttons = {menu.Button1, menu.Button2, menu.Button3, menu.Button4, menu.Button5}
                 Dim screens As Func(Of Form)() = {Function() Forms.F_EDIT_SD, Function() Forms.F_TD_EDIT, Function() Forms.F_Zaiko_Shiire,
                                                   Function() Forms.F_Zaiko_Jyoukyo, Function() Forms.Bunseki}
                 For i As Integer = 0 To 4
                     ' The three editing screens ask before they close.
                     If i < 3 Then Reply(Press("Yes"))
                     buttons(i).PerformClick()
                     Dim screen As Form = screens(i)()
                     Assert.False(menu.Visible)
                     Assert.True(screen.Visible)
                     ' The screen is allowed to finish loading before it is closed.
                     WaitIdle(screen, Function() True)
                     screen.Close()
                     WaitFor(Function() menu.Visible)
                     ' Because the screen is disposed, the next access through Forms gives a new
                     ' instance.
                     Assert.True(screen.IsDisposed)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub AScreenThatCannotReadTheProductFileClosesItAgain()
        ' The second line has no price or group, so reading the product file fails partway
        ' through.
        WriteData(P5_Sys_FileType.SD, """4901"",""りんご"",120,1", """4902"",""ばなな""")
        ' The purchases screen closes itself when its Load fails, and asks first as on every close.
        Reply(Press("Yes"))
        OnUi(Sub()
                 For Each button As Func(Of F_Main, Button) In {Function(m As F_Main) m.Button3, Function(m As F_Main) m.Button4, Function(m As F_Main) m.Button5}
                     Forms.F_Main.Show()
                     Try
                         button(Forms.F_Main).PerformClick()
                     Catch ex As EndOfStreamException
                     End Try
                     ' Opening with FileShare.None fails while another handle to the file stays
                     ' open, so this checks that each screen released the file.
                     File.Open(P5_Sys_GetPath(P5_Sys_FileType.SD), FileMode.Open, FileAccess.Write, FileShare.None).Dispose()
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub CopyrightLabelOpensTheAboutBox()
        Dim seen As New List(Of String)
        Reply(Press("OK", seen))
        OnUi(Sub()
                 Dim screen = OpenFromMenu(Of F_Zaiko_Jyoukyo)(Function(m) m.Button4, Function(s) s.DataGridView1.DataSource IsNot Nothing)
                 screen.ToolStripLabel1.PerformClick()
             End Sub)
        ' The single dialog answered must carry the version label's text.
        Assert.Contains("バージョン", seen.Single())
    End Sub
End Class
