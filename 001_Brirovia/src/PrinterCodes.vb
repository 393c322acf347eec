' vbEsc is no VB constant: DP_Komisi uses it for the ESC character that the other DP_* files
' write as Chr(27).
Module PrinterCodes
    Public Const vbEsc As String = Chr(27)
End Module
