Namespace My
    ' RawPrinterHelper writes each printer's bytes to a file in this folder (relative to the
    ' program folder unless rooted): there is no print spooler to send them to.
    Partial Friend NotInheritable Class MySettings
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Spool")>
        Public Property Printer_Spool_Folder() As String
            Get
                Return CType(Me("Printer_Spool_Folder"), String)
            End Get
            Set
                Me("Printer_Spool_Folder") = Value
            End Set
        End Property
    End Class
End Namespace
