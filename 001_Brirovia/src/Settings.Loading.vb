' Readies the form on first load by focusing txtUsaha, captioning btnSave "Simpan", then calling
' SELECT_Settings last.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports Brirovia.VB
Imports ExcelLibrary
Imports Newtonsoft.Json
Imports Brirovia.SelfUpdate
Partial Public Class Settings
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Sub FIRST_LOAD()
        txtUsaha.Select()
        btnSave.Text = "Simpan"
        SELECT_Settings()
    End Sub
End Class
