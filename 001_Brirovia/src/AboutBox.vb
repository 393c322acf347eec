''' <summary>
''' Help › About: name, version, company and copyright of the assembly.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        Dim info = My.Application.Info
        Text = "Tentang " & info.Title
        lblProduk.Text = info.ProductName : lblVersi.Text = info.Version.ToString
        lblPerusahaan.Text = info.CompanyName : lblHakCipta.Text = info.Copyright
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Close()
    End Sub
End Class
