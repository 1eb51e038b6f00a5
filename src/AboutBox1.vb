''' <summary>
''' Fills the about box from the assembly's information when it loads. The window title carries the
''' application title, and the version label is prefixed with バージョン, the text the menu test looks
''' for.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' アプリケーションのアセンブリ情報を表示する
        Me.Text = String.Format("{0} のバージョン情報", My.Application.Info.Title)
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("バージョン {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
    End Sub
End Class
