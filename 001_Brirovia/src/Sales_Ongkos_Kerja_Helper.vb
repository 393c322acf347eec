''' <summary>
''' Rescales the stored work cost of one transaction line when that line's quantity is edited. It
''' reads the Sales_Ongkos_Kerja_Temp row keyed by NoTrx and Idx. If the new quantity is zero or
''' less it deletes the row; otherwise it scales the total by Qty over QtyLama and splits it over
''' the semicolon-separated workers. Other exceptions go to Fungsi.HandleError, and failures there
''' are swallowed.
''' </summary>
Public Class Sales_Ongkos_Kerja_Helper
    Public Shared Sub UpdateOngkosAfterEdit(ByVal NoTrx As String, ByVal Idx As Integer, _
                                            ByVal QtyLama As Decimal, ByVal Qty As Decimal)
        Try
            If String.IsNullOrEmpty(NoTrx) Then Exit Sub
            If Idx < 0 Then Exit Sub
            ' Equal quantities leave the costs unchanged, so nothing is read or written.
            If QtyLama = Qty Then Exit Sub

            Dim sql As String = _
                "SELECT Pekerja, OngkosKerja, OngkosPerPekerja FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoTrx AND Idx=@Idx"
            Using cmdSelect As New SqlClient.SqlCommand(sql)
                cmdSelect.Parameters.AddWithValue("@NoTrx", NoTrx)
                cmdSelect.Parameters.AddWithValue("@Idx", Idx)
                Using reader As SqlClient.SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmdSelect)
                    ' No matching row means this line has no work cost to adjust.
                    If reader Is Nothing OrElse Not reader.Read() Then Exit Sub

                    Dim Pekerja As String = If(IsDBNull(reader("Pekerja")), "", reader("Pekerja").ToString)
                    Dim OngkosKerja As Decimal = If(IsDBNull(reader("OngkosKerja")), 0, Convert.ToDecimal(reader("OngkosKerja")))
                    Dim OngkosPerPekerja As Decimal = If(IsDBNull(reader("OngkosPerPekerja")), 0, Convert.ToDecimal(reader("OngkosPerPekerja")))

                    ' A quantity of zero or below removes the cost row instead of scaling it, and
                    ' a failed delete is ignored.
                    If Qty <= 0 Then
                        Try
                            Dim sqlD As String = _
                                "DELETE FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoTrx AND Idx=@Idx"
                            Using cmdD As New SqlClient.SqlCommand(sqlD)
                                cmdD.Parameters.AddWithValue("@NoTrx", NoTrx)
                                cmdD.Parameters.AddWithValue("@Idx", Idx)
                                SQL_Safe.ExecuteNonQuerySafe(cmdD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                            End Using
                        Catch ex As Exception
                        End Try
                        Exit Sub
                    End If

                    Dim JmlPekerja As Integer = 0
                    If Not String.IsNullOrEmpty(Pekerja) Then
                        ' Empty entries are dropped, so "A;;B;" counts as 2 workers.
                        JmlPekerja = Pekerja.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries).Length
                    End If

                    Dim NewOngkosPerPekerja As Decimal = 0
                    If JmlPekerja > 0 Then
                        ' Example: OngkosKerja 90000, QtyLama 3, Qty 5 and two workers give 30000
                        ' per unit, a 150000 total and 75000 each. Decimal.Round to 0 digits
                        ' rounds halves to even, and the share is rounded separately, so share
                        ' times workers can differ from the total. A QtyLama of 0 throws here and
                        ' reaches the outer handler.
                        NewOngkosPerPekerja = Decimal.Round(((OngkosKerja / QtyLama) * Qty) / JmlPekerja, 0)
                    End If

                    Dim NewOngkosKerja As Decimal = 0
                    ' With no workers both values stay 0, so the row is kept but its costs are
                    ' cleared.
                    If Qty > 0 AndAlso JmlPekerja > 0 Then
                        NewOngkosKerja = Decimal.Round((OngkosKerja / QtyLama) * Qty, 0)
                    End If

                    Try
                        Dim sqlU As String = _
                            "UPDATE Sales_Ongkos_Kerja_Temp SET OngkosPerPekerja=@OngkosPerPekerja, OngkosKerja=@OngkosKerja WHERE NoTrx=@NoTrx AND Idx=@Idx"
                        Using cmdU As New SqlClient.SqlCommand(sqlU)
                            cmdU.Parameters.AddWithValue("@OngkosPerPekerja", NewOngkosPerPekerja)
                            cmdU.Parameters.AddWithValue("@OngkosKerja", NewOngkosKerja)
                            cmdU.Parameters.AddWithValue("@NoTrx", NoTrx)
                            cmdU.Parameters.AddWithValue("@Idx", Idx)
                            ' Any exception from this update is swallowed by the surrounding Catch
                            ' and never reaches the outer handler.
                            SQL_Safe.ExecuteNonQuerySafe(cmdU, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        End Using
                    Catch ex As Exception
                    End Try
                End Using
            End Using
        Catch ex As Exception
            Try
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            Catch
            End Try
        End Try
    End Sub
End Class
