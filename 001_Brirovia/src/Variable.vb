''' <summary>
''' Holds one program-wide DataTable, created when the module is first used.
''' </summary>
Module Variable
    Public DT_Inquiry As New DataTable
End Module
