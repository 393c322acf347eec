' Stand-in for SAP Crystal Reports for .NET, namespace CrystalDecisions.Shared: the value and
' log-on classes the program fills in. The report engine itself and the .rpt layouts are not here;
' these classes only keep what the code gives them (see Engine.vb and Viewer.vb).
Namespace Global.CrystalDecisions.Shared

    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits System.Collections.Generic.List(Of ParameterDiscreteValue)
    End Class

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

    Public Class TableLogOnInfos
        Inherits System.Collections.Generic.List(Of TableLogOnInfo)
    End Class

    Public Enum PaperOrientation
        DefaultPaperOrientation = 0
        Portrait = 1
        Landscape = 2
    End Enum

    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperLetter = 1
        PaperA4 = 9
    End Enum

End Namespace
