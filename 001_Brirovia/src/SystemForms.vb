' Layout of the small system screens written in code (Users, Hak_AksesFrm, UbahPassword,
' AboutBox, Dialog_Updater, QueryRunner, Reset_Jurnal): a caption and its control on one row.
Module SystemForms
    Public Function AddRow(f As Control, caption As String, c As Control) As Control
        Dim y As Integer = 12 + 30 * (f.Controls.Count \ 2)
        f.Controls.Add(New Label With {.Text = caption, .Location = New Point(12, y + 3), .AutoSize = True})
        c.Location = New Point(130, y)
        c.Width = Math.Max(c.Width, 200)
        f.Controls.Add(c)
        Return c
    End Function

    Public Function AddButtons(f As Form, ParamArray buttons() As Button) As FlowLayoutPanel
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        p.Controls.AddRange(buttons)
        f.Controls.Add(p)
        Return p
    End Function
End Module
