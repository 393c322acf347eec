Namespace My
    ' Settings 001's code needs beyond My/Settings.Designer.vb.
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

        ' The update server that the update check asks for /updater/Brirovia (its default is the
        ' address the code had).
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://relay.example/api")>
        Public Property Update_URL() As String
            Get
                Return CType(Me("Update_URL"), String)
            End Get
            Set
                Me("Update_URL") = Value
            End Set
        End Property
    End Class
End Namespace
