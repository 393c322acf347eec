' Stand-in for SAP Crystal Reports for .NET, CrystalDecisions.Windows.Forms.CrystalReportViewer.
' It does not render layouts: it shows the report's name, parameter values and selection formula
' as text (ReportDocument.ToText). PrintReport prints that text through the report; ExportReport
' saves it to a file the user picks.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Control

        Private ReadOnly view As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False}
        Private source As Object

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property DisplayStatusBar As Boolean
        Public Property DisplayToolbar As Boolean
        Public Property ShowRefreshButton As Boolean
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Property BorderStyle As BorderStyle

        Public Sub New()
            Controls.Add(view)
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            view.Bounds = ClientRectangle
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                RefreshReport()
            End Set
        End Property

        Public Sub RefreshReport()
            Dim rpt = TryCast(source, ReportDocument)
            view.Text = If(rpt IsNot Nothing, rpt.ToText(), Convert.ToString(source)).Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf)
        End Sub

        Public Sub PrintReport()
            Dim rpt = TryCast(source, ReportDocument)
            If rpt IsNot Nothing Then rpt.PrintToPrinter(1, False, 0, 0)
        End Sub

        Public Sub ExportReport()
            Using dlg As New SaveFileDialog With {.Filter = "Text (*.txt)|*.txt", .FileName = "Report.txt"}
                If dlg.ShowDialog() = DialogResult.OK Then System.IO.File.WriteAllText(dlg.FileName, view.Text)
            End Using
        End Sub
    End Class

End Namespace
