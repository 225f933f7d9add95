''' <summary>
''' バージョン情報フォーム
''' </summary>
Public Class frmPelvizaAbout

    Private Sub frmPelvizaAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' All three labels are filled from the running assembly's attributes, so a version change
        ' needs no edit to this form.
        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright

    End Sub

End Class
