''' <summary>
''' Help › About: name, version, company and copyright of the assembly.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim info = My.Application.Info
        Text = "Tentang " & info.Title
        lblProduk.Text = info.ProductName : lblVersi.Text = info.Version.ToString
        lblPerusahaan.Text = info.CompanyName : lblHakCipta.Text = info.Copyright
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Close()
    End Sub
End Class
