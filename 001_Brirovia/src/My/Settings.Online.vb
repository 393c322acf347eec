Namespace My
    ' Addresses of the PPOB providers (MobilePulsa, IAK: prepaid and bill URLs), of the Telegram Bot API
    ' that Sales, Sales_Multi and Telegrams call and of the activation / MoPul subscription server
    ' (GetApiBaseUrl); the defaults are the addresses the code had.
    Partial Friend NotInheritable Class MySettings
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10:8003/v1/legacy/index")>
        Public Property MoPul_URL() As String
            Get
                Return CType(Me("MoPul_URL"), String)
            End Get
            Set
                Me("MoPul_URL") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10:8999/api/v1/bill/check")>
        Public Property MoPul_URL_Bill() As String
            Get
                Return CType(Me("MoPul_URL_Bill"), String)
            End Get
            Set
                Me("MoPul_URL_Bill") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://prepaid.iak.dev")>
        Public Property IAK_URL() As String
            Get
                Return CType(Me("IAK_URL"), String)
            End Get
            Set
                Me("IAK_URL") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://testpostpaid.mobilepulsa.net")>
        Public Property IAK_URL_Bill() As String
            Get
                Return CType(Me("IAK_URL_Bill"), String)
            End Get
            Set
                Me("IAK_URL_Bill") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.telegram.org/bot")>
        Public Property Telegram_API() As String
            Get
                Return CType(Me("Telegram_API"), String)
            End Get
            Set
                Me("Telegram_API") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://relay.example/api")>
        Public Property Api_URL() As String
            Get
                Return CType(Me("Api_URL"), String)
            End Get
            Set
                Me("Api_URL") = Value
            End Set
        End Property
    End Class
End Namespace
