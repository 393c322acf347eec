' Stand-in for GenCode128 (Code128Rendering.MakeBarcodeImage). ZXing.Net encodes the Code 128
' symbol; this draws its bars BarWeight pixels per module, like GenCode128 did.
Imports System.Drawing

Namespace Global.GenCode128

    Public NotInheritable Class Code128Rendering
        Private Sub New()
        End Sub

        Public Shared Function MakeBarcodeImage(InputData As String, BarWeight As Integer, AddQuietZone As Boolean) As Image
            Dim hints As New Collections.Generic.Dictionary(Of ZXing.EncodeHintType, Object) From {{ZXing.EncodeHintType.MARGIN, If(AddQuietZone, 10, 0)}}
            Dim bars = New ZXing.OneD.Code128Writer().encode(InputData, ZXing.BarcodeFormat.CODE_128, 0, 0, hints)
            Dim width As Integer = bars.Width * BarWeight
            Dim height As Integer = CInt(Math.Ceiling(width * 0.15))
            Dim bmp As New Bitmap(width, height)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                For x As Integer = 0 To bars.Width - 1
                    If bars(x, 0) Then g.FillRectangle(Brushes.Black, x * BarWeight, 0, BarWeight, height)
                Next
            End Using
            Return bmp
        End Function
    End Class

End Namespace
