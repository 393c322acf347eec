Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Purchase
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

#Region " Updating Members "
    Private Updating As Boolean = False
#End Region
    Private MultiHarga As Boolean = False

End Class
