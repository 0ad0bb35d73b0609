Namespace My
    ' Addresses of the outside services the program talks to. Each default is the address the code
    ' named; the program's .config (applicationSettings) points them elsewhere, as the start
    ' (start.sh) and the tests point them at stand-ins on this machine (stubs/local.config).
    ' The FTP accounts (the *Ftp_User and *Ftp_Password settings) have no default: the .config
    ' gives them.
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

        ' The FTP account of the pictures of the rice screens (purchase, processing, stock transfer) and
        ' the gen-4 sale invoice's picture download, and of the shipment invoices on DocsFtp_Url.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property PicturesFtp_User() As String
            Get
                Return CType(Me("PicturesFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property PicturesFtp_Password() As String
            Get
                Return CType(Me("PicturesFtp_Password"), String)
            End Get
        End Property

        ' The FTP account of the attachments of vehicles, calibration charts, employees, candidates,
        ' permissions, tenders and purchase contracts.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property AttachmentsFtp_User() As String
            Get
                Return CType(Me("AttachmentsFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property AttachmentsFtp_Password() As String
            Get
                Return CType(Me("AttachmentsFtp_Password"), String)
            End Get
        End Property

        ' The FTP account of the pictures of items and customers.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property ItemsCustomersFtp_User() As String
            Get
                Return CType(Me("ItemsCustomersFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property ItemsCustomersFtp_Password() As String
            Get
                Return CType(Me("ItemsCustomersFtp_Password"), String)
            End Get
        End Property

        ' The FTP account of the pictures of the gen-3 and gen-4 sale invoices.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property InvoicePicturesFtp_User() As String
            Get
                Return CType(Me("InvoicePicturesFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property InvoicePicturesFtp_Password() As String
            Get
                Return CType(Me("InvoicePicturesFtp_Password"), String)
            End Get
        End Property

        ' The FTP account of the gen-4 invoice line editor's picture preview.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property PicturePreviewFtp_User() As String
            Get
                Return CType(Me("PicturePreviewFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property PicturePreviewFtp_Password() As String
            Get
                Return CType(Me("PicturePreviewFtp_Password"), String)
            End Get
        End Property

        ' The FTP account of the repair orders' attachments.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property RepairOrderFtp_User() As String
            Get
                Return CType(Me("RepairOrderFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property RepairOrderFtp_Password() As String
            Get
                Return CType(Me("RepairOrderFtp_Password"), String)
            End Get
        End Property

        ' The FTP account of the gen-4 sale invoice's and stock balance's uploads to FilesFtp_Url, and of
        ' the customers' attachments the customer's delete removes.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property FilesFtp_User() As String
            Get
                Return CType(Me("FilesFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property FilesFtp_Password() As String
            Get
                Return CType(Me("FilesFtp_Password"), String)
            End Get
        End Property

        ' The FTP account of the trial balance, reverse stock and sales tax report uploads to FilesFtp_Url.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property FilesUploaderFtp_User() As String
            Get
                Return CType(Me("FilesUploaderFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property FilesUploaderFtp_Password() As String
            Get
                Return CType(Me("FilesUploaderFtp_Password"), String)
            End Get
        End Property

        ' The FTP account of the stock ledger's uploads to FilesFtp_Url.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property FilesReportsFtp_User() As String
            Get
                Return CType(Me("FilesReportsFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property FilesReportsFtp_Password() As String
            Get
                Return CType(Me("FilesReportsFtp_Password"), String)
            End Get
        End Property

        ' The FTP account of LedgerShareFtp_Url.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property LedgerShareFtp_User() As String
            Get
                Return CType(Me("LedgerShareFtp_User"), String)
            End Get
        End Property

        ' Its password.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property LedgerShareFtp_Password() As String
            Get
                Return CType(Me("LedgerShareFtp_Password"), String)
            End Get
        End Property
    End Class
End Namespace
