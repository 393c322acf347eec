' Stand-in for SAP Crystal Reports for .NET, namespace CrystalDecisions.CrystalReports.Engine.
' A ReportDocument keeps the layout file name it is loaded with (the .rpt files themselves are not
' read), the parameter values, record selection formula, log-on and print options the program sets,
' and "prints" by writing that description as text to Spool\<printer>.txt under the program folder.
Imports System.Collections.Generic
Imports CrystalDecisions.Shared

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Implements IDisposable

        Public ReadOnly Property FileName As String = ""
        Public Property RecordSelectionFormula As String = ""
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property Subreports As New Subreports
        Public ReadOnly Property LogOnUserID As String = ""
        Public ReadOnly Property LogOnPassword As String = ""

        Public Sub Load(filename As String)
            Close()
            _FileName = filename
        End Sub

        Public Sub Close()
            _FileName = ""
            _RecordSelectionFormula = ""
            _DataDefinition = New DataDefinition
            _Database = New Database
            _Subreports = New Subreports
        End Sub

        Public Sub Refresh()
        End Sub

        Public Sub SetDatabaseLogon(user As String, password As String)
            _LogOnUserID = user
            _LogOnPassword = password
        End Sub

        ''' <summary>Writes the report's description nCopies times to the spool file of PrintOptions.PrinterName.</summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim printer As String = If(String.IsNullOrEmpty(PrintOptions.PrinterName), "Default", PrintOptions.PrinterName)
            For Each c As Char In System.IO.Path.GetInvalidFileNameChars()
                printer = printer.Replace(c, "_"c)
            Next
            Dim folder As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Spool")
            System.IO.Directory.CreateDirectory(folder)
            For i As Integer = 1 To Math.Max(nCopies, 1)
                System.IO.File.AppendAllText(System.IO.Path.Combine(folder, printer & ".txt"), ToText() & vbCrLf & vbFormFeed)
            Next
        End Sub

        ''' <summary>The report's name, its parameter values and its selection formula, one per line.</summary>
        Public Function ToText() As String
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("Report: " & FileName.Substring(FileName.Replace("/", "\").LastIndexOf("\"c) + 1))
            For Each p As ParameterFieldDefinition In DataDefinition.ParameterFields
                Dim vals As New List(Of String)
                For Each v As ParameterDiscreteValue In p.CurrentValues
                    vals.Add(Convert.ToString(v.Value))
                Next
                sb.AppendLine("  " & p.Name & " = " & String.Join(", ", vals))
            Next
            sb.AppendLine("Selection: " & RecordSelectionFormula)
            Return sb.ToString()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class Subreports
        Inherits List(Of ReportDocument)
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Table
        Public Property LogOnInfo As New TableLogOnInfo
        Public Sub ApplyLogOnInfo(info As TableLogOnInfo)
            LogOnInfo = info
        End Sub
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    ''' <summary>The report's parameters by name. Without the layout file, a name is defined when first asked for.</summary>
    Public Class ParameterFieldDefinitions
        Implements IEnumerable(Of ParameterFieldDefinition)

        Private ReadOnly fields As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(name As String) As ParameterFieldDefinition
            Get
                Dim f As ParameterFieldDefinition = fields.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then
                    f = New ParameterFieldDefinition(name)
                    fields.Add(f)
                End If
                Return f
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ParameterFieldDefinition) Implements IEnumerable(Of ParameterFieldDefinition).GetEnumerator
            Return fields.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return fields.GetEnumerator()
        End Function
    End Class

    Public Class ParameterFieldDefinition
        Private applied As New ParameterValues

        Public ReadOnly Property Name As String

        Public Sub New(name As String)
            _Name = name
        End Sub

        ''' <summary>A copy of the applied values; changes reach the report through ApplyCurrentValues.</summary>
        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Dim copy As New ParameterValues
                copy.AddRange(applied)
                Return copy
            End Get
        End Property

        Public Sub ApplyCurrentValues(values As ParameterValues)
            applied = New ParameterValues
            applied.AddRange(values)
        End Sub
    End Class

    Public Class PrintOptions
        Public Property PaperOrientation As PaperOrientation
        Public Property PaperSize As PaperSize
        Public Property PrinterName As String = ""
    End Class

End Namespace
