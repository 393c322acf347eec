Imports System.Data.SqlClient
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Brirovia.Online.Tests")>

''' <summary>
''' The bill found by a postpaid inquiry, read back from MoPulPostpaid by its reference. "Bayar" pays
''' it through the POS form's Pay_Postpaid (which saves the provider's answer); a paid bill is read
''' again and its slip printed on the POS printer. Any other answer is shown as the POS gives it.
''' </summary>
Public Class Postpaid_Result
    Inherits System.Windows.Forms.Form

    Public CODE, str_id, ref_id As String
    Friend WithEvents RTB As New RichTextBox With {.Dock = DockStyle.Fill, .ReadOnly = True, .Font = New Font("Consolas", 10)}
    Friend WithEvents btnBayar As New Button With {.Text = "Bayar", .Dock = DockStyle.Bottom}
    Friend Bill As DataRow
    Dim prn As New RawPrinterHelper

    Public Sub New()
        Size = New Drawing.Size(420, 380)
        StartPosition = FormStartPosition.Manual
        Controls.Add(RTB)
        Controls.Add(btnBayar)
    End Sub

    Public Sub Read_MoPulPostpaid(ByVal tr_id As String, ByVal ref_id As String)
        Me.ref_id = ref_id
        Dim dt As New DataTable
        Using cmd As New SqlCommand("SELECT * FROM MoPulPostpaid WHERE ref_id=@ref_id", CONN.Open())
            cmd.Parameters.AddWithValue("@ref_id", ref_id)
            dt.Load(cmd.ExecuteReader())
        End Using
        Bill = If(dt.Rows.Count > 0, dt.Rows(0), Nothing)
        RTB.Text = If(Bill Is Nothing, "Ref_ID " & ref_id & " NOT Found", String.Join(vbNewLine, Lines()))
        btnBayar.Enabled = Bill IsNot Nothing AndAlso Convert.ToString(Bill("noref")) = ""
    End Sub

    Private Function Lines() As String()
        Return {"PRODUK  : " & CODE, "IDPEL   : " & Bill("hp"), "NAMA    : " & Bill("tr_name"), "PERIODE : " & Bill("period"),
                "TAGIHAN : " & Format(Bill("nominal"), "###,##0"), "ADMIN   : " & Format(Bill("admin"), "###,##0"),
                "DENDA   : " & Format(Bill("denda"), "###,##0"), "TOTAL   : " & Format(Bill("price"), "###,##0"),
                "REF     : " & Bill("ref_id") & " " & Bill("noref"), Convert.ToString(Bill("message"))}
    End Function

    Private Sub btnBayar_Click(sender As Object, e As EventArgs) Handles btnBayar.Click
        Cursor = Cursors.WaitCursor
        Dim pos As Object = Prepaid_List.PosForm()
        Dim answer As String = Convert.ToString(pos.Pay_Postpaid(str_id, ref_id))
        Cursor = Cursors.Default
        If answer = "SUKSES" Then
            Read_MoPulPostpaid(str_id, ref_id)
            Print_To_Printer()
        Else
            MsgBox(answer)
        End If
    End Sub

    Public Sub Print_To_Printer()
        prn.OpenPrint(My.Settings.Printer_POS)
        If Not prn.PrinterIsOpen Then Exit Sub
        Dim dashes As String = Chr(27) & "a0" & "-".PadRight(My.Settings.CPL_Small, "-")
        prn.SendStringToPrinter(My.Settings.Printer_POS, Chr(27) & "@" & Chr(27) & "a1" & GlobalVariable.Naper & Chr(10) & "STRUK PEMBAYARAN TAGIHAN" & Chr(10) & dashes & Chr(10))
        For Each l In Lines()
            prn.SendStringToPrinter(My.Settings.Printer_POS, Chr(27) & "a0" & l & Chr(10))
        Next
        prn.SendStringToPrinter(My.Settings.Printer_POS, dashes & Chr(10) & Format(Now, "dd/MM/yyyy HH:mm:ss") & Chr(10) & Chr(10) & Chr(10) & If(My.Settings.Autocut, Chr(27) & "i" & Chr(13) & Chr(10), ""))
        prn.ClosePrint()
    End Sub
End Class
