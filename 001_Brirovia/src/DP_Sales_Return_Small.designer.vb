<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DP_Sales_Return_Small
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
        Me.bnPrint = New System.Windows.Forms.Button()
        Me.bnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'bnPrint
        '
        Me.bnPrint.Location = New System.Drawing.Point(0, 0)
        Me.bnPrint.Name = "bnPrint"
        Me.bnPrint.Size = New System.Drawing.Size(124, 23)
        Me.bnPrint.TabIndex = 0
        Me.bnPrint.Text = "Print"
        Me.bnPrint.UseVisualStyleBackColor = True
        '
        'bnExit
        '
        Me.bnExit.Location = New System.Drawing.Point(0, 29)
        Me.bnExit.Name = "bnExit"
        Me.bnExit.Size = New System.Drawing.Size(124, 23)
        Me.bnExit.TabIndex = 1
        Me.bnExit.Text = "Exit"
        Me.bnExit.UseVisualStyleBackColor = True
        '
        'Direct_Print
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(124, 58)
        Me.ControlBox = False
        Me.Controls.Add(Me.bnExit)
        Me.Controls.Add(Me.bnPrint)
        Me.Name = "Direct_Print"
        Me.Text = "Direct Print"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bnPrint As System.Windows.Forms.Button
    Friend WithEvents bnExit As System.Windows.Forms.Button
End Class
