' Edits one customer's extended contact and address record in the Customer_Extended table, keyed
' by the code in txtKode. CEK_Customer fills the text boxes from the first matching row, and Enter
' in each box moves focus along a fixed chain that ends at the save button. Saving sets
' SQLCustomer to an INSERT statement and then calls UPDATE_Customer, which replaces the stored
' row. Deleting goes through DELETE_Customer, which reports its outcome to btnHapus_Click through
' the Delete_OK flag.
Imports System.Data.SqlClient

Public Class Customer_Extended
    Dim SQLCustomer As String
    Dim Relation As Boolean
    Dim Relation2 As Boolean
    ''' <summary>
    ''' Set by DELETE_Customer and read by btnHapus_Click right after the call, so the form closes
    ''' only when the delete statement ran without throwing.
    ''' </summary>
    Dim Delete_OK As Boolean
    Public Form_Status As String

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Called at the end of the Load handler, so the caret starts in the first editable field
    ''' rather than in txtKode.
    ''' </summary>
    Public Sub FIRST_LOAD()
        txtCP.Select()
    End Sub

    ''' <summary>
    ''' Only the first row returned is read. If no row matches, every text box keeps its current
    ''' text. Fields are copied in order, so an exception partway through, for example from a field
    ''' value that cannot become a string, leaves the earlier boxes filled and the later ones
    ''' unchanged before HandleError reports it.
    ''' </summary>
    Public Sub CEK_Customer()
        Dim A As New SqlCommand
        With A
            'Data Customer 
            .CommandText = "Select * From Customer_Extended WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(A)
                If Reader.Read Then
                    txtCP.Text = Reader!CP
                    txtemail.Text = Reader!email
                    txtKodePos.Text = Reader!KodePos
                    txtKelurahan.Text = Reader!Kelurahan
                    txtKecamatan.Text = Reader!Kecamatan
                    txtKabKota.Text = Reader!Kab_Kota
                    txtProv.Text = Reader!Provinsi
                    txtKTP.Text = Reader!KTP

                End If
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            ' Runs whether or not a row was found or an error was handled, so the user can start
            ' editing at the contact field straight away.
            txtCP.Select()
        End With
    End Sub


    ''' <summary>
    ''' All nine parameters come straight from the text boxes, so their names must match those in
    ''' SQLCustomer.
    ''' </summary>
    Public Sub UPDATE_Customer()
        CMDCustomer = New SqlCommand
        With CMDCustomer
            .CommandText = SQLCustomer
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@CP", txtCP.Text)
            .Parameters.AddWithValue("@email", txtemail.Text)
            .Parameters.AddWithValue("@KodePos", txtKodePos.Text)
            .Parameters.AddWithValue("@Kelurahan", txtKelurahan.Text)
            .Parameters.AddWithValue("@Kecamatan", txtKecamatan.Text)
            .Parameters.AddWithValue("@Kab_Kota", txtKabKota.Text)
            .Parameters.AddWithValue("@Provinsi", txtProv.Text)
            .Parameters.AddWithValue("@KTP", txtKTP.Text)

            Try
                ' Every row for this Kode is removed first, so the INSERT never adds a second row
                ' for the same customer. The delete and the INSERT share one transaction, so a
                ' failed INSERT leaves the stored row as it was.
                .Connection = CONN.Open
                Using trans As SqlTransaction = .Connection.BeginTransaction()
                    .Transaction = trans
                    Dim A As New SqlCommand("DELETE FROM Customer_Extended WHERE Kode=@Kode", .Connection, trans)
                    A.Parameters.AddWithValue("@Kode", txtKode.Text)
                    A.ExecuteNonQuery()
                    .ExecuteNonQuery()
                    trans.Commit()
                End Using
                ' The message and the close are reached only after Commit succeeds. On any failure
                ' the form stays open with the user's input still in place.
                MsgBox("Data Tersimpan", vbInformation, Nothing)
                Me.Close()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                CONN.Close()
            End Try

        End With
    End Sub

    Public Sub DELETE_Customer()
        Dim A As New SqlCommand
        ' Reset before the attempt, so a flag left True by an earlier delete cannot make a failed
        ' one look successful.
        Delete_OK = False
        Try
            With A
                .CommandText = "DELETE FROM Customer_Extended WHERE Kode=@Kode"
                .Parameters.AddWithValue("@Kode", txtKode.Text)
                ' Run directly rather than through ExecuteNonQuerySafe, which reports a failure
                ' itself and returns normally, so that a failure reaches the Catch below.
                .Connection = CONN.Open
                .ExecuteNonQuery()
                Delete_OK = True
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Empties every box, txtKode included, so a save run straight after this would use an empty
    ''' code.
    ''' </summary>
    Public Sub CLEAR_TEXT()
        txtKode.Text = ""
        txtCP.Text = ""
        txtemail.Text = ""
        txtKodePos.Text = ""
        txtKelurahan.Text = ""
        txtKecamatan.Text = ""
        txtKabKota.Text = ""
        txtProv.Text = ""
        txtKTP.Text = ""
    End Sub

    Private Sub Customer_Extended_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the form inside the parent's free client height. For example, with a parent height
        ' of 800, a ribbon of 150 and a status strip of 22, the limit is 800 - 150 - 22 - 30 =
        ' 628, so a 700-pixel form shrinks to 628 and keeps its width.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)

        End If

        StyleManager.ManagerStyle = My.Settings.Style

        ' Each style number from 0 to 9 gets its own back colour. Any other value leaves the
        ' designer's colour in place.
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

        ' "Green Doted" is tiled and the other images are stretched. A theme name that matches
        ' none of these branches leaves the background image unchanged.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        Call FIRST_LOAD()
    End Sub

    Private Sub txtCP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCP.KeyDown
        ' Enter moves on only once a contact name has been typed, so the user cannot skip past an
        ' empty contact field with Enter.
        If e.KeyCode = Keys.Enter And txtCP.Text <> "" Then
            txtemail.Select()
        End If
    End Sub

    Private Sub txtemail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtemail.KeyDown
        If e.KeyCode = Keys.Enter And txtCP.Text <> "" Then
            txtKodePos.Select()
        End If
    End Sub

    Private Sub txtKodePos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodePos.KeyDown
        ' From this field through KTP, pressing Enter on an empty box fills it with "-" before
        ' focus moves on. Fields passed this way are therefore saved as "-" rather than as empty
        ' text.
        If e.KeyCode = Keys.Enter Then
            If txtKodePos.Text = "" Then
                txtKodePos.Text = "-"
            End If
            txtKelurahan.Select()
        End If
    End Sub

    Private Sub txtKelurahan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKelurahan.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKelurahan.Text = "" Then
                txtKelurahan.Text = "-"
            End If
            txtKecamatan.Select()
        End If
    End Sub

    Private Sub txtKecamatan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKecamatan.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKecamatan.Text = "" Then
                txtKecamatan.Text = "-"
            End If
            txtKabKota.Select()
        End If
    End Sub

    Private Sub txtKabKota_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKabKota.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKabKota.Text = "" Then
                txtKabKota.Text = "-"
            End If
            txtProv.Select()
        End If
    End Sub

    Private Sub txtProv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProv.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtProv.Text = "" Then
                txtProv.Text = "-"
            End If
            txtKTP.Select()
        End If
    End Sub

    Private Sub txtKTP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKTP.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKTP.Text = "" Then
                txtKTP.Text = "-"
            End If
            ' The chain ends on the save button, so one more Enter triggers btnSimpan_Click.
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' The stored row is replaced, not updated: UPDATE_Customer removes every row for this
        ' Kode and runs the INSERT below in one transaction.
        ' The statement text is set here, just before UPDATE_Customer runs, because
        ' UPDATE_Customer uses SQLCustomer as its command text and nothing else in this form
        ' assigns it.
        SQLCustomer = "INSERT INTO Customer_Extended" _
                    & " (Kode,CP,email,KodePos,Kelurahan,Kecamatan,Kab_Kota,Provinsi,KTP)" _
                    & " VALUES (@Kode,@CP,@email,@KodePos,@Kelurahan,@Kecamatan,@Kab_Kota,@Provinsi,@KTP)"
        Call UPDATE_Customer()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        ' Nothing is deleted unless the user answers Yes. On No, the form stays open unchanged.
        Msg = MsgBox("Hapus ?", vbQuestion + vbYesNo)
        If Msg = vbYes Then
            Call DELETE_Customer()
            ' DELETE_Customer has already reported any failure through HandleError. Here the form
            ' only confirms and closes when the delete went through.
            If Delete_OK Then
                MsgBox("Terhapus", vbInformation, Nothing)
                Me.Close()
            End If
        End If
    End Sub
End Class
