' Edits the single row of the Point table that belongs to the customer code in txtKode, adding it
' if none exists. On load the form fits itself under the MDI parent and applies the saved style
' colour and theme image. It then runs FIRST_LOAD and CEK_Pont, and CEK_Pont sets the save
' button's caption to "Update" or "Simpan" depending on whether a row was found. btnSimpan_Click
' reads that caption to put UPDATE or INSERT text into SQLCustomer before UPDATE_Customer runs it.
' Each successful save or delete is passed to Fungsi.Uploader_INS.
Imports System.Data.SqlClient

Public Class Customer_Point
    ''' <summary>
    ''' Statement text chosen by btnSimpan_Click; UPDATE_Customer runs whatever is stored here, so
    ''' the choice must be made first.
    ''' </summary>
    Private SQLCustomer As String
    Private Relation As Boolean, Relation2 As Boolean
    ''' <summary>
    ''' When a caller sets this to "Register Member", a save also clicks the Customer form's close
    ''' button.
    ''' </summary>
    Public Form_Status As String = ""

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' txtKode stays read-only because it is the key of every query here; this form only ever
    ''' clears it, so callers fill it in.
    ''' </summary>
    Public Sub FIRST_LOAD()
        txtKode.Enabled = False
        dtJoined.Select()
        btnSimpan.Text = "Simpan"
        btnSimpan.Enabled = True
        btnHapus.Enabled = True
    End Sub
    ''' <summary>
    ''' When a row exists its values are shown and the caption becomes "Update". Otherwise the
    ''' fields get defaults: conversion from settings, zero points, and expiry one year after the
    ''' join picker's date.
    ''' </summary>
    Public Sub CEK_Pont()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "SELECT * FROM Point WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(CMD)

            If Reader.Read Then

                dtJoined.Text = Reader.Item("Joined")
                dtExpired.Text = Reader.Item("Expired")
                txtPoint_Conversion.Text = Reader.Item("Conversion")
                txtPoint.Text = Reader.Item("Point")
                btnSimpan.Text = "Update"

            Else
                Call FIRST_LOAD()
                txtPoint_Conversion.Text = My.Settings.Point_Conversion
                ' DateAdd by one year keeps day and month, so a join on the 10th expires on the
                ' 10th of the same month a year later.
                dtExpired.Text = DateAdd(DateInterval.Year, 1, dtJoined.Value.Date)
                txtPoint.Text = 0
                btnSimpan.Text = "Simpan"

            End If

        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            ' Closes the reader whether the read succeeded or threw.
            If Reader IsNot Nothing Then Reader.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Both the INSERT and UPDATE texts use the same five parameter names, so one parameter set
    ''' serves either statement. Only the date part of each picker is stored.
    ''' </summary>
    Public Sub UPDATE_Customer()
        Try
        cmdCustomer = New SqlCommand
        With cmdCustomer
            .CommandText = SQLCustomer
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@Joined", dtJoined.Value.Date)
            .Parameters.AddWithValue("@Expired", dtExpired.Value.Date)
            ' Convert.ToDecimal throws on empty or non-numeric text; the Catch below handles it.
            .Parameters.AddWithValue("@Conversion", Convert.ToDecimal(txtPoint_Conversion.Text))
            .Parameters.AddWithValue("@Point", Convert.ToDecimal(txtPoint.Text))
        End With
            ' A failed statement was already reported; nothing is queued and no save is announced.
            If Not SQL_Safe.ExecuteNonQuerySafe(cmdCustomer, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True) Then Exit Sub
            ' The entry is labelled "Insert" on both the insert and the update path.
            Call Fungsi.Uploader_INS("Point", "Kode", txtKode.Text, "Insert", "", "")

            MsgBox("Data Tersimpan", 64)
            Me.Close()
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Fungsi.Uploader_INS is called with "Delete" only when ExecuteNonQuerySafe reports success.
    ''' </summary>
    Public Sub DELETE_Customer()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE FROM Point WHERE Kode=@Kode"
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            If SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True) Then Call Fungsi.Uploader_INS("Point", "Kode", txtKode.Text, "Delete", "", "")
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Setting the caption back to "Simpan" makes the next save an INSERT.
    ''' </summary>
    Public Sub CLEAR_TEXT()
        txtKode.Text = ""
        dtJoined.Text = Date.Today.Date
        dtExpired.Text = Date.Today.Date
        txtPoint_Conversion.Text = My.Settings.Point_Conversion
        btnSimpan.Text = "Simpan"
    End Sub
    Private Sub Customer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Caps the height at the parent height minus ribbon, status strip and a 30-pixel margin;
        ' for example 800 − 150 − 22 − 30 = 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style
        ' Style values 0 to 9 each set a background colour; any other value keeps the designer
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

        ' A theme name that matches none of these leaves the background image unchanged.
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
        ' FIRST_LOAD runs first so CEK_Pont can override the caption and fields it resets.
        Call FIRST_LOAD()
        Call CEK_Pont()

    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' The caption set by CEK_Pont or CLEAR_TEXT decides between UPDATE and INSERT.
        If btnSimpan.Text = "Update" Then
            SQLCustomer = "UPDATE Point SET Kode=@Kode,Joined=@Joined,Expired=@Expired,Conversion=@Conversion,Point=@Point WHERE Kode=@Kode"
        ElseIf btnSimpan.Text = "Simpan" Then
            SQLCustomer = "INSERT INTO Point VALUES (@Kode,@Joined,@Expired,@Conversion,@Point)"
        End If
        Call UPDATE_Customer()
        If Form_Status = "Register Member" Then
            Customer.btnTutup.PerformClick()
        End If
        Me.Dispose()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        Call CLEAR_TEXT()
        Call FIRST_LOAD()
        Customer_List.btnRefresh.PerformClick()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        ' Style 36 is Yes/No buttons (4) plus the question icon (32).
        Msg = MsgBox("Apakah Anda Yakin Akan Menghapus " & txtKode.Text & "", 36)
        If Msg = vbYes Then
            Call DELETE_Customer()
            Call CLEAR_TEXT()
            Call FIRST_LOAD()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the join date straight to the conversion field.
    ''' </summary>
    Private Sub dtJoined_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtJoined.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPoint_Conversion.Select()
        End If
    End Sub

    Private Sub txtPoint_Conversion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoint_Conversion.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty conversion is refilled from settings without saving; any other text
            ' triggers a save.
            If txtPoint_Conversion.Text = "" Then
                txtPoint_Conversion.Text = My.Settings.Point_Conversion
            Else
                Call btnSimpan.PerformClick()
            End If
            btnSimpan.Focus()
        End If
    End Sub
End Class
