''' <summary>
''' Prints price tags for one item at a time. The user scans or types an item code and presses
''' Enter, and CEK_Barang looks the code up in Barang, fills in the name and formatted price, and
''' stores the code in Barcode. It then triggers the preview, which reloads the tag report filtered
''' to that code, and offers to print one copy. When BarcodeStatus is not "Tag", the report is only
''' closed, logged in and reattached, never loaded. GET_PARAMETER must run after each cryRpt.Load,
''' because it fills the report's Naper parameter from the shared Naper value.
''' </summary>
Public Class Barcode_Tag
    ''' <summary>
    ''' Barcode holds the last code found by CEK_Barang and drives the report's record selection.
    ''' BarcodeStatus decides whether the tag report is loaded at all.
    ''' </summary>
    Public Barcode, BarcodeStatus As String
    ''' <summary>
    ''' Runs right after cryRpt.Load in both the load and preview paths, so the freshly loaded
    ''' report receives the global Naper value as its Naper parameter.
    ''' </summary>
    Sub GET_PARAMETER()
        'Mengambil Deklarasi Parameter
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
    Sub CEK_Barang()
        'Cari Kode Barang dengan Scan Barcode
        Dim sqlSrc As New SqlClient.SqlCommand
        With sqlSrc
            .CommandText = "SELECT * FROM Barang WHERE Kode=@Kode"
            ' The typed code is bound as a parameter, so quotes in it stay part of the value
            ' rather than the SQL text.
            .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            Try
                'Cari otomatis dengan scan barcode
                Reader = SQL_Safe.ExecuteReaderSafe(sqlSrc)
                ' Only the first matching row is used; when no row matches, the fields keep their
                ' old values.
                If Reader.Read Then
                    Barcode = Reader!Kode
                    txtNama.Text = Reader!Nama
                    ' The price is shown with thousands separators and no decimals, so 15000
                    ' becomes "15,000".
                    txtHarga.Text = Format(CDec(Reader!Harga), "###,##0")
                    ' Preview runs before the prompt so the report is reloaded for the new
                    ' Barcode, and Print then reuses that loaded report.
                    btnPreview.PerformClick()
                    Msg = MsgBox("Print?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                    If Msg = vbYes Then
                        'Print Langsung Tanpa Preview
                        btnPrint.PerformClick()
                    End If
                Else
                    MsgBox("Barang Tidak Ditemukan", MsgBoxStyle.Critical)
                End If
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Private Sub Barcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Caps the form height to the parent's height minus the ribbon, the status strip and a 30
        ' px margin; the width is left as it is.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30
                               )
        End If
        StyleManager.ManagerStyle = My.Settings.Style
        ' Style values 0 to 9 each pick a background colour; any other value keeps the designer
        ' colour.
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If
        'Kode Barang
        txtKodeBrg.Select()
        Try
            ' The previous report is closed first so it is released before another file is loaded.
            cryRpt.Close()
            If BarcodeStatus = "Tag" Then
                ' The file name comes from the TagWidth setting, so a TagWidth of 50 loads
                ' Report\Tag50.rpt.
                cryRpt.Load(Application.StartupPath & "\Report\Tag" & My.Settings.TagWidth & ".rpt")
                GET_PARAMETER()
                cryRpt.RecordSelectionFormula = "{Barang.Kode}='" & Barcode & "'"
                cryRpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.DefaultPaperOrientation
                cryRpt.PrintOptions.PrinterName = My.Settings.Printer_PriceTag
            End If
            ' Database login and attaching to the viewer run whatever BarcodeStatus is.
            CrDBLogin()
            CR.ReportSource = cryRpt
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        txtKodeBrg.Select()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        With cryRpt
            .PrintOptions.PrinterName = My.Settings.Printer_PriceTag
            ' Sends one copy, uncollated, of page 1 only.
            .PrintToPrinter(1, False, 1, 1)
        End With
        ' Selecting all the text lets the next scan overwrite the previous code.
        txtKodeBrg.Select()
        txtKodeBrg.SelectAll()
    End Sub
    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Dim p As New Process
        Dim ps As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        ps.UseShellExecute = True
        ps.WindowStyle = ProcessWindowStyle.Normal

        p.StartInfo = ps
        p.Start()
    End Sub
    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        ' Passes the location setting and a status string to the search form, then shows it.
        With Find_Barang
            .Lokasi = My.Settings.Location
            .Status = "Barcode Tag"
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Try
            cryRpt.Close()
            If BarcodeStatus = "Tag" Then
                cryRpt.Load(Application.StartupPath & "\Report\Tag" & My.Settings.TagWidth & ".rpt")
                GET_PARAMETER()
                cryRpt.RecordSelectionFormula = "{Barang.Kode}='" & Barcode & "'"
                cryRpt.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.DefaultPaperOrientation
                cryRpt.PrintOptions.PrinterName = My.Settings.Printer_PriceTag
            End If
            CrDBLogin()
            CR.ReportSource = cryRpt
            ' Unlike the load path, this path refreshes the report so its data is read again.
            cryRpt.Refresh()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        txtKodeBrg.Select()
    End Sub

    Private Sub txtKodeBrg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBrg.KeyDown
        ' Enter with a code runs the lookup; Enter on an empty box opens the search form.
        If e.KeyCode = Keys.Enter Then
            If txtKodeBrg.Text <> "" Then
                CEK_Barang()
            Else
                btnCari.PerformClick()
            End If
        End If
    End Sub
End Class
