Namespace My
    ' XMPP chat settings (sender account, receivers, auto start, reports) and the exact-quantity
    ' multi-price switch that 001's code reads, missing from My/Settings.Designer.vb.
    Partial Friend NotInheritable Class MySettings
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property JID_Sender() As String
            Get
                Return CType(Me("JID_Sender"), String)
            End Get
            Set
                Me("JID_Sender") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property JID_Password() As String
            Get
                Return CType(Me("JID_Password"), String)
            End Get
            Set
                Me("JID_Password") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property JID_Reciever() As String
            Get
                Return CType(Me("JID_Reciever"), String)
            End Get
            Set
                Me("JID_Reciever") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property JID_Reciever2() As String
            Get
                Return CType(Me("JID_Reciever2"), String)
            End Get
            Set
                Me("JID_Reciever2") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property XMPP_Auto_Start() As Boolean
            Get
                Return CType(Me("XMPP_Auto_Start"), Boolean)
            End Get
            Set
                Me("XMPP_Auto_Start") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property XMPP_Report() As Boolean
            Get
                Return CType(Me("XMPP_Report"), Boolean)
            End Get
            Set
                Me("XMPP_Report") = Value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property PreciseMultiPrice() As Boolean
            Get
                Return CType(Me("PreciseMultiPrice"), Boolean)
            End Get
            Set
                Me("PreciseMultiPrice") = Value
            End Set
        End Property
    End Class
End Namespace
