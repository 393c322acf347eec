Imports System.Xml
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

  ''' <summary>
  ''' Returns the MD5 of the UTF-8 bytes as 32 lowercase hex characters, two per byte (0x0A becomes
  ''' "0a").
  ''' </summary>
  Private Function GetMd5Hash(ByVal md5Hash As MD5, ByVal input As String) As String

    ' Convert the input string to a byte array and compute the hash.
    Dim data As Byte() = md5Hash.ComputeHash(Encoding.UTF8.GetBytes(input))

    ' Create a new Stringbuilder to collect the bytes
    ' and create a string.
    Dim sBuilder As New StringBuilder()

    ' Loop through each byte of the hashed data
    ' and format each one as a hexadecimal string.
    Dim i As Integer
    For i = 0 To data.Length - 1
      sBuilder.Append(data(i).ToString("x2"))
    Next i

    ' Return the hexadecimal string.
    Return sBuilder.ToString()

  End Function 'GetMd5Hash

  ''' <summary>
  ''' Returns the formatted balance, the raw reply text, or "ERROR" with the exception message. It
  ''' never throws.
  ''' </summary>
  Private Function CheckBalance()
    Try
      Using md5Hash As MD5 = MD5.Create()
        signature = GetMd5Hash(md5Hash, username & pass & "bl")
      End Using
      Dim post_data As String
      post_data = "<?xml version=""1.0""?>" + vbCrLf + "<mp>" + vbCrLf + "<commands>balance</commands>" + vbCrLf + "<username>" & username & "</username>" + vbCrLf + "<sign>" & signature & "</sign>" + vbCrLf + "</mp>"

      Dim request As HttpWebRequest = WebRequest.Create(URL)

      Dim DataStream As String = post_data

      ' ASCII encoding turns any non-ASCII character into '?'. ContentLength is taken from this
      ' byte array, so it matches the bytes written.
      Dim byteArray As Byte() = Encoding.ASCII.GetBytes(DataStream)

      ' Set the ContentType property of the WebRequest.
      request.Method = "POST"
      ' Set the ContentType property of the WebRequest.
      request.ContentType = "application/xml"
      ' Set the ContentLength property of the WebRequest.
      request.ContentLength = byteArray.Length
      ' Set timeout
      request.Timeout = 30000
      ' Get the request stream.
      Using reqStream = request.GetRequestStream()
        ' Write the data to the request stream.
        reqStream.Write(byteArray, 0, byteArray.Length)
      End Using

      Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

        '==============================================================================================
        doc = New XmlDocument()
        Dim reader As XmlTextReader = Nothing
        reader = New XmlTextReader(response.GetResponseStream)
        ' With no resolver, external DTDs and entities in the reply are not fetched.
        reader.XmlResolver = Nothing
        doc.Load(reader)
        reader.Close()
      End Using
      Try
        ' The balance reply's inner text has "SUCCESS00" removed and the rest is formatted with
        ' group separators, so "SUCCESS001500000" becomes "1,500,000". If the rest is not a
        ' number, the raw reply text is returned instead.
        Dim strBalance As String = Format(Convert.ToDecimal(doc.InnerText.ToString.Replace("SUCCESS00", "")), "###,##0")
        Return strBalance
      Catch ex As Exception
        'Else Display The Error
        Return doc.InnerText.ToString
      End Try
    Catch ex As Exception
      'Else Display The Error
      Return "ERROR " & vbCrLf & ex.Message.ToString & ""

    End Try

  End Function


  Private Function Topup()
    Dim _RefID As String
    ' The ref ID is read once so the signature and the <ref_id> element carry the same value; the
    ' service checks the sign against username, password and this ref ID.
    _RefID = txtReff_ID.Text
    Using md5Hash As MD5 = MD5.Create()
      signature = GetMd5Hash(md5Hash, username & pass & _RefID)
    End Using

    Dim post_data As String

    post_data = "<?xml version=""1.0""?>" + vbCrLf + _
                "<mp>" + vbCrLf + _
                "<commands>topup</commands>" + vbCrLf + _
                "<username>" & username & "</username>" + vbCrLf + _
                "<ref_id>" & _RefID & "</ref_id>" + vbCrLf + _
                "<hp>" & txtNumber.Text & "</hp>" + vbCrLf + _
                "<pulsa_code>" & txtKodePulsa.Text & "</pulsa_code>" + vbCrLf + _
                "<sign>" & signature & "</sign>" + vbCrLf + _
                "</mp>"
    Try
      doc = Nothing
      Dim request As HttpWebRequest = WebRequest.Create(URL)

      Dim DataStream As String = post_data

      Dim byteArray As Byte() = Encoding.ASCII.GetBytes(DataStream)

      ' Set the ContentType property of the WebRequest.
      request.Method = "POST"
      ' Set the ContentType property of the WebRequest.
      request.ContentType = "application/xml"
      ' Set the ContentLength property of the WebRequest.
      request.ContentLength = byteArray.Length
      ' Set timeout
      request.Timeout = 30000
      ' Get the request stream.
      Using reqStream = request.GetRequestStream()
        ' Write the data to the request stream.
        reqStream.Write(byteArray, 0, byteArray.Length)
      End Using

      Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

        '==============================================================================================
        doc = New XmlDocument()
        Dim reader As XmlTextReader = Nothing
        reader = New XmlTextReader(response.GetResponseStream)
        reader.XmlResolver = Nothing
        doc.Load(reader)
        reader.Close()
      End Using
      GET_Result("Topup")
    Catch ex As Exception
      Try
        ' If doc is Nothing, reading InnerText throws and Result becomes "KONEKSI ERROR".
        ' Otherwise Result is the text of whatever doc holds.
        Result = doc.InnerText.ToString()
      Catch
        'Else Display The Error
        Result = "KONEKSI ERROR"
      End Try

    End Try

    Return Result
  End Function

  ''' <summary>
  ''' Method is passed on to GET_Result as Source and is expected to be "Auto" or "Manual".
  ''' </summary>
  Private Function CekStatusPrepaid(ByVal Method As String)
    Dim _RefID As String
    _RefID = txtReff_ID.Text
    Using md5Hash As MD5 = MD5.Create()
      signature = GetMd5Hash(md5Hash, username & pass & _RefID)
    End Using

    Dim post_data As String

    post_data = "<?xml version=""1.0""?>" + vbCrLf + _
                "<mp>" + vbCrLf + _
                "<commands>inquiry</commands>" + vbCrLf + _
                  "<username>" & username & "</username>" + vbCrLf + _
                  "<ref_id>" & _RefID & "</ref_id>" + vbCrLf + _
                  "<sign>" & signature & "</sign>" + vbCrLf + _
                  "</mp>"
    Try
      Dim request As HttpWebRequest = WebRequest.Create(URL)

      Dim DataStream As String = post_data

      Dim byteArray As Byte() = Encoding.ASCII.GetBytes(DataStream)

      ' Set the ContentType property of the WebRequest.
      request.Method = "POST"
      ' Set the ContentType property of the WebRequest.
      request.ContentType = "application/xml"
      ' Set the ContentLength property of the WebRequest.
      request.ContentLength = byteArray.Length
      ' Set timeout
      request.Timeout = 30000
      ' Get the request stream.
      Using reqStream = request.GetRequestStream()
        ' Write the data to the request stream.
        reqStream.Write(byteArray, 0, byteArray.Length)
      End Using

      Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

        '==============================================================================================
        doc = New XmlDocument()
        Dim reader As XmlTextReader = Nothing
        reader = New XmlTextReader(response.GetResponseStream)
        reader.XmlResolver = Nothing
        doc.Load(reader)
        reader.Close()
      End Using
      GET_Result(Method)
    Catch ex As Exception
      Result = "KONEKSI ERROR"
    End Try

    Return Result
  End Function

  Private Sub GET_Result(ByVal Source As String)


    ' Each field read from the reply has vbCrLf appended, so the Result text below can be joined
    ' without extra line breaks.
    status = doc.DocumentElement.GetElementsByTagName("status")(0).InnerText.ToString + vbCrLf
    If status = 1 Then
      message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString + vbCrLf
      sn = doc.DocumentElement.GetElementsByTagName("sn")(0).InnerText.ToString + vbCrLf
      balance = doc.DocumentElement.GetElementsByTagName("balance")(0).InnerText.ToString + vbCrLf
      tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString + vbCrLf

      If Tipe = "PLN Prepaid" Then

        'Cek Count
        CekCount = 0

        'Simpan Data Untuk PLN Prepaid
        Dim Token() As String = sn.Split("/")
        With DP_Listrik
          .IDPEL = txtNumber.Text
          .TOKEN = Token(0)
          .NAMA = Token(1)
          .TARIF = Token(2) + "/" + Token(3)
          .KWH = Token(4)
          If Source = "Topup" Then
            Try

              With SP
                .PortName = My.Settings.Port_Name
                If Not .IsOpen Then
                  .Open()
                End If
                .Write(Chr(12))
                .WriteLine("BERHASIL..!!")
                If .IsOpen Then
                  .Close()
                End If
              End With
            Catch ex As Exception
                If SP.IsOpen Then SP.Close()
            End Try
            ADD_Pulsa()
            .Print_To_Printer()

            SAVE_Trx("SAVE")
          Else
            If Source = "Auto" Then
              ' The timer is stopped before printing so a further tick cannot print or update the
              ' same transaction again.
              TimerCekStatus.Stop()
              .Print_To_Printer()
              SAVE_Trx("UPDATE")

            ElseIf Source = "Manual" Then
              Msg = MsgBox("Cetak?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
              If Msg = vbYes Then
                .Print_To_Printer()
              End If
              SAVE_Trx("UPDATE")
            End If
          End If

        End With

      Else
        If Source = "Topup" Then
          ADD_Pulsa()
          SAVE_Trx("SAVE")
        Else
          SAVE_Trx("UPDATE")
        End If
      End If

      Result = message & "SN : " & sn & vbCrLf & "TR_ID : " & tr_id & "SALDO : " & balance
      Clear_MopulText()

      GET_Reff()
    ElseIf status = 0 Then

      message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString + vbCrLf
      sn = ""
      balance = ""
      tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString + vbCrLf
      If Source = "Topup" Then
        ' The row is saved with "SAVE" before polling starts, because every later poll writes with
        ' "UPDATE". Only Source "Topup" ever uses "SAVE".
        SAVE_Trx("SAVE")
        ADD_Pulsa()
        Result = message & "SN : " & sn & vbCrLf & "TR_ID : " & tr_id & "SALDO : " & balance
        If Tipe = "PLN Prepaid" Then
          ' A pending PLN Prepaid top-up starts the polling timer. Clear_MopulText and
          ' GET_Reff are skipped, so txtReff_ID and txtNumber keep the values that
          ' CekStatusPrepaid signs and sends on each poll.
          TimerCekStatus.Start()

        Else
          Clear_MopulText()
          GET_Reff()
        End If

      Else
        If Tipe = "PLN Prepaid" And Source = "Auto" Then
          Result = "CEK TRANSAKSI OTOMATIS" & vbCrLf & "MOHON TUNGGU...(" & 10 - CekCount & ")"
          ' Polling gives up after 10 checks and updates the row with the pending result. For
          ' example, CekCount 3 shows "(7)".
          If CekCount = 10 Then
            TimerCekStatus.Stop()
            SAVE_Trx("UPDATE")
            Clear_MopulText()
            GET_Reff()
          End If
        Else
          Result = message & "SN : " & sn & vbCrLf & "TR_ID : " & tr_id & "SALDO : " & balance
          Clear_MopulText()
          GET_Reff()
        End If

      End If
      'Tulis Hasil
      Try

        ' Display errors are swallowed so a missing or busy serial port never stops the
        ' transaction from being recorded.
        With SP
          .PortName = My.Settings.Port_Name
          If Not .IsOpen Then
            .Open()
          End If
          .Write(Chr(12))
          .WriteLine("BERHASIL..!!")
          If .IsOpen Then
            .Close()
          End If
        End With
      Catch ex As Exception
        If SP.IsOpen Then SP.Close()
      End Try
    Else
      ' Any status other than 1 or 0 ends polling and resets CekCount before the failure is
      ' recorded.
      TimerCekStatus.Stop()
      CekCount = 0

      message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString + vbCrLf
      balance = ""
      tr_id = ""
      sn = ""
      Result = message & "SN : " & sn & vbCrLf & "TR_ID : " & tr_id & "SALDO : " & balance

      If Source = "Topup" Then
        SAVE_Trx("SAVE")
      Else
        SAVE_Trx("UPDATE")
      End If
      Clear_MopulText()

      GET_Reff()

    End If
    txtKodeBarang.Select()
  End Sub

  ' Adds the top-up's item: Sumber is "Mopul" only while CEK_BARANG runs, with the top-up code as
  ' the item code and a quantity of 1. It is reset to "Standard" right after the call.
  Private Sub ADD_Pulsa()
    txtKodeBarang.Text = txtKodePulsa.Text
    Sumber = "Mopul"
    Qty_Multi = 1
    CEK_BARANG()
    Sumber = "Standard"
  End Sub

End Class
