' Declares two data holders nested in the invoice form, a text-only class and a structure of
' untyped fields, with no methods or logic of their own.
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports DORNEMEX.Common_Lib.Modules_lib
Imports DORNEMEX.Common_Lib
Imports System.Net.Http
Imports DORNEMEX.FBR_EDI_DI_API
Imports DORNEMEX.Common_Lib.GlobalData

Partial Public Class Frm_SaleTaxInvoice3
    Inherits Form

    ''' <summary>
    ''' All four properties are String and start as Nothing until assigned.
    ''' </summary>
    Public Class FBR_Invoice_Response
        Public Property InvoiceNumber As String
        Public Property Code As String
        Public Property Response As String
        Public Property Errors As String
    End Class
    ''' <summary>
    ''' Dim in a Structure makes Public fields; each is Object, so it accepts any value and needs
    ''' conversion before arithmetic, and copying the structure copies these references.
    ''' </summary>
    Public Structure iDetail

        Dim Ref As Object
        Dim Weight As Object
        Dim barcode As Object
        Dim item_id As Object
        Dim ItemDisplay_Id As Object
        Dim item_name As Object
        Dim Units_id As Object
        Dim Units_name As Object
        Dim discounted_price As Object
        Dim retail_price As Object
        Dim MinSelling_price As Object
        Dim Current_Cost As Object
        Dim DiscPercent As Object
        Dim Disc2Percent As Object
        Dim TaxPercent As Object
        Dim Tax2Percent As Object
        Dim Wht1Percent As Object
        Dim UnitRateEqualTo As Object
        Dim TaxMethod_Id As Object
        Dim Tax_Multiplier As Object
        Dim Packing As Object
        Dim Size_Id As Object
        Dim SizeDisplay_Id As Object
        Dim Size_Name As Object
        Dim Color_Id As Object
        Dim ColorDisplay_Id As Object
        Dim Color_Name As Object
        Dim Qty2 As Object

    End Structure
End Class
