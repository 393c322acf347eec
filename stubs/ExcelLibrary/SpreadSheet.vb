' Stand-in for ExcelLibrary (ExcelLibrary.SpreadSheet: Workbook, Worksheet, Cell), with the members
' Fungsi.vb calls. Workbook.Save hands the work on to NPOI, which writes a real BIFF8 .xls (HSSF).
Imports System.Collections.Generic
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.Util

Namespace Global.ExcelLibrary.SpreadSheet

    Public Class Workbook
        Public ReadOnly Property Worksheets As New List(Of Worksheet)

        ''' <summary>Writes every worksheet to an .xls file; sheet names are made valid and unique as Excel requires.</summary>
        Public Sub Save(file As String)
            Dim wb As New HSSFWorkbook()
            Dim dateFormats As New Dictionary(Of String, HSSFCellStyle)
            For Each ws As Worksheet In Worksheets
                Dim name As String = WorkbookUtil.CreateSafeSheetName(ws.Name)
                Dim n As Integer = 1
                While wb.GetSheet(name) IsNot Nothing
                    n += 1
                    name = WorkbookUtil.CreateSafeSheetName(Left(ws.Name, 25) & " (" & n & ")")
                End While
                Dim sheet = wb.CreateSheet(name)
                For Each kv In ws.Cells.Items
                    Dim row = If(sheet.GetRow(kv.Key.Item1), sheet.CreateRow(kv.Key.Item1))
                    Dim c = row.CreateCell(kv.Key.Item2)
                    Dim v As Object = kv.Value.Value
                    If v Is Nothing OrElse IsDBNull(v) Then
                        Continue For
                    ElseIf TypeOf v Is DateTime Then
                        c.SetCellValue(CDate(v))
                    ElseIf TypeOf v Is Boolean Then
                        c.SetCellValue(CBool(v))
                    ElseIf TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse
                           TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal Then
                        c.SetCellValue(Convert.ToDouble(v))
                    Else
                        c.SetCellValue(Convert.ToString(v))
                    End If
                    Dim fmt As String = kv.Value.Format
                    If Not String.IsNullOrEmpty(fmt) Then
                        If Not dateFormats.ContainsKey(fmt) Then
                            dateFormats(fmt) = CType(wb.CreateCellStyle(), HSSFCellStyle)
                            dateFormats(fmt).DataFormat = wb.CreateDataFormat().GetFormat(fmt)
                        End If
                        c.CellStyle = dateFormats(fmt)
                    End If
                Next
            Next
            Using fs As New System.IO.FileStream(file, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                wb.Write(fs)
            End Using
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Property Name As String
        Public ReadOnly Property Cells As New CellCollection

        Public Sub New(name As String)
            _Name = name
        End Sub
    End Class

    Public Class CellCollection
        Friend ReadOnly Items As New SortedDictionary(Of Tuple(Of Integer, Integer), Cell)

        Default Public Property Item(row As Integer, column As Integer) As Cell
            Get
                Dim c As Cell = Nothing
                Items.TryGetValue(Tuple.Create(row, column), c)
                Return c
            End Get
            Set(value As Cell)
                Items(Tuple.Create(row, column)) = value
            End Set
        End Property
    End Class

    Public Class Cell
        Public ReadOnly Property Value As Object
        Public ReadOnly Property Format As String

        Public Sub New(value As Object)
            _Value = value
        End Sub

        Public Sub New(value As Object, format As String)
            _Value = value
            _Format = format
        End Sub
    End Class

End Namespace
