''' <summary>
''' The product's name, version and copyright. A double-click on the product's name opens the
''' developer panel, which asks for its own password.
''' </summary>
Public Class frmAboutProduct

    Private Sub frmAboutProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblProduct.Text = My.Application.Info.ProductName
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub lblProduct_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblProduct.DoubleClick
        Me.Close()
        frmDeveloperPanel.Show()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
