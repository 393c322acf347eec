' On load, the form limits its height to fit inside the main window and applies the saved visual
' style with a matching background colour. It then fills a text box with a report on each drive
' that the Scripting runtime's FileSystemObject lists.
Imports Scripting
Public Class Info

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form shrinks only when it is taller than the parent minus its ribbon, its status
        ' strip and a 30-pixel margin, and its width is kept. For example, a parent of 800 with a
        ' ribbon of 150 and a status strip of 22 caps the height at 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then _
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)

        StyleManager.ManagerStyle = My.Settings.Style

        ' Each style from 0 to 9 sets one background colour, and any other value keeps the
        ' designer colour.
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211) 'lightgray
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        Dim fs As New FileSystemObjectClass
        Dim d As Drive
        Dim sb As New System.Text.StringBuilder
        For Each d In fs.Drives
            sb.Append(d.DriveLetter).Append(":").Append(vbCrLf)
            sb.Append("  Type:            ").Append(d.DriveType.ToString).Append(vbCrLf)
            ' The detail properties are read only when a drive is ready.
            If d.IsReady Then
                sb.Append("  File System:     ").Append(d.FileSystem).Append(vbCrLf)
                sb.Append("  Free Space:      ").Append(d.FreeSpace).Append(vbCrLf)
                sb.Append("  Total Size:      ").Append(d.TotalSize).Append(vbCrLf)
                sb.Append("  Volume Name:     ").Append(d.VolumeName).Append(vbCrLf)
                sb.Append("  Serial Number:   ").Append(d.SerialNumber).Append(vbCrLf)
                sb.Append("--------------------").Append(vbCrLf)
            Else
                sb.Append("  Not ready").Append(vbCrLf)
                sb.Append("--------------------").Append(vbCrLf)
            End If
        Next
        Me.txtDrives.Text = sb.ToString
        ' This puts the caret at the start so the report does not appear selected.
        Me.txtDrives.Select(0, 0)

    End Sub


End Class
