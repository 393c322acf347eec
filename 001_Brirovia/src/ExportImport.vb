' Designer-generated half of an Office 2007-styled form, holding its background worker, save
' dialog, button and private state fields, and releasing the designer's component container when
' the form is disposed.
Imports DevComponents.DotNetBar
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExportImport
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BackgroundImport As System.ComponentModel.BackgroundWorker
    Friend WithEvents ExportFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnDatabaseEngine As DevComponents.DotNetBar.ButtonX

    Private ExcelPath As String
    Private dt As New DataTable
    Private cmdUpdate As New SqlClient.SqlCommand
    Private strSQL As String
    Private cmdSqlite As New SqlClient.SqlCommand
    Private Proses As String
    Private PBVal As Integer
    Private PBMax As Integer
    Private dsExported As New DataSet

    ''' <summary>
    ''' Runs the designer setup first, so the controls exist before any other member uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, and skipped when no
            ' container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
