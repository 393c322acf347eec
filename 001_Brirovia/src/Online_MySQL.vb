' Sends customer, point and item changes to an online HTTP service as GET query strings built on
' My.Settings.Online_Database, and pulls new customers from that service into local SQL Server
' tables. Every request reuses the module-level url and r, so each call overwrites the previous
' URL and response text. Callers stage point and saldo changes in the public c fields, and
' Update_Point_Saldo later sends them and clears them. Get_New_Customer loads each fetched row
' into private fields, which the parameterless Insert_Customer reads, and then marks that customer
' as synced on the server.
Imports System.Data.SqlClient
Imports Newtonsoft

Module Online_MySQL

    Private url, txturl As String
    Private r As String
    Public cSisa As Double = 0
    Public cKode As String = ""
    Public cPoint As String = ""
    Public cSaldo As String = ""
    Public cExpired As String = ""

    ''' <summary>
    ''' Nothing becomes an empty parameter. Any other value is percent-encoded, so "A&amp;B" is sent
    ''' as "A%26B" and cannot split into extra query parameters.
    ''' </summary>
    Private Function EncodeParam(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return Uri.EscapeDataString(value)
    End Function

    '=== CUSTOMER ===

    Public Sub Insert_Customer(ByVal Kode As String, ByVal Nama As String, ByVal Alamat As String, ByVal Telepon As String, ByVal Saldo As String, ByVal Point As String, ByVal Expired As String)

        ' Always sends synced=Y. The response text is kept in r but nothing here reads it, and any
        ' failure goes to HandleError instead of reaching the caller.
        url = My.Settings.Online_Database & "/api/customer/insert.php?kode=" & EncodeParam(Kode) & "&nama=" & EncodeParam(Nama) _
            & "&alamat=" & EncodeParam(Alamat) & "&telepon=" & EncodeParam(Telepon) & "&saldo=" & EncodeParam(Saldo) & "&point=" & EncodeParam(Point) _
            & "&expired=" & EncodeParam(Expired) & "&synced=Y"
        Dim response As Net.WebResponse
        Dim reader As System.IO.StreamReader
        Dim request As Net.WebRequest = Net.WebRequest.Create(url)
        Try
            response = request.GetResponse()
            reader = New System.IO.StreamReader(response.GetResponseStream())
            r = reader.ReadToEnd()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    Public Sub Update_Point_Saldo()

        ' An empty code or "000", or no saldo, point or expired to change, never reaches the
        ' service, and the pending values are left as they are.
        If cKode = "" Or cKode = "000" Or (cSaldo = "" And cPoint = "" And cExpired = "") Then
            Exit Sub
        End If

        ' The seven branches cover every mix of filled and empty values that passes the guard
        ' above, and only the filled ones are sent. For example, cSaldo "5000" with empty cPoint
        ' and cExpired gives "...updates.php?kode=X&saldo=5000".
        If cSaldo <> "" And cPoint <> "" And cExpired <> "" Then
            url = My.Settings.Online_Database & "/api/customer/updates.php?kode=" & EncodeParam(cKode) & "&saldo=" & EncodeParam(cSaldo) & "&point=" & EncodeParam(cPoint) & "&expired=" & EncodeParam(cExpired) & ""
        ElseIf cSaldo = "" And cPoint <> "" And cExpired <> "" Then
            url = My.Settings.Online_Database & "/api/customer/updates.php?kode=" & EncodeParam(cKode) & "&point=" & EncodeParam(cPoint) & "&expired=" & EncodeParam(cExpired) & ""
        ElseIf cSaldo <> "" And cPoint = "" And cExpired <> "" Then
            url = My.Settings.Online_Database & "/api/customer/updates.php?kode=" & EncodeParam(cKode) & "&saldo=" & EncodeParam(cSaldo) & "&expired=" & EncodeParam(cExpired) & ""
        ElseIf cSaldo <> "" And cPoint <> "" And cExpired = "" Then
            url = My.Settings.Online_Database & "/api/customer/updates.php?kode=" & EncodeParam(cKode) & "&saldo=" & EncodeParam(cSaldo) & "&point=" & EncodeParam(cPoint) & ""
        ElseIf cSaldo = "" And cPoint = "" And cExpired <> "" Then
            url = My.Settings.Online_Database & "/api/customer/updates.php?kode=" & EncodeParam(cKode) & "&expired=" & EncodeParam(cExpired) & ""
        ElseIf cSaldo <> "" And cPoint = "" And cExpired = "" Then
            url = My.Settings.Online_Database & "/api/customer/updates.php?kode=" & EncodeParam(cKode) & "&saldo=" & EncodeParam(cSaldo) & ""
        ElseIf cSaldo = "" And cPoint <> "" And cExpired = "" Then
            url = My.Settings.Online_Database & "/api/customer/updates.php?kode=" & EncodeParam(cKode) & "&point=" & EncodeParam(cPoint) & ""
        End If

        Dim response As Net.WebResponse
        Dim reader As System.IO.StreamReader
        Dim request As Net.WebRequest = Net.WebRequest.Create(url)
        Try
            response = request.GetResponse()
            reader = New System.IO.StreamReader(response.GetResponseStream())
            r = reader.ReadToEnd()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

        ' The staged values are cleared even when the request failed, because the Catch falls
        ' through to here. cSisa is reset along with them although it never goes into the URL.
        cSisa = 0
        cKode = ""
        cPoint = ""
        cSaldo = ""
        cExpired = ""

    End Sub

    Public Sub Delete_Customer(ByVal Kode As String)
        url = My.Settings.Online_Database & "/api/customer/deletes.php?kode=" & EncodeParam(Kode) & ""
        Dim response As Net.WebResponse
        Dim reader As System.IO.StreamReader
        Dim request As Net.WebRequest = Net.WebRequest.Create(url)
        Try
            response = request.GetResponse()
            reader = New System.IO.StreamReader(response.GetResponseStream())
            r = reader.ReadToEnd()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Set to False on any exception in Get_New_Customer, and nothing in this module sets it back
    ''' to True.
    ''' </summary>
    Private NewCustomerExists As Boolean = True

    Public Sub Get_New_Customer()

        url = My.Settings.Online_Database & "/api/customer/get_new.php"
        Dim response As Net.WebResponse
        Dim reader As System.IO.StreamReader
        Dim request As Net.WebRequest = Net.WebRequest.Create(url)

        Try
            response = request.GetResponse()
            reader = New System.IO.StreamReader(response.GetResponseStream())
            r = reader.ReadToEnd()

            ' The service answers with that text when nothing is pending. Any other reply is
            ' parsed as a JSON array, and each row must have Kode, Nama, Alamat, Telepon and
            ' Expired columns.
            If r.Contains("No New Customer Found") = False Then
                Dim dt As New DataTable

                dt = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DataTable)(r)

                For Each row As DataRow In dt.Rows
                    Kode = row("Kode").ToString
                    Nama = row("Nama").ToString
                    Alamat = row("Alamat").ToString
                    Telepon = row("Telepon").ToString
                    Expired = row("Expired").ToString

                    ' The order matters: the local insert reads the fields just set, and only then
                    ' is the row marked synced on the server. Update_Synced has no Try, so if it
                    ' fails the outer Catch ends the loop, and that row is inserted locally but
                    ' left unsynced, with the rest of the rows skipped.
                    Insert_Customer()
                    Update_Synced(Kode)
                Next

                MsgBox("Sukses", MsgBoxStyle.Information)
            Else
                MsgBox("Tidak Ada Member Baru Ditemukan", MsgBoxStyle.Information)
            End If

            ' The reader and response are closed only on the success path.
            reader.Close()
            response.Close()
        Catch ex As Exception
            NewCustomerExists = False
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' These hold the row currently being copied from Get_New_Customer and are read by the
    ''' parameterless Insert_Customer overload.
    ''' </summary>
    Private Kode, Nama, Alamat, Telepon, Expired As String

    ''' <summary>
    ''' Writes two rows from one command object: a Customer row with fixed defaults for the columns
    ''' not taken from the service, then a Point row. Both insert by column position, so the values
    ''' must match the tables' column order.
    ''' </summary>
    Private Sub Insert_Customer()

        Dim SXScom As New SqlCommand

        With SXScom
            .CommandText = "INSERT INTO Customer Values (@Kode,@Nama,@Alamat,'-',@Telepon,'0','0','Standard','00.000.000.0-000.000',0)"
            .Parameters.AddWithValue("@Kode", Kode)
            .Parameters.AddWithValue("@Nama", Nama)
            .Parameters.AddWithValue("@Alamat", Alamat)
            .Parameters.AddWithValue("@Telepon", Telepon)
            ExecuteNonQuerySafe(SXScom, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

            ' The Customer parameters must be cleared first, or @Kode would be added twice to the
            ' second statement.
            .Parameters.Clear()
            .CommandText = "INSERT INTO Point Values (@Kode,@Tanggal,@Expired," _
                & My.Settings.Point_Conversion & ",'0')"
            .Parameters.AddWithValue("@Kode", Kode)
            .Parameters.AddWithValue("@Tanggal", CStr(DateTime.Today.Date))
            .Parameters.AddWithValue("@Expired", Expired)
            ExecuteNonQuerySafe(SXScom, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With

    End Sub

    Private Sub Update_Synced(ByVal Kode As String)
        url = My.Settings.Online_Database & "/api/customer/update_synced.php?kode=" & EncodeParam(Kode) & ""

        Dim response As Net.WebResponse
        Dim reader As System.IO.StreamReader
        Dim request As Net.WebRequest = Net.WebRequest.Create(url)

        ' Unlike the other requests, a failure here is not caught, so it reaches the caller.
        response = request.GetResponse()
        reader = New System.IO.StreamReader(response.GetResponseStream())
        r = reader.ReadToEnd()

        reader.Close()
        response.Close()
    End Sub

    '=== BARANG ===

    Public Sub Insert_Barang(ByVal KodeBrg As String, ByVal NamaBrg As String, ByVal Hpp As String, ByVal Harga As String)
        ' Follows the same pattern as the customer insert: the values are encoded into the query
        ' string, the reply is kept in r, and errors go to HandleError.
        url = My.Settings.Online_Database & "/api/barang/insert.php?kode=" & EncodeParam(KodeBrg) & "&nama=" & EncodeParam(NamaBrg) & "&hpp=" & EncodeParam(Hpp) & "&harga=" & EncodeParam(Harga) & ""

        Dim response As Net.WebResponse
        Dim reader As System.IO.StreamReader
        Dim request As Net.WebRequest = Net.WebRequest.Create(url)
        Try
            response = request.GetResponse()
            reader = New System.IO.StreamReader(response.GetResponseStream())
            r = reader.ReadToEnd()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

End Module
