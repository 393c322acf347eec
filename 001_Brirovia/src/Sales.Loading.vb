' Prepares the sales form for a new transaction and loads sale detail rows from the database.
' FIRST_LOAD resets the form's shared flags, fills the invoice and journal fields, and enables
' inputs. It then lets settings lock price and discount entry, and finishes by moving focus;
' LANJUT repeats only that final focus choice. The two SELECT methods refill form-level tables
' from stored SQL strings and pass failures to Fungsi.HandleError.
Imports System.Data.SqlClient
Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    Protected Friend WithEvents grpMoPul As System.Windows.Forms.GroupBox

    Public Sub FIRST_LOAD()
        txtNoFak.Text = Fungsi.GET_NEW_NUM("NoFaktur", "JualHead", 12, "", "yy", "", "")
        txtJurnal_ID.Text = "Auto"
        lblDate.Text = Format(Date.Today.Date, "dd MMMM yyyy")
        ' Status_Sales is set to "Cash Sales" just before the check below, so that branch always
        ' runs here and every new sale starts against customer code "000".
        Status_Sales = "Cash Sales"

        SimpanToolStripMenuItem.Enabled = False
        BayarToolStripMenuItem.Enabled = False
        PendingTransaksiToolStripMenuItem.Enabled = False

        If Status_Sales = "Cash Sales" Then
            txtKode_C.Text = "000"
            CEK_Customer()
        End If

        Jenis_Sales = "New"
        Pending = False
        CardStatus = False
        lblDate.Text = Date.Today
        StripSalesList.Enabled = True
        If GlobalVariable.Auto_Qty Then
            chkQty.CheckState = CheckState.Checked
        End If
        If GlobalVariable.Auto_Disc Then
            chkDisc.CheckState = CheckState.Checked
            If My.Settings.Standard_Disc = "Rupiah" Then
                rdoRP.Checked = True
            Else
                rdoPercent.Checked = True
            End If
        End If

        txtKode_C.Enabled = True
        btnPoint.Enabled = True
        StripSalesList.Enabled = True
        btnPending.Enabled = True
        txtKodeBarang.Enabled = True
        txtNamaBarang.Enabled = True
        btnCariBarang.Enabled = True
        txtQty.Enabled = True
        txtHarga.Enabled = True
        txtDisc.Enabled = True
        txtDisc2.Enabled = True
        NonBKP = 0

        Sales_Change_Qty.Close()
        OldPoint_Added = 0
        Sumber = "Standard"
        ' These setting checks come after the blanket enables above so that they win; with
        ' Auto_Price on, the price box ends up locked even though it was just enabled.
        If My.Settings.Auto_Price Then
            txtHarga.Enabled = False
        Else
            txtHarga.Enabled = True
        End If

        If My.Settings.Auto_Disc Then
            txtDisc.Enabled = False
            txtDisc2.Enabled = False
        Else
            txtDisc.Enabled = True
            txtDisc2.Enabled = True
        End If

        ' Focus goes to the customer code when sales are customer based. Otherwise it goes to the
        ' item code, or to an opened location list when several locations are used. Any error from
        ' selecting the item box is ignored.
        If Customer_Based Then
            txtKode_C.Select()
        Else
            If My.Settings.MultiLocation = False Then
                Try
                    txtKodeBarang.Select()
                Catch ex As Exception

                End Try
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If
        End If
    End Sub
    Public Sub LANJUT()
        If Customer_Based Then
            txtKode_C.Select()
        Else
            If My.Settings.MultiLocation = False Then
                txtKodeBarang.Select()
            Else
                cboLocation.Select()
                cboLocation.DroppedDown = True
            End If
        End If
    End Sub
    Public Sub SELECT_JualDetailTemp()
        Try
            Using cmd As New SqlClient.SqlCommand(strSQLJualDetailTemp, CONN.Open)
                Using DR As SqlClient.SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
                    ' DataTable.Load merges into existing rows, so clearing first leaves the table
                    ' holding only this query's result.
                    dtJualDetailTemp.Clear()
                    dtJualDetailTemp.Load(DR)
                End Using
            End Using
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub SELECT_JualDetail()
        Try
            Using cmd As New SqlClient.SqlCommand(strSQLJualDetail, CONN.Open)
                Using DR As SqlClient.SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
                    ' This follows the same refresh pattern as the temporary table, and the Using
                    ' blocks dispose the reader and command even when HandleError receives the
                    ' exception.
                    dtJualDetail.Clear()
                    dtJualDetail.Load(DR)
                End Using
            End Using
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
End Class
