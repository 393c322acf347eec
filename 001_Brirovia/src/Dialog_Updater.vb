''' <summary>
''' Asks whether to download a newer version: lblVersi names it, RTB shows the changelog; OK
''' starts Update_Downloader (MDI_Parent.CheckUpdateManual and the update worker).
''' </summary>
Public Class Dialog_Updater
    Inherits Form

    Friend lblVersi As New Label With {.Dock = DockStyle.Top, .Height = 30, .TextAlign = ContentAlignment.MiddleLeft}
    Friend RTB As New RichTextBox With {.Dock = DockStyle.Fill, .ReadOnly = True}
    Friend btnOK As New Button With {.Text = "Update", .DialogResult = DialogResult.OK}
    Friend btnCancel As New Button With {.Text = "Nanti", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Update" : ClientSize = New Size(420, 300) : StartPosition = FormStartPosition.CenterParent
        Controls.Add(RTB) : Controls.Add(lblVersi)
        AddButtons(Me, btnCancel, btnOK)
        AcceptButton = btnOK : CancelButton = btnCancel
    End Sub
End Class
