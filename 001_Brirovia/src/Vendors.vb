' A form for editing the company profile kept in the System table. On load it fits its height
' inside the main window, applies the saved style and theme, then binds six text boxes to the
' table's columns. Saving first checks that every box is filled, then puts an UPDATE statement
' into a shared field and runs it with parameters read from the boxes. After that it clears the
' boxes and rebinds them so they show the reloaded table. UPDATE_Vendor reads its SQL only from
' SQLVendor, so the save handler must set that field before calling it.
Imports System.Data.SqlClient

Public Class Vendors
#Region "Deklarasi Variable SQL"
    ''' <summary>
    ''' Holds the statement that UPDATE_Vendor runs; only btnSimpan_Click assigns it.
    ''' </summary>
    Dim SQLVendor As String
    Dim Naper As String
#End Region

#Region "Deklarasi Variable Umum"
    ''' <summary>
    ''' Set to "OK" or "Not OK" by CEK_TextBox and read straight after by the save handler.
    ''' </summary>
    Dim Text_Status As String

#End Region

    ''' <summary>
    ''' Runs on load and again after each save, so everything here must be safe to repeat.
    ''' </summary>
    Public Sub FIRST_LOAD()
        txtNaper.Select()
        btnSimpan.Text = "Simpan"
        SELECT_Vendor()
    End Sub

    Public Sub SELECT_Vendor()
        Try

            ' Loads every row of System into dtVendor; the bound boxes show the table's current
            ' row.
            DTCreate("Select * From System", dtVendor)

            'Naper
            txtNaper.DataBindings.Clear()
            ' These clears, with the one above, remove earlier bindings. Without them a second
            ' call would add a second binding to the same Text property, which WinForms rejects.
            txtNPWP.DataBindings.Clear()
            txtDes.DataBindings.Clear()
            txtAlamat.DataBindings.Clear()
            txtTel.DataBindings.Clear()
            txtPromo.DataBindings.Clear()

            txtNaper.DataBindings.Add("Text", dtVendor, "NamaPerusahaan")
            ' Read only after the binding is added, so it gets the company name from the table,
            ' not whatever was in the box before.
            Naper = txtNaper.Text
            txtNPWP.DataBindings.Add("Text", dtVendor, "NPWP")
            txtDes.DataBindings.Add("Text", dtVendor, "Deskripsi")
            txtAlamat.DataBindings.Add("Text", dtVendor, "Alamat")
            txtTel.DataBindings.Add("Text", dtVendor, "Tlp")
            txtPromo.DataBindings.Add("Text", dtVendor, "Promo")

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' The statement in SQLVendor has no WHERE clause, so these six values are written to every row
    ''' of System.
    ''' </summary>
    Public Sub UPDATE_Vendor()
        Dim SqlUpdate As New SqlCommand

        With SqlUpdate
            .CommandText = SQLVendor
            .Parameters.Clear()
            .Parameters.AddWithValue("@Naper", txtNaper.Text)
            .Parameters.AddWithValue("@NPWP", txtNPWP.Text)
            .Parameters.AddWithValue("@Deskripsi", txtDes.Text)
            .Parameters.AddWithValue("@Alamat", txtAlamat.Text)
            .Parameters.AddWithValue("@Tel", txtTel.Text)
            .Parameters.AddWithValue("@Promo", txtPromo.Text)
            Try
                ' The success message and the Uploader_INS call run only if this call returns
                ' without throwing. An exception skips both and goes to HandleError.
                SQL_Safe.ExecuteNonQuerySafe(SqlUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                MsgBox("Data Tersimpan", MsgBoxStyle.Information)

                '---------------------------------------------------------------------------------------------------------------------------------------------------------
                '-- Uploader
                '---------------------------------------------------------------------------------------------------------------------------------------------------------
                Uploader_INS("System", "NamaPerusahaan", txtNaper.Text, "Insert", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Only a completely empty string counts as missing, so a box holding just spaces passes.
    ''' </summary>
    Public Sub CEK_TextBox()
        If txtNaper.Text = "" Or
        txtNPWP.Text = "" Or
        txtDes.Text = "" Or
        txtAlamat.Text = "" Or
        txtTel.Text = "" Or
        txtPromo.Text = "" Then
            Text_Status = "Not OK"
        Else
            Text_Status = "OK"
        End If
    End Sub

    Public Sub CLEAR_TEXT()
        txtNaper.Text = ""
        txtNPWP.Text = ""
        txtDes.Text = ""
        txtAlamat.Text = ""
        txtTel.Text = ""
        txtPromo.Text = ""
    End Sub

    Private Sub Vendors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Caps the height so the form fits between the ribbon and the status strip, with a
        ' 30-pixel margin. For example, a parent 800 high with a 150 ribbon and a 22 strip allows
        ' at most 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Styles 0 to 9 each choose a background colour, and 4 and 7 share WhiteSmoke. Any other
        ' value keeps the designer's colour.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(214, Byte), Integer))
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = System.Drawing.Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        End If

        If My.Settings.Style = 6 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = System.Drawing.Color.WhiteSmoke
        End If

        If My.Settings.Style = 8 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(226, Byte), Integer))
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = System.Drawing.Color.White
        End If

        ' "Green Doted" is tiled and the other images are stretched. A theme name not listed here
        ' leaves the current background image as it is.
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

        ' Binding happens only after sizing and styling are done.
        Call FIRST_LOAD()
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        CEK_TextBox()
        If Text_Status = "OK" Then
            ' The parameter names here must match the ones UPDATE_Vendor adds, or the command has
            ' no values for them.
            SQLVendor = "UPDATE System SET " &
            "NamaPerusahaan=@Naper, " &
            "NPWP=@NPWP, " &
            "Deskripsi=@Deskripsi, " &
            "Alamat=@Alamat, " &
            "Tlp=@Tel, " &
            "Promo=@Promo"

            UPDATE_Vendor()

            ' Clearing first and then calling FIRST_LOAD refills the boxes from a fresh read of
            ' the table, so they show what was actually stored.
            CLEAR_TEXT()
            FIRST_LOAD()

            GET_System()

        Else
            ' Shown when even one box is empty; nothing is written to the database.
            MsgBox("Tidak Dapat Menyimpan. Data Belum Lengkap. Setiap Textbox Harus Terisi", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
