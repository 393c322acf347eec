''' <summary>
''' Help › About: name, version, company and copyright of the assembly.
''' </summary>
Public Class AboutBox
    Inherits Form

    Friend WithEvents btnOK As New Button With {.Text = "OK"}

    Public Sub New()
        Text = "About " & My.Application.Info.Title : ClientSize = New Size(360, 150)
        Dim info = My.Application.Info
        AddRow(Me, "Product", New Label With {.Text = info.ProductName})
        AddRow(Me, "Version", New Label With {.Text = info.Version.ToString})
        AddRow(Me, "Company", New Label With {.Text = info.CompanyName})
        AddRow(Me, "Copyright", New Label With {.Text = info.Copyright})
        AddButtons(Me, btnOK)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Close()
    End Sub
End Class
