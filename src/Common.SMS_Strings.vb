Partial Module Common
    ''' <summary>
    ''' Message templates (sms_strings.SmsString_Id) a screen sends; the older invoice screen uses
    ''' 1 for the customer's invoice text, 2 for the owner's notice and 4 for a delivery note.
    ''' </summary>
    Enum SMS_Strings
        Sales_Invoice_Add = 1
        Sales_Invoice_Add_To_Owner = 2
        Sales_Invoice_Edit = 3
        Set_Date_Of_Delivery_Note_Add = 4
        Sales_Invoice_Post_Add = 5
        Sales_Invoice_Post_Edit = 6
        Sales_Invoice_Delete = 7
    End Enum
End Module
