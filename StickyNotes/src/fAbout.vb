''' <summary>
''' The About dialog: the program's name, version and maker.
''' </summary>
Public Class fAbout

    Private Sub fAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        lbTitle.Text = My.Application.Info.ProductName
        lbVersion.Text = "Version " & My.Application.Info.Version.ToString
        lbCompany.Text = My.Application.Info.CompanyName
    End Sub

End Class
