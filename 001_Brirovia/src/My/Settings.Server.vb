Namespace My
    ' The Server form (linked from 004_PriceChecker) also saves the "Internet Server Database"
    ' check box, which 001's settings did not have.
    Partial Friend NotInheritable Class MySettings
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property FTP() As Boolean
            Get
                Return CType(Me("FTP"), Boolean)
            End Get
            Set
                Me("FTP") = Value
            End Set
        End Property
    End Class
End Namespace
