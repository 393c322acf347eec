Imports JalveRen.Online_DB
Imports System.Data.SqlClient
Public Module Main
    ''' <summary>
    ''' Visual styles are enabled before any form is created, then the tray app runs the message
    ''' loop.
    ''' </summary>
    Public Sub Main()

        Application.EnableVisualStyles()
        Application.Run(New TrayApp)

    End Sub

End Module
