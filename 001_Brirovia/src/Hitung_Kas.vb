' A cash-count form: the cashier enters how many of each of nine denominations they hold, and the
' form multiplies and totals them live, prints a count slip on a raw POS printer, and stores or
' reports the total. Typing a count in a txtD1_n box fills the matching txtD2_n line amount, and
' each txtD2_n change re-sums all nine into txtD2_11. Printing and setting the starting cash both
' read the total from txtD2_11's text, so that box is the single source for the total. Printing
' opens the shared printer helper, writes the header then the body, and always closes it; only a
' clean print goes on to push the total into R_Sales_User.
Imports System.Data.SqlClient

Public Class Hitung_Kas

    ''' <summary>
    ''' Control strings put in front of printed text. eNmlText, eBigCharOff, eNormal and e12cpi are
    ''' the same characters, so switching between them changes nothing sent to the printer.
    ''' </summary>
    Public Const eClear As String = Chr(27) & Chr(64)
    Public Const eCentre As String = Chr(27) & Chr(97) & "1"
    Public Const eLeft As String = Chr(27) & Chr(97) & "0"
    Public Const eRight As String = Chr(27) & Chr(97) & "2"
    ''' <summary>
    ''' eDrawer2 begins with the same characters as eClear and then adds more; OpenDrawer sends
    ''' eDrawer, not this one.
    ''' </summary>
    Public Const eDrawer2 As String = Chr(27) & Chr(64) & Chr(27) & Chr(112) & Chr(0) & Chr(46) & Chr(125)
    Public Const eDrawer As String = Chr(27) & Chr(112) & Chr(0) & Chr(64)
    Public Const eCut As String = Chr(27) & Chr(105) & vbCrLf
    Public Const eSmlText As String = Chr(27) & Chr(33) & Chr(1)
    Public Const eNmlText As String = Chr(27) & Chr(33) & Chr(0)
    Public Const eBigText As String = Chr(27) & Chr(80)
    Public Const eInit As String = Chr(27) & Chr(33) & Chr(0) & Chr(13) & Chr(27) & Chr(99) & Chr(54) & Chr(1) & Chr(27) & Chr(82) & Chr(51) & vbCrLf
    Public Const eBigCharOn As String = Chr(27) & Chr(33) & Chr(56)
    Public Const eBigCharOff As String = Chr(27) & Chr(33) & Chr(0)
    Public Const eNormal As String = Chr(27) & Chr(33) & Chr(0)
    Public Const e12cpi As String = Chr(27) & Chr(33) & Chr(0)
    Public Const eBold As String = Chr(27) & Chr(33) & Chr(8)
    Public Const eDblStrk As String = Chr(27) & Chr(33) & Chr(16)
    Public Const eDblWdth As String = Chr(27) & Chr(33) & Chr(32)
    Public Const eItalic As String = Chr(27) & Chr(33) & Chr(64)
    Public Const eUnderline As String = Chr(27) & Chr(33) & Chr(28)
    Public Const eDraft As String = Chr(27) & Chr(33) & Chr(4)

    ''' <summary>
    ''' One helper instance shared by StartPrint, EndPrint and OpenDrawer; Print_To_Printer and
    ''' OpenDrawer read its PrinterIsOpen state right after opening to decide whether to send
    ''' anything.
    ''' </summary>
    Dim prn As New RawPrinterHelper


    ''' <summary>
    ''' On load, the form's height is capped so it fits inside the MDI parent's client area, and its
    ''' background colour is matched to the saved style.
    ''' </summary>
    Private Sub Aktivasi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Usable height is the parent height minus the ribbon, the status strip and a 30-pixel
        ' margin. With a 900 px parent, a 150 px ribbon and a 22 px strip the limit is 698, so a
        ' 750 px form shrinks to 698 and keeps its width; a shorter form is left alone.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' My.Settings.Style sets both the style manager and the colour below. Values 0 to 9 each
        ' pick a colour (4 and 7 both give WhiteSmoke); any other value leaves the designer's back
        ' colour.
        StyleManager.ManagerStyle = My.Settings.Style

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
    End Sub

    ''' <summary>
    ''' Row 1 line amount: denomination text times count, written into txtD2_1. Rows 2 to 9 use
    ''' identical handlers on their own boxes.
    ''' </summary>
    Private Sub txtD1_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_1.TextChanged
        Try
            ' An empty count shows 0 rather than leaving the amount blank, so the total still adds
            ' up.
            If txtD1_1.Text = "" Then
                txtD2_1.Text = 0
            Else
                ' Dots are stripped from the denomination text before it is converted, so a label
                ' such as 100.000 reads as 100000. With a count of 3 the product is 300000, shown
                ' with the current culture's group separator. Writing txtD2_1 fires its
                ' TextChanged, which recomputes the grand total.
                txtD2_1.Text = Format(CDbl(txtD0_1.Text.Replace(".", "")) * CDbl(txtD1_1.Text), "###,##0")
            End If
        Catch ex As Exception
            ' Any conversion failure, such as letters in the count, sets the line amount to 0
            ' instead of raising an error, so the total simply omits that row.
            txtD2_1.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Row 2 follows the same multiply-and-format rule, reading txtD0_2 and txtD1_2 and writing
    ''' txtD2_2.
    ''' </summary>
    Private Sub txtD1_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_2.TextChanged
        Try
            If txtD1_2.Text = "" Then
                txtD2_2.Text = 0
            Else
                txtD2_2.Text = Format(CDbl(txtD0_2.Text.Replace(".", "")) * CDbl(txtD1_2.Text), "###,##0")
            End If
        Catch ex As Exception
            txtD2_2.Text = 0
        End Try
    End Sub

    Private Sub txtD1_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_3.TextChanged
        Try
            If txtD1_3.Text = "" Then
                txtD2_3.Text = 0
            Else
                txtD2_3.Text = Format(CDbl(txtD0_3.Text.Replace(".", "")) * CDbl(txtD1_3.Text), "###,##0")
            End If
        Catch ex As Exception
            txtD2_3.Text = 0
        End Try
    End Sub

    Private Sub txtD1_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_4.TextChanged
        Try
            If txtD1_4.Text = "" Then
                txtD2_4.Text = 0
            Else
                txtD2_4.Text = Format(CDbl(txtD0_4.Text.Replace(".", "")) * CDbl(txtD1_4.Text), "###,##0")
            End If
        Catch ex As Exception
            txtD2_4.Text = 0
        End Try
    End Sub

    Private Sub txtD1_5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_5.TextChanged
        Try
            If txtD1_5.Text = "" Then
                txtD2_5.Text = 0
            Else
                txtD2_5.Text = Format(CDbl(txtD0_5.Text.Replace(".", "")) * CDbl(txtD1_5.Text), "###,##0")
            End If
        Catch ex As Exception
            txtD2_5.Text = 0
        End Try
    End Sub

    Private Sub txtD1_6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_6.TextChanged
        Try
            If txtD1_6.Text = "" Then
                txtD2_6.Text = 0
            Else
                txtD2_6.Text = Format(CDbl(txtD0_6.Text.Replace(".", "")) * CDbl(txtD1_6.Text), "###,##0")
            End If
        Catch ex As Exception
            txtD2_6.Text = 0
        End Try
    End Sub

    Private Sub txtD1_7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_7.TextChanged
        Try
            If txtD1_7.Text = "" Then
                txtD2_7.Text = 0
            Else
                txtD2_7.Text = Format(CDbl(txtD0_7.Text.Replace(".", "")) * CDbl(txtD1_7.Text), "###,##0")
            End If
        Catch ex As Exception
            txtD2_7.Text = 0
        End Try
    End Sub

    Private Sub txtD1_8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_8.TextChanged
        Try
            If txtD1_8.Text = "" Then
                txtD2_8.Text = 0
            Else
                txtD2_8.Text = Format(CDbl(txtD0_8.Text.Replace(".", "")) * CDbl(txtD1_8.Text), "###,##0")
            End If
        Catch ex As Exception
            txtD2_8.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Row 9 is the last row counted; its amount in txtD2_9 is the last term in every total
    ''' handler.
    ''' </summary>
    Private Sub txtD1_9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_9.TextChanged
        Try
            If txtD1_9.Text = "" Then
                txtD2_9.Text = 0
            Else
                txtD2_9.Text = Format(CDbl(txtD0_9.Text.Replace(".", "")) * CDbl(txtD1_9.Text), "###,##0")
            End If
        Catch ex As Exception
            txtD2_9.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the grand total whenever line amount 1 changes. The eight handlers that follow
    ''' have the same body, so any change to the totalling has to be made in all nine.
    ''' </summary>
    Private Sub txtD2_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_1.TextChanged
        Try
            ' Blank amounts are set to 0 so Convert.ToDecimal does not throw on an empty string.
            ' Each such assignment fires that box's own TextChanged, which runs this same
            ' totalling again; it stops because the box is no longer empty on the nested pass.
            If txtD2_1.Text = "" Then
                txtD2_1.Text = 0
            End If
            If txtD2_2.Text = "" Then
                txtD2_2.Text = 0
            End If
            If txtD2_3.Text = "" Then
                txtD2_3.Text = 0
            End If
            If txtD2_4.Text = "" Then
                txtD2_4.Text = 0
            End If
            If txtD2_5.Text = "" Then
                txtD2_5.Text = 0
            End If
            If txtD2_6.Text = "" Then
                txtD2_6.Text = 0
            End If
            If txtD2_7.Text = "" Then
                txtD2_7.Text = 0
            End If
            If txtD2_8.Text = "" Then
                txtD2_8.Text = 0
            End If
            If txtD2_9.Text = "" Then
                txtD2_9.Text = 0
            End If
            ' Convert.ToDecimal parses with the current culture and accepts its group separators,
            ' so formatted amounts add back correctly. The raw sum is first stored as plain text
            ' and then re-read by CDec on the next line.
            txtD2_11.Text = Convert.ToDecimal(txtD2_1.Text) + Convert.ToDecimal(txtD2_2.Text) + Convert.ToDecimal(txtD2_3.Text) + Convert.ToDecimal(txtD2_4.Text) + Convert.ToDecimal(txtD2_5.Text) + Convert.ToDecimal(txtD2_6.Text) + Convert.ToDecimal(txtD2_7.Text) + Convert.ToDecimal(txtD2_8.Text) + Convert.ToDecimal(txtD2_9.Text)
            ' The stored total is reformatted with group separators. SendSalesUser and
            ' btnSetModal_Click later parse this formatted text back into a number.
            txtD2_11.Text = Format(CDec(txtD2_11.Text), "###,##0")
        Catch ex As Exception
            ' If any amount cannot be parsed, the whole total shows 0 rather than a partial sum.
            txtD2_11.Text = 0
        End Try

    End Sub

    ''' <summary>
    ''' Same totalling as txtD2_1_TextChanged, triggered by line amount 2.
    ''' </summary>
    Private Sub txtD2_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_2.TextChanged
        Try
            If txtD2_1.Text = "" Then
                txtD2_1.Text = 0
            End If
            If txtD2_2.Text = "" Then
                txtD2_2.Text = 0
            End If
            If txtD2_3.Text = "" Then
                txtD2_3.Text = 0
            End If
            If txtD2_4.Text = "" Then
                txtD2_4.Text = 0
            End If
            If txtD2_5.Text = "" Then
                txtD2_5.Text = 0
            End If
            If txtD2_6.Text = "" Then
                txtD2_6.Text = 0
            End If
            If txtD2_7.Text = "" Then
                txtD2_7.Text = 0
            End If
            If txtD2_8.Text = "" Then
                txtD2_8.Text = 0
            End If
            If txtD2_9.Text = "" Then
                txtD2_9.Text = 0
            End If
            txtD2_11.Text = Convert.ToDecimal(txtD2_1.Text) + Convert.ToDecimal(txtD2_2.Text) + Convert.ToDecimal(txtD2_3.Text) + Convert.ToDecimal(txtD2_4.Text) + Convert.ToDecimal(txtD2_5.Text) + Convert.ToDecimal(txtD2_6.Text) + Convert.ToDecimal(txtD2_7.Text) + Convert.ToDecimal(txtD2_8.Text) + Convert.ToDecimal(txtD2_9.Text)
            txtD2_11.Text = Format(CDec(txtD2_11.Text), "###,##0")
        Catch ex As Exception
            txtD2_11.Text = 0
        End Try

    End Sub

    Private Sub txtD2_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_3.TextChanged

        Try
            If txtD2_1.Text = "" Then
                txtD2_1.Text = 0
            End If
            If txtD2_2.Text = "" Then
                txtD2_2.Text = 0
            End If
            If txtD2_3.Text = "" Then
                txtD2_3.Text = 0
            End If
            If txtD2_4.Text = "" Then
                txtD2_4.Text = 0
            End If
            If txtD2_5.Text = "" Then
                txtD2_5.Text = 0
            End If
            If txtD2_6.Text = "" Then
                txtD2_6.Text = 0
            End If
            If txtD2_7.Text = "" Then
                txtD2_7.Text = 0
            End If
            If txtD2_8.Text = "" Then
                txtD2_8.Text = 0
            End If
            If txtD2_9.Text = "" Then
                txtD2_9.Text = 0
            End If
            txtD2_11.Text = Convert.ToDecimal(txtD2_1.Text) + Convert.ToDecimal(txtD2_2.Text) + Convert.ToDecimal(txtD2_3.Text) + Convert.ToDecimal(txtD2_4.Text) + Convert.ToDecimal(txtD2_5.Text) + Convert.ToDecimal(txtD2_6.Text) + Convert.ToDecimal(txtD2_7.Text) + Convert.ToDecimal(txtD2_8.Text) + Convert.ToDecimal(txtD2_9.Text)
            txtD2_11.Text = Format(CDec(txtD2_11.Text), "###,##0")
        Catch ex As Exception
            txtD2_11.Text = 0
        End Try

    End Sub

    Private Sub txtD2_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_4.TextChanged
        Try
            If txtD2_1.Text = "" Then
                txtD2_1.Text = 0
            End If
            If txtD2_2.Text = "" Then
                txtD2_2.Text = 0
            End If
            If txtD2_3.Text = "" Then
                txtD2_3.Text = 0
            End If
            If txtD2_4.Text = "" Then
                txtD2_4.Text = 0
            End If
            If txtD2_5.Text = "" Then
                txtD2_5.Text = 0
            End If
            If txtD2_6.Text = "" Then
                txtD2_6.Text = 0
            End If
            If txtD2_7.Text = "" Then
                txtD2_7.Text = 0
            End If
            If txtD2_8.Text = "" Then
                txtD2_8.Text = 0
            End If
            If txtD2_9.Text = "" Then
                txtD2_9.Text = 0
            End If
            txtD2_11.Text = Convert.ToDecimal(txtD2_1.Text) + Convert.ToDecimal(txtD2_2.Text) + Convert.ToDecimal(txtD2_3.Text) + Convert.ToDecimal(txtD2_4.Text) + Convert.ToDecimal(txtD2_5.Text) + Convert.ToDecimal(txtD2_6.Text) + Convert.ToDecimal(txtD2_7.Text) + Convert.ToDecimal(txtD2_8.Text) + Convert.ToDecimal(txtD2_9.Text)
            txtD2_11.Text = Format(CDec(txtD2_11.Text), "###,##0")
        Catch ex As Exception
            txtD2_11.Text = 0
        End Try
    End Sub

    Private Sub txtD2_5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_5.TextChanged
        Try
            If txtD2_1.Text = "" Then
                txtD2_1.Text = 0
            End If
            If txtD2_2.Text = "" Then
                txtD2_2.Text = 0
            End If
            If txtD2_3.Text = "" Then
                txtD2_3.Text = 0
            End If
            If txtD2_4.Text = "" Then
                txtD2_4.Text = 0
            End If
            If txtD2_5.Text = "" Then
                txtD2_5.Text = 0
            End If
            If txtD2_6.Text = "" Then
                txtD2_6.Text = 0
            End If
            If txtD2_7.Text = "" Then
                txtD2_7.Text = 0
            End If
            If txtD2_8.Text = "" Then
                txtD2_8.Text = 0
            End If
            If txtD2_9.Text = "" Then
                txtD2_9.Text = 0
            End If
            txtD2_11.Text = Convert.ToDecimal(txtD2_1.Text) + Convert.ToDecimal(txtD2_2.Text) + Convert.ToDecimal(txtD2_3.Text) + Convert.ToDecimal(txtD2_4.Text) + Convert.ToDecimal(txtD2_5.Text) + Convert.ToDecimal(txtD2_6.Text) + Convert.ToDecimal(txtD2_7.Text) + Convert.ToDecimal(txtD2_8.Text) + Convert.ToDecimal(txtD2_9.Text)
            txtD2_11.Text = Format(CDec(txtD2_11.Text), "###,##0")
        Catch ex As Exception
            txtD2_11.Text = 0
        End Try
    End Sub

    Private Sub txtD2_6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_6.TextChanged
        Try
            If txtD2_1.Text = "" Then
                txtD2_1.Text = 0
            End If
            If txtD2_2.Text = "" Then
                txtD2_2.Text = 0
            End If
            If txtD2_3.Text = "" Then
                txtD2_3.Text = 0
            End If
            If txtD2_4.Text = "" Then
                txtD2_4.Text = 0
            End If
            If txtD2_5.Text = "" Then
                txtD2_5.Text = 0
            End If
            If txtD2_6.Text = "" Then
                txtD2_6.Text = 0
            End If
            If txtD2_7.Text = "" Then
                txtD2_7.Text = 0
            End If
            If txtD2_8.Text = "" Then
                txtD2_8.Text = 0
            End If
            If txtD2_9.Text = "" Then
                txtD2_9.Text = 0
            End If
            txtD2_11.Text = Convert.ToDecimal(txtD2_1.Text) + Convert.ToDecimal(txtD2_2.Text) + Convert.ToDecimal(txtD2_3.Text) + Convert.ToDecimal(txtD2_4.Text) + Convert.ToDecimal(txtD2_5.Text) + Convert.ToDecimal(txtD2_6.Text) + Convert.ToDecimal(txtD2_7.Text) + Convert.ToDecimal(txtD2_8.Text) + Convert.ToDecimal(txtD2_9.Text)
            txtD2_11.Text = Format(CDec(txtD2_11.Text), "###,##0")
        Catch ex As Exception
            txtD2_11.Text = 0
        End Try
    End Sub

    Private Sub txtD2_7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_7.TextChanged
        Try
            If txtD2_1.Text = "" Then
                txtD2_1.Text = 0
            End If
            If txtD2_2.Text = "" Then
                txtD2_2.Text = 0
            End If
            If txtD2_3.Text = "" Then
                txtD2_3.Text = 0
            End If
            If txtD2_4.Text = "" Then
                txtD2_4.Text = 0
            End If
            If txtD2_5.Text = "" Then
                txtD2_5.Text = 0
            End If
            If txtD2_6.Text = "" Then
                txtD2_6.Text = 0
            End If
            If txtD2_7.Text = "" Then
                txtD2_7.Text = 0
            End If
            If txtD2_8.Text = "" Then
                txtD2_8.Text = 0
            End If
            If txtD2_9.Text = "" Then
                txtD2_9.Text = 0
            End If
            txtD2_11.Text = Convert.ToDecimal(txtD2_1.Text) + Convert.ToDecimal(txtD2_2.Text) + Convert.ToDecimal(txtD2_3.Text) + Convert.ToDecimal(txtD2_4.Text) + Convert.ToDecimal(txtD2_5.Text) + Convert.ToDecimal(txtD2_6.Text) + Convert.ToDecimal(txtD2_7.Text) + Convert.ToDecimal(txtD2_8.Text) + Convert.ToDecimal(txtD2_9.Text)
            txtD2_11.Text = Format(CDec(txtD2_11.Text), "###,##0")
        Catch ex As Exception
            txtD2_11.Text = 0
        End Try
    End Sub

    Private Sub txtD2_8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_8.TextChanged
        Try
            If txtD2_1.Text = "" Then
                txtD2_1.Text = 0
            End If
            If txtD2_2.Text = "" Then
                txtD2_2.Text = 0
            End If
            If txtD2_3.Text = "" Then
                txtD2_3.Text = 0
            End If
            If txtD2_4.Text = "" Then
                txtD2_4.Text = 0
            End If
            If txtD2_5.Text = "" Then
                txtD2_5.Text = 0
            End If
            If txtD2_6.Text = "" Then
                txtD2_6.Text = 0
            End If
            If txtD2_7.Text = "" Then
                txtD2_7.Text = 0
            End If
            If txtD2_8.Text = "" Then
                txtD2_8.Text = 0
            End If
            If txtD2_9.Text = "" Then
                txtD2_9.Text = 0
            End If
            txtD2_11.Text = Convert.ToDecimal(txtD2_1.Text) + Convert.ToDecimal(txtD2_2.Text) + Convert.ToDecimal(txtD2_3.Text) + Convert.ToDecimal(txtD2_4.Text) + Convert.ToDecimal(txtD2_5.Text) + Convert.ToDecimal(txtD2_6.Text) + Convert.ToDecimal(txtD2_7.Text) + Convert.ToDecimal(txtD2_8.Text) + Convert.ToDecimal(txtD2_9.Text)
            txtD2_11.Text = Format(CDec(txtD2_11.Text), "###,##0")
        Catch ex As Exception
            txtD2_11.Text = 0
        End Try
    End Sub

    Private Sub txtD2_9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_9.TextChanged
        Try
            If txtD2_1.Text = "" Then
                txtD2_1.Text = 0
            End If
            If txtD2_2.Text = "" Then
                txtD2_2.Text = 0
            End If
            If txtD2_3.Text = "" Then
                txtD2_3.Text = 0
            End If
            If txtD2_4.Text = "" Then
                txtD2_4.Text = 0
            End If
            If txtD2_5.Text = "" Then
                txtD2_5.Text = 0
            End If
            If txtD2_6.Text = "" Then
                txtD2_6.Text = 0
            End If
            If txtD2_7.Text = "" Then
                txtD2_7.Text = 0
            End If
            If txtD2_8.Text = "" Then
                txtD2_8.Text = 0
            End If
            If txtD2_9.Text = "" Then
                txtD2_9.Text = 0
            End If
            txtD2_11.Text = Convert.ToDecimal(txtD2_1.Text) + Convert.ToDecimal(txtD2_2.Text) + Convert.ToDecimal(txtD2_3.Text) + Convert.ToDecimal(txtD2_4.Text) + Convert.ToDecimal(txtD2_5.Text) + Convert.ToDecimal(txtD2_6.Text) + Convert.ToDecimal(txtD2_7.Text) + Convert.ToDecimal(txtD2_8.Text) + Convert.ToDecimal(txtD2_9.Text)
            txtD2_11.Text = Format(CDec(txtD2_11.Text), "###,##0")
        Catch ex As Exception
            txtD2_11.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in a count box moves focus to the next row's count, so the cashier can type
    ''' all nine counts without the mouse.
    ''' </summary>
    Private Sub txtD1_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtD1_2.Select()
        End If
    End Sub

    Private Sub txtD1_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_2.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtD1_3.Select()
        End If
    End Sub

    Private Sub txtD1_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_3.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtD1_4.Select()
        End If
    End Sub

    Private Sub txtD1_4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_4.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtD1_5.Select()
        End If
    End Sub

    Private Sub txtD1_5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_5.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtD1_6.Select()
        End If
    End Sub

    Private Sub txtD1_6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_6.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtD1_7.Select()
        End If
    End Sub

    Private Sub txtD1_7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_7.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtD1_8.Select()
        End If
    End Sub

    Private Sub txtD1_8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_8.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtD1_9.Select()
        End If
    End Sub

    ''' <summary>
    ''' The last count passes focus to the print button, so one more Enter press can print the slip.
    ''' </summary>
    Private Sub txtD1_9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_9.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnPrint.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The print button only starts Print_To_Printer; all checks and follow-up work happen there.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Print_To_Printer()
    End Sub


    ''' <summary>
    ''' Opens the printer named in My.Settings.Printer_POS through the shared helper. Callers must
    ''' check prn.PrinterIsOpen afterwards, because a failed open is not reported here.
    ''' </summary>
    Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_POS)
    End Sub

    ''' <summary>
    ''' Writes the slip heading: a bold centred title, a double rule, the logged-in user's ID and
    ''' name, the current time, and a single rule. It must run before Print_Body so the heading
    ''' appears above the denomination lines.
    ''' </summary>
    Sub PrintHeader()
        Print(eNormal & eCentre & eBold & "PERHITUNGAN KAS KASIR")
        PrintDashesDouble()
        Print(eNormal & eLeft & "ID Kasir : " + GlobalVariable.User_ID)


        Print(eNormal & eLeft & "Nama     : " + GlobalVariable.User_Name)


        ' Now.ToString uses the current culture's default date and time pattern, so the printed
        ' timestamp format follows the machine's regional settings.
        Print(eNormal & eLeft & "Tanggal  : " + Now.ToString)
        PrintDashes()
    End Sub


    ''' <summary>
    ''' Prints the nine rows from the text the form currently shows, not from recalculated values,
    ''' then the total, blank feed lines and an optional cut.
    ''' </summary>
    Sub Print_Body()
        ' Each line pads the quantity to 4 characters and the amount to 15 so the columns line up
        ' on the slip. Space needs a count of zero or more, so a quantity longer than 4 characters
        ' or an amount longer than 15 raises an ArgumentException here. Print_To_Printer
        ' catches it and still closes the printer.
        Print(eNormal & eLeft & txtD0_1.Text.ToString & " X " & Space(4 - txtD1_1.Text.Length) & txtD1_1.Text.ToString & " = " & Space(15 - txtD2_1.Text.Length) & txtD2_1.Text.ToString)
        ' Leading spaces before the denomination differ by row: none on row 1, one on rows 2 to 4,
        ' two on rows 5 to 7 and four on rows 8 and 9. Only these fixed spaces place the
        ' denomination column; its text length is not measured.
        Print(eNormal & eLeft & " " & txtD0_2.Text.ToString & " X " & Space(4 - txtD1_2.Text.Length) & txtD1_2.Text.ToString & " = " & Space(15 - txtD2_2.Text.Length) & txtD2_2.Text.ToString)
        Print(eNormal & eLeft & " " & txtD0_3.Text.ToString & " X " & Space(4 - txtD1_3.Text.Length) & txtD1_3.Text.ToString & " = " & Space(15 - txtD2_3.Text.Length) & txtD2_3.Text.ToString)
        Print(eNormal & eLeft & " " & txtD0_4.Text.ToString & " X " & Space(4 - txtD1_4.Text.Length) & txtD1_4.Text.ToString & " = " & Space(15 - txtD2_4.Text.Length) & txtD2_4.Text.ToString)
        Print(eNormal & eLeft & "  " & txtD0_5.Text.ToString & " X " & Space(4 - txtD1_5.Text.Length) & txtD1_5.Text.ToString & " = " & Space(15 - txtD2_5.Text.Length) & txtD2_5.Text.ToString)
        Print(eNormal & eLeft & "  " & txtD0_6.Text.ToString & " X " & Space(4 - txtD1_6.Text.Length) & txtD1_6.Text.ToString & " = " & Space(15 - txtD2_6.Text.Length) & txtD2_6.Text.ToString)
        Print(eNormal & eLeft & "  " & txtD0_7.Text.ToString & " X " & Space(4 - txtD1_7.Text.Length) & txtD1_7.Text.ToString & " = " & Space(15 - txtD2_7.Text.Length) & txtD2_7.Text.ToString)
        Print(eNormal & eLeft & "    " & txtD0_8.Text.ToString & " X " & Space(4 - txtD1_8.Text.Length) & txtD1_8.Text.ToString & " = " & Space(15 - txtD2_8.Text.Length) & txtD2_8.Text.ToString)
        Print(eNormal & eLeft & "    " & txtD0_9.Text.ToString & " X " & Space(4 - txtD1_9.Text.Length) & txtD1_9.Text.ToString & " = " & Space(15 - txtD2_9.Text.Length) & txtD2_9.Text.ToString)
        PrintDashes()
        ' The total line uses txtD2_11 exactly as displayed, including its group separators, and
        ' is sent with the right-alignment string.
        Print(eNormal & eRight & "TOTAL : " & txtD2_11.Text.ToString)

        Print(eNormal & vbCrLf & vbCrLf & vbCrLf & vbCrLf) 'sending blank lines, in effect
        If My.Settings.Autocut Then Print(vbLf & vbLf & eCut) 'Cuts the paper
    End Sub

    ''' <summary>
    ''' Each call appends a line feed and hands the string to the helper together with the printer
    ''' name from settings. The helper's PrinterIsOpen state is not checked here, so callers must
    ''' make sure the printer was opened first.
    ''' </summary>
    Sub Print(ByVal Line As String) 'ADD a string to printer
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line & vbLf)
    End Sub

    Sub PrintDashes() 'Print dashed lines
        ' The rule is one dash padded to My.Settings.CPL_Small characters, so it spans the
        ' configured line width. A setting of 1 or 0 still prints a single dash, and a negative
        ' value makes PadRight throw.
        Print(Chr(27) & Chr(33) & Chr(16) & eLeft & eBigCharOff & "-".PadRight(My.Settings.CPL_Small, "-"))
    End Sub

    Sub PrintDashesDouble() 'Print dashed lines
        ' Same as PrintDashes but drawn with equals signs; PrintHeader uses it under the title.
        Print(Chr(27) & Chr(33) & Chr(16) & eLeft & eBigCharOff & "=".PadRight(My.Settings.CPL_Small, "="))
    End Sub

    ''' <summary>
    ''' Closes the helper opened by StartPrint or OpenDrawer; Print_To_Printer calls it in a Finally
    ''' block so it runs on both success and error.
    ''' </summary>
    Sub EndPrint()
        prn.ClosePrint()
    End Sub


    ''' <summary>
    ''' Opens the printer, sends only the drawer string, and closes again. Nothing is sent and no
    ''' message is shown if the printer cannot be opened.
    ''' </summary>
    Public Sub OpenDrawer()
        'The cash drawer is usually connected to the printer and so must be opened via the printer
        prn.OpenPrint(My.Settings.Printer_POS)
        If prn.PrinterIsOpen Then
            Print(eDrawer)
            EndPrint()
        End If
    End Sub

    ''' <summary>
    ''' Prints the count slip and, only if printing raised no exception, reports the total through
    ''' SendSalesUser.
    ''' </summary>
    Public Sub Print_To_Printer()
        StartPrint()
        If prn.PrinterIsOpen Then
            Try
                PrintHeader()
                Print_Body()
            Catch ex As Exception
                ' On an error the exception goes to the global handler and Exit Sub skips
                ' SendSalesUser. The Finally block still runs first, so the printer is closed
                ' either way.
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            Finally
                EndPrint()
            End Try
            ' Runs after the Try block has closed the printer, so the sales form's work never
            ' overlaps an open print job.
            SendSalesUser()
        Else
            ' When the printer cannot be opened, nothing is printed and nothing is sent to the
            ' sales form; the cashier sees a critical message naming the configured printer.
            MsgBox("Printer " + My.Settings.Printer_POS + " Tidak dapat diakses", MsgBoxStyle.Critical)
        End If
    End Sub


    ''' <summary>
    ''' Hands the counted total to the R_Sales_User form and drives that form through its buttons,
    ''' so the same send logic runs as if a user had clicked them.
    ''' </summary>
    Private Sub SendSalesUser()

        ' Setting a blank total to 0 makes the conversion below yield zero instead of throwing.
        ' Any other text that cannot be parsed still throws, and Print_To_Printer does not catch
        ' errors raised here.
        If txtD2_11.Text.ToString = "" Then
            txtD2_11.Text = 0
        End If

        ' The total is parsed as Decimal first, which accepts the group separators in the
        ' formatted text, and is then widened to Double for PerhitunganKas. It is set before the
        ' form is shown so its handlers can already read it.
        R_Sales_User.PerhitunganKas = Convert.ToDouble(Convert.ToDecimal(txtD2_11.Text.ToString))

        ' The steps run in a fixed order: the form is shown as a minimised MDI child, refreshed,
        ' given the current user ID, checked with CEK_USER, and sent. PerformClick runs each
        ' button's handler straight away, so each step finishes before the next starts, and the
        ' form is closed at the end.
        With R_Sales_User
            .Hidden = True
            .MdiParent = MDI_Parent
            .Show()
            .WindowState = FormWindowState.Minimized
            .btnRefresh.PerformClick()
            .txtKodeUser.Text = GlobalVariable.User_ID
            .CEK_USER()
            .btnSend.PerformClick()
            ' The hour string from "HH" runs from 00 to 23 and is converted to an Integer, so 09
            ' becomes 9.
            Dim jam As Integer = Date.Now.ToString("HH")
            ' The send-all step runs once the current hour reaches the configured closing hour.
            ' With JamTutup 21, a print at 21:05 gives 21 <= 21 and sends all; a print at 20:59
            ' gives 20 and does not.
            If My.Settings.JamTutup <= jam Then
                .btnSendAll.PerformClick()
            End If
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Saves the counted total as the logged-in user's Modal in Sales_User, then queues the same
    ''' row for upload.
    ''' </summary>
    Private Sub btnSetModal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetModal.Click
        Try
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = "UPDATE Sales_User SET Modal=@Modal WHERE User_ID=@User_ID"
                ' The total is parsed while the parameters are being built, so an empty or
                ' non-numeric total throws before any SQL runs, and the catch below reports it.
                .Parameters.AddWithValue("@Modal", Convert.ToDecimal(txtD2_11.Text))
                .Parameters.AddWithValue("@User_ID", GlobalVariable.User_ID)
                ' The current method's name, found by reflection, is passed along with the
                ' command; the two True flags are passed unchanged.
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            ' Runs only if the update call returned without throwing, and passes "Insert" even
            ' though the statement above was an UPDATE. The success message is shown only after
            ' both steps complete.
            Uploader_INS("Sales_User", "User_ID", GlobalVariable.User_ID, "Insert", "", "")
            MsgBox("Sukses SET Modal", MsgBoxStyle.Information)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
End Class
