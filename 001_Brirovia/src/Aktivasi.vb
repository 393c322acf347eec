Imports System.Net
Imports System.IO
Imports System.Text

Public Class Aktivasi

    ''' <summary>
    ''' Closing the form ends the whole application only when Status_Aktivasi is "Expired"; with any
    ''' other status the form just closes and the program keeps running.
    ''' </summary>
    Private Sub Aktivasi_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Status_Aktivasi = "Expired" Then End
    End Sub

    Private Sub Aktivasi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form's height is capped to the MDI parent's height minus the ribbon, the status
        ' strip and a 30-pixel margin, and its width is left unchanged. For example, a parent 800
        ' high with a 150 ribbon and a 22 status strip gives a limit of 598, so a form 650 high
        ' shrinks to 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        'Buat Tampilan Style
        StyleManager.ManagerStyle = My.Settings.Style
        ' The back colour is chosen from the same style index just given to StyleManager, so the
        ' form matches the applied theme.
        StyleBackground()

        ' The serial number comes from Key_Code, but btnCek later sends whatever the text box
        ' holds, so any edits the user makes are what gets queried.
        txtSN.Text = Key_Code
        lblWeb.Text = My.Settings.Web2
    End Sub

    ''' <summary>
    ''' Style indices 0 to 9 each map to one back colour, and 4 and 7 both give WhiteSmoke. Any
    ''' index outside that range leaves BackColor as it was.
    ''' </summary>
    Private Sub StyleBackground()
        If (My.Settings.Style = 0) Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer)) '1
        If (My.Settings.Style = 1) Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(214, Byte), Integer)) '2
        If (My.Settings.Style = 2) Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer)) '3
        If (My.Settings.Style = 3) Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer)) '4
        If (My.Settings.Style = 4) Then Me.BackColor = System.Drawing.Color.WhiteSmoke '5
        If (My.Settings.Style = 5) Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer)) '6
        If (My.Settings.Style = 6) Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer)) '7
        If (My.Settings.Style = 7) Then Me.BackColor = System.Drawing.Color.WhiteSmoke '8
        If (My.Settings.Style = 8) Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(226, Byte), Integer)) '9
        If (My.Settings.Style = 9) Then Me.BackColor = System.Drawing.Color.White '10
    End Sub

    Private Sub btnSubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmit.Click
        ' The entered code is accepted only when it equals Code. It is then stored in settings and
        ' saved so it persists across a restart.
        If txtActivationCode.Text = Code Then
            My.Settings.ActivationCode = txtActivationCode.Text
            My.Settings.Save()
            MsgBox("Aktivasi Berhasil. Silahkan Restart Program. Terimakasih", MsgBoxStyle.Information)
        Else
            MsgBox("Kode Salah", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub lblWeb_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblWeb.LinkClicked
        System.Diagnostics.Process.Start("http://" + My.Settings.Web2 + "/aktivasi")
    End Sub

    Private Sub btnCek_Click(sender As Object, e As EventArgs) Handles btnCek.Click
        ' The wait cursor is reset after the Try block, and that reset is reached on every path
        ' because no catch rethrows.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' ✅ Construct full URL with query parameters
            Dim apiUrl As String = GetApiBaseUrl() + "/aktivasi?sn=" + txtSN.Text + "&software=Brirovia"
            
            ' ✅ GET request
            Dim request As WebClient = New WebClient()
            request.Encoding = System.Text.Encoding.UTF8

            ' DownloadString blocks the UI thread until the reply arrives. A non-success HTTP
            ' status raises a WebException, which is handled below.
            Dim response As String = request.DownloadString(apiUrl)
            
            ' ✅ Parse JSON response
            Dim activationCode As String = ExtractJsonValue(response, "activationCode")
            
            ' An empty activationCode is treated as not found, even when the server replied
            ' successfully.
            If activationCode <> "" Then
                txtActivationCode.Text = activationCode
                MsgBox("Sukses Menemukan Kode Aktivasi", MsgBoxStyle.Information)
            Else
                MsgBox("Data Tidak Ditemukan", MsgBoxStyle.Critical)
            End If
        Catch webEx As WebException
            ' A WebException without a response means no HTTP reply came back at all, so it is
            ' reported as a connection problem.
            If webEx.Response IsNot Nothing Then
                Dim httpResponse As HttpWebResponse = DirectCast(webEx.Response, HttpWebResponse)
                
                ' ✅ 404 = SN not found
                If httpResponse.StatusCode = HttpStatusCode.NotFound Then
                    Dim reader As StreamReader = New StreamReader(webEx.Response.GetResponseStream())
                    Dim errorMessage As String = reader.ReadToEnd()
                    
                    ' Try parse error message
                    Dim [error] As String = ExtractJsonValue(errorMessage, "error")
                    If [error] <> "" Then
                        MsgBox("Data Tidak Ditemukan: " + [error], MsgBoxStyle.Critical)
                    Else
                        MsgBox("Data Tidak Ditemukan", MsgBoxStyle.Critical)
                    End If
                Else
                    MsgBox("Tidak Bisa Terhubung Dengan Internet. Mohon Cek Koneksi Internet Anda.", MsgBoxStyle.Critical)
                End If
            Else
                MsgBox("Tidak Bisa Terhubung Dengan Internet. Mohon Cek Koneksi Internet Anda.", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            ' Any other failure, such as one raised while parsing, shows the exception's own
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSubmitRequest_Click(sender As System.Object, e As System.EventArgs)
        Dim companyName As String = InputBox("Masukkan Nama Perusahaan:", "Submit Request", Naper)
        If companyName = "" Then Exit Sub
        
        Dim email As String = InputBox("Masukkan Email:", "Submit Request", "user@mail.example")
        If email = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Try
            ' ✅ Construct JSON body
            Dim jsonBody As String = "{" +
                """sn"":""" + txtSN.Text + """," +
                """softwareName"":""Brirovia""," +
                """companyName"":""" + companyName + """," +
                """mail"":""" + email + """," +
                """info"":""Request from Brirovia Desktop""" +
                "}"

            ' ✅ POST request
            Dim request As WebClient = New WebClient()
            request.Encoding = System.Text.Encoding.UTF8
            request.Headers("Content-Type") = "application/json"
            
            Dim response As String = request.UploadString(GetApiBaseUrl() + "/aktivasi/submit", jsonBody)
            
            MsgBox("Request aktivasi berhasil dikirim. Tim kami akan menghubungi Anda.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Tidak Bisa Terhubung Dengan Internet. Mohon Cek Koneksi Internet Anda.", MsgBoxStyle.Critical)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
