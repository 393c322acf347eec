' Declares the form's state fields, builds the designer controls in the constructor, and frees the
' designer components before the base form disposes.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports System.Data
Imports System.Data.Sql
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Sales_Faktur
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Jasa As Boolean = False
    ''' <summary>
    ''' Created with the form, so it starts empty rather than Nothing.
    ''' </summary>
    Private dtJualDetailTempF As New DataTable
    Dim Limited As Boolean = False
    Private EditedKode As String = ""
    Dim H As Double = 0
    Private IsMultiBarcode As Boolean = False

    Private Qty_Lost_Focus As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base form is disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
