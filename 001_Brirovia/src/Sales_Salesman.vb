''' <summary>
''' A dialog for choosing a salesman for the Sales form. On load it limits its height to the MDI
''' parent's space between the ribbon and the status strip, less 30 pixels. It applies the saved
''' style and fills the combo box from the Salesman table, with a blank first entry, then preselects
''' PreText. Save copies the combo text to Sales.cboSalesman and closes, while Escape closes without
''' copying.
''' </summary>
Public Class Sales_Salesman
    Public PreText As String

    Private Sub Barang_Komisi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' The style setting also sets the back colour below: values 0 to 9 each have one, and any
        ' other value keeps the current colour.
        StyleManager.ManagerStyle = My.Settings.Style
        'SET BACKCOLOR ACCORDING TO SETTING
        If My.Settings.Style = 0 Then BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then BackColor = Color.White

        SELECT_Salesman()
    End Sub

    Public Sub SELECT_Salesman()
        With cboSalesman
            .Items.Clear()
            .Items.Add("")
        End With

        Dim DT As New DataTable
        Fungsi.DTCreate("Select * From Salesman", DT)
        For Each row As DataRow In DT.Rows
            cboSalesman.Items.Add(row.Item("Salesman"))
        Next

        ' PreText must be set before the form loads, because Load calls this method.
        cboSalesman.Text = PreText
        cboSalesman.Select()
    End Sub

    Private Sub cboSalesman_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSalesman.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same code as clicking Save.
            btnSave.PerformClick()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Sales.cboSalesman.Text = cboSalesman.Text
        Me.Close()
    End Sub
End Class
