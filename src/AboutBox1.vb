''' <summary>
''' Fills the about dialog from the running application's assembly information when it loads, and
''' closes the dialog when OK is clicked.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' アセンブリ情報からタイトル、バージョン、著作権、会社名、説明を表示する
        Me.Text = My.Application.Info.Title & " のバージョン情報"
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = "バージョン " & My.Application.Info.Version.ToString
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
