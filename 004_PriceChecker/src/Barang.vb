' Looks up a scanned or typed code and shows the item's name, unit, prices and quantity price
' tiers. On Enter, CEK_Multi_Harga first treats the input as a barcode in Barang_Multi_Harga,
' which can swap it for the item code and set the quantity. CEK_Barang then loads the item from
' Barang and calls CEK_HARGA to pick the tier price. SELECT_Barang_Multi_Harga,
' DGX_Barang_Multi_Harga and FORMAT_DGX then fill, bind and style the tier grid. The steps pass
' state through txtKodeBrg (the code) and txtQty (the quantity), and they reuse one Reader in
' turn.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.PanelEx

Imports System.Data
Imports System.Data.SqlClient
Public Class Barang
    Dim strSQLBarang_Multi_Harga As String
    Dim strSQLInsertBarang_Multi_Harga As String
    Dim cmdBarang_Multi_Harga As SqlCommand
    Dim daBarang_Multi_Harga As SqlDataAdapter
    Dim drBarang_Multi_Harga As SqlDataReader
    Dim dsBarang_Multi_Harga As New DataSet
    Dim dtBarang_Multi_Harga As New DataTable
    Dim dvBarang_Multi_Harga As DataView

    ''' <summary>
    ''' Quantity used for tier pricing; it falls back to 1 when no barcode row matches or the lookup
    ''' throws.
    ''' </summary>
    Dim Qty_Multi As Double = 1
    ''' <summary>
    ''' Example: a barcode row with Qty_Min 12 turns txtKodeBrg into that row's item Kode and txtQty
    ''' into 12. Otherwise the input is kept as an item code with quantity 1.
    ''' </summary>
    Sub CEK_Multi_Harga()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = SQL_Conn.Open
            .CommandText = "SELECT * FROM Barang_Multi_Harga WHERE Barcode=@Barcode"
            .Parameters.AddWithValue("@Barcode", txtKodeBrg.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    txtKodeBrg.Text = Reader("Kode")
                    Qty_Multi = CDbl(Reader("Qty_Min"))
                Else
                    Qty_Multi = 1
                End If
                Reader.Close()
            Catch ex As Exception
                Qty_Multi = 1
            End Try
            ' txtQty must be set before CEK_Barang, because CEK_HARGA reads the quantity from it.
            txtQty.Text = Qty_Multi
            CEK_Barang()
        End With
    End Sub
    ''' <summary>
    ''' Loads the base prices for the code in txtKodeBrg, then the tier price and the tier list.
    ''' Unknown codes show a message and reset the form.
    ''' </summary>
    Sub CEK_Barang()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = SQL_Conn.Open
            .CommandText = "SELECT * FROM Barang WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    txtKodeBrg2.Text = txtKodeBrg.Text
                    txtNama.Text = Reader("Nama")
                    txtSatuan.Text = Reader("Satuan")
                    txtHarga_G.Text = Format(CDec(Reader("Harga_G")), "###,##0")
                    txtHarga.Text = Format(CDec(Reader("Harga")), "###,##0")
                    ' Closed before CEK_HARGA, which assigns a new reader to the same Reader
                    ' variable.
                    Reader.Close()
                    CEK_HARGA()

                    strSQLBarang_Multi_Harga = "Select * From Barang_Multi_Harga WHERE Kode=@Kode Order By Qty_Min ASC"
                    SELECT_Barang_Multi_Harga()
                    DGX_Barang_Multi_Harga()
                    FORMAT_DGX()
                    ' The code box is cleared only here, because CEK_HARGA and
                    ' SELECT_Barang_Multi_Harga still read the code from it.
                    txtKodeBrg.Text = ""

                    txtKodeBrg.Select()
                Else
                    Reader.Close()
                    MsgBox("Barang Tidak Ditemukan", vbCritical)
                    Clear_Text()
                End If
            Catch ex As Exception
                ' Any failure resets the form without a message.
                Clear_Text()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Chooses the tier with the largest Qty_Min not above the quantity. Example: tiers 1, 6 and 12
    ''' with quantity 10 give the tier 6 Harga_Gab and blank Harga_G. With no matching tier, the
    ''' base Harga set by CEK_Barang stays.
    ''' </summary>
    Sub CEK_HARGA()
        Dim cmd As New SqlCommand
        With cmd
            Try
                .Connection = SQL_Conn.Open
                .CommandText = "SELECT TOP 1 * FROM Barang_Multi_Harga WHERE Kode= @Kode AND Qty_Min<=@Qty Order By Qty_Min Desc"
                .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
                ' An empty or non-numeric txtQty makes this conversion throw, which the Catch
                ' reports.
                .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text))

                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    txtHarga.Text = Reader("Harga_Gab")
                    txtHarga_G.Text = ""
                End If
                Reader.Close()
                ' Reformats whichever price ended up in the box, since a tier value is written
                ' unformatted.
                txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
            Catch ex As Exception
                MsgBox("ERROR CEK Harga " & ex.Message, vbCritical)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Runs the query held in strSQLBarang_Multi_Harga, which CEK_Barang must set first. The
    ''' dataset is cleared so rows from the previous item are not kept, and the connection is closed
    ''' after the fill.
    ''' </summary>
    Sub SELECT_Barang_Multi_Harga()
        Try
            cmdBarang_Multi_Harga = New SqlCommand
            With cmdBarang_Multi_Harga
                .Connection = SQL_Conn.Open
                .CommandType = CommandType.Text
                .CommandText = strSQLBarang_Multi_Harga
                .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            End With
            daBarang_Multi_Harga = New SqlDataAdapter(cmdBarang_Multi_Harga)
            dsBarang_Multi_Harga.Clear()
            daBarang_Multi_Harga.Fill(dsBarang_Multi_Harga, "MDT_Barang_Multi_Harga")
            SQL_Conn.Close()
            dtBarang_Multi_Harga = dsBarang_Multi_Harga.Tables("MDT_Barang_Multi_Harga")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Binds through the dataset's view manager, with DataMember naming the table filled by
    ''' SELECT_Barang_Multi_Harga.
    ''' </summary>
    Sub DGX_Barang_Multi_Harga()
        With DGX
            .DataSource = dsBarang_Multi_Harga.DefaultViewManager
            .DataMember = "MDT_Barang_Multi_Harga"
        End With
    End Sub
    ''' <summary>
    ''' Each column named here must exist in the query result. Otherwise Columns returns Nothing and
    ''' setting its properties throws.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            ' Alternate rows use the form's own background colour.
            .AlternatingRowsDefaultCellStyle.BackColor = BackColor
            With .Columns("Kode")
                .Visible = False
            End With
            With .Columns("Qty_Min")
                .HeaderText = "ISI"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Width = 40
                .DefaultCellStyle.Format = "###,##0.##"
            End With
            With .Columns("Harga")
                .HeaderText = "HARGA SATUAN"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Width = 100
                .DefaultCellStyle.Format = "###,##0.##"
            End With
            With .Columns("Harga_Gab")
                .HeaderText = "HARGA GABUNGAN"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Width = 100
                .DefaultCellStyle.Format = "###,##0.##"
            End With
            With .Columns("Margin")
                .Visible = False
                .HeaderText = "%"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Width = 40
                .DefaultCellStyle.Format = "###,##0.##"
            End With
            With .Columns("Keterangan")
                .Width = 150
                .HeaderText = "KETERANGAN"
            End With
            With .Columns("Barcode")
                .Visible = False
            End With
        End With
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Find_Barang
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Barang_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtKodeBrg.Select()
    End Sub

    ''' <summary>
    ''' Closing this form ends the whole application, not just this window.
    ''' </summary>
    Private Sub Barang_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Enter starts the barcode and item lookup, and F5 opens the search window through btnCari.
    ''' </summary>
    Private Sub txtKodeBrg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Multi_Harga()
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub ServerSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerSettingToolStripMenuItem.Click
        Server.Show()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Empties every field and unbinds the grid, then returns focus to the code box for the next
    ''' scan.
    ''' </summary>
    Sub Clear_Text()
        txtKodeBrg.Text = ""
        txtKodeBrg2.Text = ""
        txtNama.Text = ""
        txtSatuan.Text = ""
        txtHarga.Text = ""
        txtHarga_G.Text = ""
        txtQty.Text = ""
        DGX.DataSource = Nothing
        DGX.Refresh()

        txtKodeBrg.Select()
    End Sub
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        Clear_Text()
    End Sub
End Class
