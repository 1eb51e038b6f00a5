''' <summary>
''' Works as the main menu. On load it runs the data check, and each of the five buttons passes the
''' default instance of one screen to Gamen_Hyouji. Show does not block, so the click returns at
''' once and the menu stays hidden until the screen makes it visible again. The tests expect a
''' closed screen to be disposed, so the next click on its button gets a fresh default instance.
''' </summary>
Public Class F_Main

    Private Sub F_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'データフォルダと４つのデータファイルを確認（なければ作成）
        P5_Sys_Check()
    End Sub

    ''' <summary>
    ''' The menu hides itself while a screen is open. Each screen shows it again when it closes.
    ''' </summary>
    Private Sub Gamen_Hyouji(ByVal Gamen As Form)
        Me.Hide()
        Gamen.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Gamen_Hyouji(F_EDIT_SD)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Gamen_Hyouji(F_TD_EDIT)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Gamen_Hyouji(F_Zaiko_Shiire)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Gamen_Hyouji(F_Zaiko_Jyoukyo)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Gamen_Hyouji(Bunseki)
    End Sub
End Class
