<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _CustomSQL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSQL = New System.Windows.Forms.Button()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.PB2 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'btnSQL
        '
        Me.btnSQL.Location = New System.Drawing.Point(0, 0)
        Me.btnSQL.Name = "btnSQL"
        Me.btnSQL.Size = New System.Drawing.Size(280, 122)
        Me.btnSQL.TabIndex = 0
        Me.btnSQL.Text = "SQL Command"
        Me.btnSQL.UseVisualStyleBackColor = True
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(0, 137)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(280, 23)
        Me.PB.TabIndex = 1
        '
        'PB2
        '
        Me.PB2.Location = New System.Drawing.Point(0, 166)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(280, 23)
        Me.PB2.TabIndex = 2
        '
        '_CustomSQL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 194)
        Me.Controls.Add(Me.PB2)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.btnSQL)
        Me.Name = "Z_CustomSQL"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSQL As Button
    Friend WithEvents PB As ProgressBar
    Friend WithEvents PB2 As ProgressBar
End Class
