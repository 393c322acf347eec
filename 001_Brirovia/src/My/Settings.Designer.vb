Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "18.7.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("207, 221, 238")>  _
        Public Property FormColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("FormColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FormColour") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-")>  _
        Public Property Datasource() As String
            Get
                Return CType(Me("Datasource"),String)
            End Get
            Set
                Me("Datasource") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("BRIROVIA")>  _
        Public Property JenisUsaha() As String
            Get
                Return CType(Me("JenisUsaha"),String)
            End Get
            Set
                Me("JenisUsaha") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Customer_Based() As Boolean
            Get
                Return CType(Me("Customer_Based"),Boolean)
            End Get
            Set
                Me("Customer_Based") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Auto_Print() As Boolean
            Get
                Return CType(Me("Auto_Print"),Boolean)
            End Get
            Set
                Me("Auto_Print") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Small")>  _
        Public Property Ukuran_Nota() As String
            Get
                Return CType(Me("Ukuran_Nota"),String)
            End Get
            Set
                Me("Ukuran_Nota") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Auto_Qty() As Boolean
            Get
                Return CType(Me("Auto_Qty"),Boolean)
            End Get
            Set
                Me("Auto_Qty") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Auto_Disc() As Boolean
            Get
                Return CType(Me("Auto_Disc"),Boolean)
            End Get
            Set
                Me("Auto_Disc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Persen")>  _
        Public Property Standard_Disc() As String
            Get
                Return CType(Me("Standard_Disc"),String)
            End Get
            Set
                Me("Standard_Disc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BckImage() As String
            Get
                Return CType(Me("BckImage"),String)
            End Get
            Set
                Me("BckImage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Auto_Journal() As Boolean
            Get
                Return CType(Me("Auto_Journal"),Boolean)
            End Get
            Set
                Me("Auto_Journal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Auto_Price() As Boolean
            Get
                Return CType(Me("Auto_Price"),Boolean)
            End Get
            Set
                Me("Auto_Price") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("None")>  _
        Public Property Theme() As String
            Get
                Return CType(Me("Theme"),String)
            End Get
            Set
                Me("Theme") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PPN() As Boolean
            Get
                Return CType(Me("PPN"),Boolean)
            End Get
            Set
                Me("PPN") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("posvendor.example")>  _
        Public ReadOnly Property Web() As String
            Get
                Return CType(Me("Web"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1000")>  _
        Public Property Jasa() As Integer
            Get
                Return CType(Me("Jasa"),Integer)
            End Get
            Set
                Me("Jasa") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Usaha_Jasa() As Boolean
            Get
                Return CType(Me("Usaha_Jasa"),Boolean)
            End Get
            Set
                Me("Usaha_Jasa") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("posvendor.example/aktivasi")>  _
        Public ReadOnly Property Web2() As String
            Get
                Return CType(Me("Web2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.3")>  _
        Public Property Ratio_HJ() As Decimal
            Get
                Return CType(Me("Ratio_HJ"),Decimal)
            End Get
            Set
                Me("Ratio_HJ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.2")>  _
        Public Property Ratio_HG() As Decimal
            Get
                Return CType(Me("Ratio_HG"),Decimal)
            End Get
            Set
                Me("Ratio_HG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property MaxDisc() As Double
            Get
                Return CType(Me("MaxDisc"),Double)
            End Get
            Set
                Me("MaxDisc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Backup() As String
            Get
                Return CType(Me("Backup"),String)
            End Get
            Set
                Me("Backup") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Localhost")>  _
        Public Property Server() As String
            Get
                Return CType(Me("Server"),String)
            End Get
            Set
                Me("Server") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1433")>  _
        Public Property Port() As String
            Get
                Return CType(Me("Port"),String)
            End Get
            Set
                Me("Port") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("sa")>  _
        Public Property UserID() As String
            Get
                Return CType(Me("UserID"),String)
            End Get
            Set
                Me("UserID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("123456")>  _
        Public Property Password() As String
            Get
                Return CType(Me("Password"),String)
            End Get
            Set
                Me("Password") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TCP() As Boolean
            Get
                Return CType(Me("TCP"),Boolean)
            End Get
            Set
                Me("TCP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Windows Authentication")>  _
        Public Property Authentication() As String
            Get
                Return CType(Me("Authentication"),String)
            End Get
            Set
                Me("Authentication") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("76")>  _
        Public Property Width() As String
            Get
                Return CType(Me("Width"),String)
            End Get
            Set
                Me("Width") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property KeyCode() As String
            Get
                Return CType(Me("KeyCode"),String)
            End Get
            Set
                Me("KeyCode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ActivationCode() As String
            Get
                Return CType(Me("ActivationCode"),String)
            End Get
            Set
                Me("ActivationCode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property First_Use() As String
            Get
                Return CType(Me("First_Use"),String)
            End Get
            Set
                Me("First_Use") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Expired() As String
            Get
                Return CType(Me("Expired"),String)
            End Get
            Set
                Me("Expired") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Style() As Integer
            Get
                Return CType(Me("Style"),Integer)
            End Get
            Set
                Me("Style") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Printer_POS() As String
            Get
                Return CType(Me("Printer_POS"),String)
            End Get
            Set
                Me("Printer_POS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Chr(27) & Chr(112) & Chr(48) & Chr(64) & Chr(64)")>  _
        Public Property DrawCode() As String
            Get
                Return CType(Me("DrawCode"),String)
            End Get
            Set
                Me("DrawCode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Drawer() As Boolean
            Get
                Return CType(Me("Drawer"),Boolean)
            End Get
            Set
                Me("Drawer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("No Printer")>  _
        Public Property Printer_Faktur() As String
            Get
                Return CType(Me("Printer_Faktur"),String)
            End Get
            Set
                Me("Printer_Faktur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Izinkan")>  _
        Public Property Sale_Empty_Stock() As String
            Get
                Return CType(Me("Sale_Empty_Stock"),String)
            End Get
            Set
                Me("Sale_Empty_Stock") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PD() As Boolean
            Get
                Return CType(Me("PD"),Boolean)
            End Get
            Set
                Me("PD") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("COM1")>  _
        Public Property Port_Name() As String
            Get
                Return CType(Me("Port_Name"),String)
            End Get
            Set
                Me("Port_Name") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brirovia")>  _
        Public Property DBName() As String
            Get
                Return CType(Me("DBName"),String)
            End Get
            Set
                Me("DBName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Stretch")>  _
        Public Property Layout() As String
            Get
                Return CType(Me("Layout"),String)
            End Get
            Set
                Me("Layout") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DBFaster() As Boolean
            Get
                Return CType(Me("DBFaster"),Boolean)
            End Get
            Set
                Me("DBFaster") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TK")>  _
        Public Property Location() As String
            Get
                Return CType(Me("Location"),String)
            End Get
            Set
                Me("Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Medium")>  _
        Public Property Ukuran_Faktur() As String
            Get
                Return CType(Me("Ukuran_Faktur"),String)
            End Get
            Set
                Me("Ukuran_Faktur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Update_Harga() As Boolean
            Get
                Return CType(Me("Update_Harga"),Boolean)
            End Get
            Set
                Me("Update_Harga") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1111011001")>  _
        Public Property Kas() As String
            Get
                Return CType(Me("Kas"),String)
            End Get
            Set
                Me("Kas") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MultiLocation() As Boolean
            Get
                Return CType(Me("MultiLocation"),Boolean)
            End Get
            Set
                Me("MultiLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("K1")>  _
        Public Property Terminal_ID() As String
            Get
                Return CType(Me("Terminal_ID"),String)
            End Get
            Set
                Me("Terminal_ID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PopulateCombo() As Boolean
            Get
                Return CType(Me("PopulateCombo"),Boolean)
            End Get
            Set
                Me("PopulateCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Double_Print() As Boolean
            Get
                Return CType(Me("Double_Print"),Boolean)
            End Get
            Set
                Me("Double_Print") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HPP() As Boolean
            Get
                Return CType(Me("HPP"),Boolean)
            End Get
            Set
                Me("HPP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Image_On_Sales() As Boolean
            Get
                Return CType(Me("Image_On_Sales"),Boolean)
            End Get
            Set
                Me("Image_On_Sales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Customer_Special_Price() As Boolean
            Get
                Return CType(Me("Customer_Special_Price"),Boolean)
            End Get
            Set
                Me("Customer_Special_Price") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Show_Stock() As Boolean
            Get
                Return CType(Me("Show_Stock"),Boolean)
            End Get
            Set
                Me("Show_Stock") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ApplicationVersion() As String
            Get
                Return CType(Me("ApplicationVersion"),String)
            End Get
            Set
                Me("ApplicationVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AutoUpdate() As Boolean
            Get
                Return CType(Me("AutoUpdate"),Boolean)
            End Get
            Set
                Me("AutoUpdate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Locked")>  _
        Public Property Data_Awal() As String
            Get
                Return CType(Me("Data_Awal"),String)
            End Get
            Set
                Me("Data_Awal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Sales_Under_HPP() As Boolean
            Get
                Return CType(Me("Sales_Under_HPP"),Boolean)
            End Get
            Set
                Me("Sales_Under_HPP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.15")>  _
        Public Property Ratio_HGS() As Decimal
            Get
                Return CType(Me("Ratio_HGS"),Decimal)
            End Get
            Set
                Me("Ratio_HGS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("No Printer")>  _
        Public Property Printer_Barcode() As String
            Get
                Return CType(Me("Printer_Barcode"),String)
            End Get
            Set
                Me("Printer_Barcode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Code 128")>  _
        Public Property BarcodeFont() As String
            Get
                Return CType(Me("BarcodeFont"),String)
            End Get
            Set
                Me("BarcodeFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Transaksi_CS() As Boolean
            Get
                Return CType(Me("Transaksi_CS"),Boolean)
            End Get
            Set
                Me("Transaksi_CS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public Property JT_POS() As Integer
            Get
                Return CType(Me("JT_POS"),Integer)
            End Get
            Set
                Me("JT_POS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Harian")>  _
        Public Property Reset_Faktur() As String
            Get
                Return CType(Me("Reset_Faktur"),String)
            End Get
            Set
                Me("Reset_Faktur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DSN() As Boolean
            Get
                Return CType(Me("DSN"),Boolean)
            End Get
            Set
                Me("DSN") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sticker No.108 Maks.40 Item")>  _
        Public Property Kertas_Sticker() As String
            Get
                Return CType(Me("Kertas_Sticker"),String)
            End Get
            Set
                Me("Kertas_Sticker") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Mode_Kasir() As Boolean
            Get
                Return CType(Me("Mode_Kasir"),Boolean)
            End Get
            Set
                Me("Mode_Kasir") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2.5")>  _
        Public Property Charge() As Double
            Get
                Return CType(Me("Charge"),Double)
            End Get
            Set
                Me("Charge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Pembulatan() As Integer
            Get
                Return CType(Me("Pembulatan"),Integer)
            End Get
            Set
                Me("Pembulatan") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Batasi_Pencarian() As Boolean
            Get
                Return CType(Me("Batasi_Pencarian"),Boolean)
            End Get
            Set
                Me("Batasi_Pencarian") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Batas_Pencarian() As String
            Get
                Return CType(Me("Batas_Pencarian"),String)
            End Get
            Set
                Me("Batas_Pencarian") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Split_BKP() As Boolean
            Get
                Return CType(Me("Split_BKP"),Boolean)
            End Get
            Set
                Me("Split_BKP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Disc_Akhir() As Boolean
            Get
                Return CType(Me("Disc_Akhir"),Boolean)
            End Get
            Set
                Me("Disc_Akhir") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Auto_Grosir() As Boolean
            Get
                Return CType(Me("Auto_Grosir"),Boolean)
            End Get
            Set
                Me("Auto_Grosir") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Customer_Search() As Boolean
            Get
                Return CType(Me("Customer_Search"),Boolean)
            End Get
            Set
                Me("Customer_Search") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PPN_Val() As Double
            Get
                Return CType(Me("PPN_Val"),Double)
            End Get
            Set
                Me("PPN_Val") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DirectPrint() As Boolean
            Get
                Return CType(Me("DirectPrint"),Boolean)
            End Get
            Set
                Me("DirectPrint") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Lokasi_Nota_POS() As Boolean
            Get
                Return CType(Me("Lokasi_Nota_POS"),Boolean)
            End Get
            Set
                Me("Lokasi_Nota_POS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Point_Enabled() As Boolean
            Get
                Return CType(Me("Point_Enabled"),Boolean)
            End Get
            Set
                Me("Point_Enabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DirectPrint2() As Boolean
            Get
                Return CType(Me("DirectPrint2"),Boolean)
            End Get
            Set
                Me("DirectPrint2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property Telegram_Interval() As Double
            Get
                Return CType(Me("Telegram_Interval"),Double)
            End Get
            Set
                Me("Telegram_Interval") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Open_Drawer_NonSales() As Boolean
            Get
                Return CType(Me("Open_Drawer_NonSales"),Boolean)
            End Get
            Set
                Me("Open_Drawer_NonSales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Kirim_Pembatalan() As Boolean
            Get
                Return CType(Me("Kirim_Pembatalan"),Boolean)
            End Get
            Set
                Me("Kirim_Pembatalan") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Remind_Piutang() As Boolean
            Get
                Return CType(Me("Remind_Piutang"),Boolean)
            End Get
            Set
                Me("Remind_Piutang") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property JID_PIN() As String
            Get
                Return CType(Me("JID_PIN"),String)
            End Get
            Set
                Me("JID_PIN") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Autocut() As Boolean
            Get
                Return CType(Me("Autocut"),Boolean)
            End Get
            Set
                Me("Autocut") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Print_KTP() As Boolean
            Get
                Return CType(Me("Print_KTP"),Boolean)
            End Get
            Set
                Me("Print_KTP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192.168.1.72")>  _
        Public Property Hotspot_Host() As String
            Get
                Return CType(Me("Hotspot_Host"),String)
            End Get
            Set
                Me("Hotspot_Host") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("admin")>  _
        Public Property Hotspot_UserName() As String
            Get
                Return CType(Me("Hotspot_UserName"),String)
            End Get
            Set
                Me("Hotspot_UserName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property Voucher_Lenght() As Integer
            Get
                Return CType(Me("Voucher_Lenght"),Integer)
            End Get
            Set
                Me("Voucher_Lenght") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50000")>  _
        Public Property Voucher_Data_Limit() As String
            Get
                Return CType(Me("Voucher_Data_Limit"),String)
            End Get
            Set
                Me("Voucher_Data_Limit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Voucher_Uptime() As Boolean
            Get
                Return CType(Me("Voucher_Uptime"),Boolean)
            End Get
            Set
                Me("Voucher_Uptime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Voucher_PrintOnSales() As Boolean
            Get
                Return CType(Me("Voucher_PrintOnSales"),Boolean)
            End Get
            Set
                Me("Voucher_PrintOnSales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Voucher_PrintConfirm() As Boolean
            Get
                Return CType(Me("Voucher_PrintConfirm"),Boolean)
            End Get
            Set
                Me("Voucher_PrintConfirm") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Voucher_MinimumSales() As Double
            Get
                Return CType(Me("Voucher_MinimumSales"),Double)
            End Get
            Set
                Me("Voucher_MinimumSales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Hotspot_DefaultProfile() As String
            Get
                Return CType(Me("Hotspot_DefaultProfile"),String)
            End Get
            Set
                Me("Hotspot_DefaultProfile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Voucher_DataLimited() As Boolean
            Get
                Return CType(Me("Voucher_DataLimited"),Boolean)
            End Get
            Set
                Me("Voucher_DataLimited") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OtorizeOnCancel() As Boolean
            Get
                Return CType(Me("OtorizeOnCancel"),Boolean)
            End Get
            Set
                Me("OtorizeOnCancel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("95")>  _
        Public Property CPL_Medium() As Integer
            Get
                Return CType(Me("CPL_Medium"),Integer)
            End Get
            Set
                Me("CPL_Medium") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("54")>  _
        Public Property CPL_M_Small() As Integer
            Get
                Return CType(Me("CPL_M_Small"),Integer)
            End Get
            Set
                Me("CPL_M_Small") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("32")>  _
        Public Property CPL_Small() As Integer
            Get
                Return CType(Me("CPL_Small"),Integer)
            End Get
            Set
                Me("CPL_Small") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("36")>  _
        Public Property IPP_Medium() As Integer
            Get
                Return CType(Me("IPP_Medium"),Integer)
            End Get
            Set
                Me("IPP_Medium") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("36")>  _
        Public Property IPP_M_Small() As Integer
            Get
                Return CType(Me("IPP_M_Small"),Integer)
            End Get
            Set
                Me("IPP_M_Small") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
        Public Property lenNama_Medium() As Integer
            Get
                Return CType(Me("lenNama_Medium"),Integer)
            End Get
            Set
                Me("lenNama_Medium") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("24")>  _
        Public Property lenNama_M_Small() As Integer
            Get
                Return CType(Me("lenNama_M_Small"),Integer)
            End Get
            Set
                Me("lenNama_M_Small") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("42")>  _
        Public Property PageLenght() As Integer
            Get
                Return CType(Me("PageLenght"),Integer)
            End Get
            Set
                Me("PageLenght") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("36")>  _
        Public Property IPP_SO() As Integer
            Get
                Return CType(Me("IPP_SO"),Integer)
            End Get
            Set
                Me("IPP_SO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Code128")>  _
        Public Property XprinterDefaultBarcode() As String
            Get
                Return CType(Me("XprinterDefaultBarcode"),String)
            End Get
            Set
                Me("XprinterDefaultBarcode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Telegram_CardPiutang() As Boolean
            Get
                Return CType(Me("Telegram_CardPiutang"),Boolean)
            End Get
            Set
                Me("Telegram_CardPiutang") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LF_Medium() As Integer
            Get
                Return CType(Me("LF_Medium"),Integer)
            End Get
            Set
                Me("LF_Medium") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LF_MediumSmall() As Integer
            Get
                Return CType(Me("LF_MediumSmall"),Integer)
            End Get
            Set
                Me("LF_MediumSmall") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Telegram_Report() As Boolean
            Get
                Return CType(Me("Telegram_Report"),Boolean)
            End Get
            Set
                Me("Telegram_Report") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelegramUserName() As String
            Get
                Return CType(Me("TelegramUserName"),String)
            End Get
            Set
                Me("TelegramUserName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TelegramToken() As String
            Get
                Return CType(Me("TelegramToken"),String)
            End Get
            Set
                Me("TelegramToken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TelegramAutorize() As Boolean
            Get
                Return CType(Me("TelegramAutorize"),Boolean)
            End Get
            Set
                Me("TelegramAutorize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TelegramAutorizeKredit() As Boolean
            Get
                Return CType(Me("TelegramAutorizeKredit"),Boolean)
            End Get
            Set
                Me("TelegramAutorizeKredit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property KonversiHarga() As Integer
            Get
                Return CType(Me("KonversiHarga"),Integer)
            End Get
            Set
                Me("KonversiHarga") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MoPulUser() As String
            Get
                Return CType(Me("MoPulUser"),String)
            End Get
            Set
                Me("MoPulUser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MoPulKey() As String
            Get
                Return CType(Me("MoPulKey"),String)
            End Get
            Set
                Me("MoPulKey") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PPOB Nusantara")>  _
        Public Property ProviderPPOB() As String
            Get
                Return CType(Me("ProviderPPOB"),String)
            End Get
            Set
                Me("ProviderPPOB") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://ppob.posvendor.example")>  _
        Public Property ServerPulsaURL() As String
            Get
                Return CType(Me("ServerPulsaURL"),String)
            End Get
            Set
                Me("ServerPulsaURL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ServerPulsaKodeAgen() As String
            Get
                Return CType(Me("ServerPulsaKodeAgen"),String)
            End Get
            Set
                Me("ServerPulsaKodeAgen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ServerPulsaKodeAkses() As String
            Get
                Return CType(Me("ServerPulsaKodeAkses"),String)
            End Get
            Set
                Me("ServerPulsaKodeAkses") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ServerPulsaEmail() As String
            Get
                Return CType(Me("ServerPulsaEmail"),String)
            End Get
            Set
                Me("ServerPulsaEmail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ServerPulsaTokenKlaim() As String
            Get
                Return CType(Me("ServerPulsaTokenKlaim"),String)
            End Get
            Set
                Me("ServerPulsaTokenKlaim") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PPOB_AutoShow() As Boolean
            Get
                Return CType(Me("PPOB_AutoShow"),Boolean)
            End Get
            Set
                Me("PPOB_AutoShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3250")>  _
        Public Property PostpaidUpselling() As Double
            Get
                Return CType(Me("PostpaidUpselling"),Double)
            End Get
            Set
                Me("PostpaidUpselling") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public ReadOnly Property Web_Conn() As String
            Get
                Return CType(Me("Web_Conn"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("123456")>  _
        Public Property Password1() As String
            Get
                Return CType(Me("Password1"),String)
            End Get
            Set
                Me("Password1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
          Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
          Global.System.Configuration.DefaultSettingValueAttribute("HOTSPOT_PASSWORD")>
        Public Property Hotspot_Password() As String
            Get
                Return CType(Me("Hotspot_Password"), String)
            End Get
            Set
                Me("Hotspot_Password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("HOTSPOT_PASSWORD")>
        Public Property Hotspot_Password1() As String
            Get
                Return CType(Me("Hotspot_Password1"), String)
            End Get
            Set
                Me("Hotspot_Password1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Online_Database() As String
            Get
                Return CType(Me("Online_Database"),String)
            End Get
            Set
                Me("Online_Database") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Show_CustList_Sales() As Boolean
            Get
                Return CType(Me("Show_CustList_Sales"),Boolean)
            End Get
            Set
                Me("Show_CustList_Sales") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TelegramAutorizeStockOpname() As Boolean
            Get
                Return CType(Me("TelegramAutorizeStockOpname"),Boolean)
            End Get
            Set
                Me("TelegramAutorizeStockOpname") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TelegramAutorizePenggunaanStock() As Boolean
            Get
                Return CType(Me("TelegramAutorizePenggunaanStock"),Boolean)
            End Get
            Set
                Me("TelegramAutorizePenggunaanStock") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TelegramAutorizeTukarPoint() As Boolean
            Get
                Return CType(Me("TelegramAutorizeTukarPoint"),Boolean)
            End Get
            Set
                Me("TelegramAutorizeTukarPoint") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property JamTutup() As Integer
            Get
                Return CType(Me("JamTutup"),Integer)
            End Get
            Set
                Me("JamTutup") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50000")>  _
        Public Property KuponBelanja() As Double
            Get
                Return CType(Me("KuponBelanja"),Double)
            End Get
            Set
                Me("KuponBelanja") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mopul_Expired() As Date
            Get
                Return CType(Me("Mopul_Expired"),Date)
            End Get
            Set
                Me("Mopul_Expired") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property PPN_Cal() As Double
            Get
                Return CType(Me("PPN_Cal"),Double)
            End Get
            Set
                Me("PPN_Cal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Apotek() As Boolean
            Get
                Return CType(Me("Apotek"),Boolean)
            End Get
            Set
                Me("Apotek") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2500")>  _
        Public Property PLNUpselling() As Decimal
            Get
                Return CType(Me("PLNUpselling"),Decimal)
            End Get
            Set
                Me("PLNUpselling") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property OtherUpselling() As Decimal
            Get
                Return CType(Me("OtherUpselling"),Decimal)
            End Get
            Set
                Me("OtherUpselling") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000")>  _
        Public Property PulsaUpselling() As Decimal
            Get
                Return CType(Me("PulsaUpselling"),Decimal)
            End Get
            Set
                Me("PulsaUpselling") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("76")>  _
        Public Property TagWidth() As String
            Get
                Return CType(Me("TagWidth"),String)
            End Get
            Set
                Me("TagWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("No Printer")>  _
        Public Property Printer_PriceTag() As String
            Get
                Return CType(Me("Printer_PriceTag"),String)
            End Get
            Set
                Me("Printer_PriceTag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Kontraktor() As Boolean
            Get
                Return CType(Me("Kontraktor"),Boolean)
            End Get
            Set
                Me("Kontraktor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Produksi() As Boolean
            Get
                Return CType(Me("Produksi"),Boolean)
            End Get
            Set
                Me("Produksi") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SemiOnlineDB() As Boolean
            Get
                Return CType(Me("SemiOnlineDB"),Boolean)
            End Get
            Set
                Me("SemiOnlineDB") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Localhost")>  _
        Public Property OServer() As String
            Get
                Return CType(Me("OServer"),String)
            End Get
            Set
                Me("OServer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("sa")>  _
        Public Property OUserID() As String
            Get
                Return CType(Me("OUserID"),String)
            End Get
            Set
                Me("OUserID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("123456")>  _
        Public Property OPassword() As String
            Get
                Return CType(Me("OPassword"),String)
            End Get
            Set
                Me("OPassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Windows Authentication")>  _
        Public Property OAuthentication() As String
            Get
                Return CType(Me("OAuthentication"),String)
            End Get
            Set
                Me("OAuthentication") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Brirovia")>  _
        Public Property ODBName() As String
            Get
                Return CType(Me("ODBName"),String)
            End Get
            Set
                Me("ODBName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AutoUpload() As Boolean
            Get
                Return CType(Me("AutoUpload"),Boolean)
            End Get
            Set
                Me("AutoUpload") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Komisi() As Boolean
            Get
                Return CType(Me("Komisi"),Boolean)
            End Get
            Set
                Me("Komisi") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property PembulatanKomisi() As Integer
            Get
                Return CType(Me("PembulatanKomisi"),Integer)
            End Get
            Set
                Me("PembulatanKomisi") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PisahkanJasa() As Boolean
            Get
                Return CType(Me("PisahkanJasa"),Boolean)
            End Get
            Set
                Me("PisahkanJasa") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property RelayServer() As Boolean
            Get
                Return CType(Me("RelayServer"),Boolean)
            End Get
            Set
                Me("RelayServer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Point_Conversion() As Double
            Get
                Return CType(Me("Point_Conversion"),Double)
            End Get
            Set
                Me("Point_Conversion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000")>  _
        Public Property EMoneyUpselling() As Decimal
            Get
                Return CType(Me("EMoneyUpselling"),Decimal)
            End Get
            Set
                Me("EMoneyUpselling") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Auto_Price_ChangeQty() As Boolean
            Get
                Return CType(Me("Auto_Price_ChangeQty"),Boolean)
            End Get
            Set
                Me("Auto_Price_ChangeQty") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HistoryHarga() As Boolean
            Get
                Return CType(Me("HistoryHarga"),Boolean)
            End Get
            Set
                Me("HistoryHarga") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PrintPPN() As Boolean
            Get
                Return CType(Me("PrintPPN"),Boolean)
            End Get
            Set
                Me("PrintPPN") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LimitSalesList() As Integer
            Get
                Return CType(Me("LimitSalesList"),Integer)
            End Get
            Set
                Me("LimitSalesList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PrintPPNBefore() As Boolean
            Get
                Return CType(Me("PrintPPNBefore"),Boolean)
            End Get
            Set
                Me("PrintPPNBefore") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property PPNPrintVal() As Decimal
            Get
                Return CType(Me("PPNPrintVal"),Decimal)
            End Get
            Set
                Me("PPNPrintVal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TelegramReportPerTransaksi() As Boolean
            Get
                Return CType(Me("TelegramReportPerTransaksi"),Boolean)
            End Get
            Set
                Me("TelegramReportPerTransaksi") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowMemberPrice() As Boolean
            Get
                Return CType(Me("ShowMemberPrice"),Boolean)
            End Get
            Set
                Me("ShowMemberPrice") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FindBarangHeight() As Integer
            Get
                Return CType(Me("FindBarangHeight"),Integer)
            End Get
            Set
                Me("FindBarangHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Auto_Satuan() As Boolean
            Get
                Return CType(Me("Auto_Satuan"),Boolean)
            End Get
            Set
                Me("Auto_Satuan") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FindBarangWidth() As Integer
            Get
                Return CType(Me("FindBarangWidth"),Integer)
            End Get
            Set
                Me("FindBarangWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Accessibility_NoBold() As Boolean
            Get
                Return CType(Me("Accessibility_NoBold"),Boolean)
            End Get
            Set
                Me("Accessibility_NoBold") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Accessibility_FontSizeOffset() As Integer
            Get
                Return CType(Me("Accessibility_FontSizeOffset"),Integer)
            End Get
            Set
                Me("Accessibility_FontSizeOffset") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=DBHOST;Initial Catalog=AGA;Integrated Security=True")>  _
        Public ReadOnly Property AGAConnectionString() As String
            Get
                Return CType(Me("AGAConnectionString"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Brirovia.My.MySettings
            Get
                Return Global.Brirovia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
