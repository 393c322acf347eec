''' <summary>
''' Entry point that runs the Launcher form on an STA thread.
''' </summary>
Module Startup
    <STAThread()>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New Launcher())
    End Sub
End Module
