Namespace My
    ' Addresses of the outside services the program talks to. Each default is the address the code
    ' named; the program's .config (applicationSettings) points them elsewhere, as the start
    ' (start.sh) and the tests point them at stand-ins on this machine (stubs/local.config).
    Partial Friend NotInheritable Class MySettings

        ' The cloud database server of Frm_Connect's cloud choices.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("cloudserver.example")>
        Public ReadOnly Property CloudServer() As String
            Get
                Return CType(Me("CloudServer"), String)
            End Get
        End Property

        ' The messaging-account database (Common.RenewalAndWhatsApp.vb).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("wa-db.example")>
        Public ReadOnly Property WaAccount_Server() As String
            Get
                Return CType(Me("WaAccount_Server"), String)
            End Get
        End Property

        ' The WhatsApp gateway of Whatsapp_Doc2 and WhatsApp_Text2.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.textmebot.com/send.php")>
        Public ReadOnly Property WhatsAppTextMeBot_Url() As String
            Get
                Return CType(Me("WhatsAppTextMeBot_Url"), String)
            End Get
        End Property

        ' The WhatsApp gateway of WhatsApp_Text and Whatsapp_Doc.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.ultramsg.com/")>
        Public ReadOnly Property WhatsAppUltraMsg_Url() As String
            Get
                Return CType(Me("WhatsAppUltraMsg_Url"), String)
            End Get
        End Property

        ' The page GetExternalIP reads.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.who.is/")>
        Public ReadOnly Property ExternalIP_Url() As String
            Get
                Return CType(Me("ExternalIP_Url"), String)
            End Get
        End Property

        ' The cloud SMS database server.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("sms-cloud.example")>
        Public ReadOnly Property SmsCloud_Server() As String
            Get
                Return CType(Me("SmsCloud_Server"), String)
            End Get
        End Property

        ' The cloud SMS database.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("retailer-basic")>
        Public ReadOnly Property SmsCloud_Database() As String
            Get
                Return CType(Me("SmsCloud_Database"), String)
            End Get
        End Property

        ' The tax authority's fiscal service (host:port, the code adds http://).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("localhost:8524")>
        Public ReadOnly Property FBR_API_URL() As String
            Get
                Return CType(Me("FBR_API_URL"), String)
            End Get
        End Property

        ' The courier's tracking and payment service.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://new.leopardscod.com/webservice/")>
        Public ReadOnly Property CourierService_Url() As String
            Get
                Return CType(Me("CourierService_Url"), String)
            End Get
        End Property

        ' The same courier service, as the shipping-charges call names it.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://new.leopardscod.com/webservice/")>
        Public ReadOnly Property CourierServiceHttp_Url() As String
            Get
                Return CType(Me("CourierServiceHttp_Url"), String)
            End Get
        End Property

        ' The courier's booking and city service.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://merchantapi.leopardscourier.com/api/")>
        Public ReadOnly Property CourierMerchantApi_Url() As String
            Get
                Return CType(Me("CourierMerchantApi_Url"), String)
            End Get
        End Property

        ' The FTP server of the shipment invoices.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ftp://docs.example/")>
        Public ReadOnly Property DocsFtp_Url() As String
            Get
                Return CType(Me("DocsFtp_Url"), String)
            End Get
        End Property

        ' The web address of the files on DocsFtp_Url.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://docs.example:8080/")>
        Public ReadOnly Property DocsLink_Url() As String
            Get
                Return CType(Me("DocsLink_Url"), String)
            End Get
        End Property

        ' The FTP server of shared invoices and reports.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ftp://ftp.files.example/")>
        Public ReadOnly Property FilesFtp_Url() As String
            Get
                Return CType(Me("FilesFtp_Url"), String)
            End Get
        End Property

        ' The web address of the files on FilesFtp_Url.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://files.example/")>
        Public ReadOnly Property FilesLink_Url() As String
            Get
                Return CType(Me("FilesLink_Url"), String)
            End Get
        End Property

        ' The FTP server of shared ledgers.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ftp://ledger-share.example/")>
        Public ReadOnly Property LedgerShareFtp_Url() As String
            Get
                Return CType(Me("LedgerShareFtp_Url"), String)
            End Get
        End Property

        ' The web address of the files on LedgerShareFtp_Url.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://ledger-share.example/")>
        Public ReadOnly Property LedgerShareLink_Url() As String
            Get
                Return CType(Me("LedgerShareLink_Url"), String)
            End Get
        End Property

        ' The database server the invoice reports log on to.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("dbserver.example")>
        Public ReadOnly Property ReportDb_Server() As String
            Get
                Return CType(Me("ReportDb_Server"), String)
            End Get
        End Property
    End Class
End Namespace
