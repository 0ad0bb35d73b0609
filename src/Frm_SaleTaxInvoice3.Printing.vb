' Prints the current sale tax invoice with a Crystal Report, after checking that the signed-in
' user may print it. Two rights queries, keyed by the form's Tag as the voucher type and by the
' user name in the login box, decide whether printing is allowed and how many prints the user may
' make. If printing is allowed, SMS sending may be started. PrintType_Id then picks a report
' layout, and a new instance of it is passed to Call_CrystalReport_1; some types first ask the
' user to choose a layout, and some first update detail rows or produce a QR code. Last, the
' invoice's printed counter in saletax_m is increased, and it is shown on the button when enabled.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice3
    Inherits Form

    ''' <summary>
    ''' Runs the whole print sequence in order: rights check, print-limit check, id check, SMS,
    ''' report choice and the counter update. Any Exit Sub before the end leaves the printed counter
    ''' unchanged.
    ''' </summary>
    Private Sub Tb_Print_Click(sender As Object, e As EventArgs) Handles Tb_Print.Click
        ' A row comes back only when a rights row links this voucher type, this user and the
        ' access type named 'Print'. Only the row count is tested, so ifnull turning a null
        ' right_id into 0 does not affect the result. The user name is escaped with
        ' MySqlHelper.EscapeString, while Me.Tag is joined into the SQL text as it is.
        Dim MyDs2 As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        ' No matching row means the user lacks the Print right, so the method stops before any
        ' other query runs.
        If MyDs2.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Reads the 'No.of prints allowed' setting for the same user and voucher type. MyDs2 is
        ' reused, so from here it holds this limit and no longer the right row.
        MyDs2 = MyDataSet("SELECT value FROM rights_detail INNER JOIN vouchertype ON rights_detail.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights_detail.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights_detail.accesstype_id = (select accesstype_id from access_types where accesstype_name='No.of prints allowed'))", "rights_detail")

        ' Printing needs a limit row as well as the Print right; without one the user is refused
        ' in the Else branch.
        If MyDs2.Tables(0).Rows.Count > 0 Then
            ' Reads how many times this invoice has already been printed, using the id converted
            ' from Txt_Id.
            Dim MyDs3 As DataSet = MyDataSet("select printed from saletax_m where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text), "saletax_m")
            ' A limit of 0 or less turns the count check off. VB's And evaluates both sides, which
            ' works here only because MyDs2 is already known to have a row. The Object values are
            ' compared late-bound.
            If (MyDs3.Tables(0).Rows.Count > 0 And MyDs2.Tables(0).Rows(0).Item("value") > 0) Then
                ' Only an exact match blocks the print. For example, with a limit of 3, a printed
                ' count of 2 passes and becomes 3 after this print, and the next attempt at 3 is
                ' refused. A count already above the limit is not equal to it, so it passes.
                If MyDs3.Tables(0).Rows(0).Item(0) = MyDs2.Tables(0).Rows(0).Item(0) Then
                    MsgBox("Dont have enough rights to print more times", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
        Else
            MsgBox("Dont have enough rights to print", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' An invoice id that converts to 0 stops the method after the rights checks. No SMS,
        ' report or counter update happens for it.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        ' Each SMS channel is checked on its own, so more than one can fire for the same print.
        ' The HTTP and cloud channels run on BackgroundWorkers, so printing carries on without
        ' waiting for them. RunWorkerAsync throws if that worker is still busy from an earlier
        ' print.
        If SmsAtPrint = 1 Then
            If SmsViaHTTP_Enabled = 1 Then
                Bw_SmsHttp.RunWorkerAsync()
            End If
            If SmsViaDornemexCloud_Enabled = 1 Then
                ' The letterhead text is copied into lh_name before the worker starts, so the
                ' field holds the value chosen at the moment of printing.
                lh_name = Cmb_LetterHead.Text
                Bw_SmsDornemexCloud.RunWorkerAsync()
            End If
            If SmsViaGSM_Enabled = 1 Then
                ' The GSM channel runs on the UI thread and only after the user confirms.
                ' Answering No still lets the print go ahead.
                Dim t As MsgBoxResult = MsgBox("Do you want to Send SMS?", MsgBoxStyle.YesNo)
                If t = vbYes Then
                    SmsGsm()
                End If

            End If
        End If
        ' PrintType_Id picks exactly one layout, and each case builds a fresh report object for
        ' Call_CrystalReport_1. An id not listed here prints nothing, yet it still falls through
        ' to the counter update below.
        Select Case PrintType_Id
            Case 4
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintMultiProducts)
            Case 6
                Call_CrystalReport_1(New Dsr_OutwardDeliveryPrintMultiProducts)
            Case 7
                Call_CrystalReport_1(New Dsr_SaleInvoicePrintFe)
            Case 18
                'On 5 jan 2022 added for new company
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintPrinoLorDC)
            Case 19
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintPrinoLorTaxInv)
            Case 20
                ' InputBox returns an empty string when cancelled or left blank, and that Exit Sub
                ' skips the counter update. Any other unlisted answer, such as "4", prints nothing
                ' but still falls through and increases the counter.
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Invoice" & vbCrLf & "2=Undertaking" & vbCrLf & "3=Commercial Invoice").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintPrinoLorTaxInv)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleInvoicePrintMelneToUndertaking)
                    Case "3"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintPrinoLorTaxInvCommercialInv)
                    Case ""
                        Exit Sub
                End Select
            Case 22
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBravavoDubai)
            Case 29
                Call_CrystalReport_1(New Dsr_ServiceTaxInvoicePrintGARRETO)
            Case 48
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintSolreLinQuot)
            Case 51
                Call_CrystalReport_1(New Dsr_TransferNoteGarderio)
            Case 57
                Call_CrystalReport_1(New Dsr_ServiceInvoicePrintGARRETO)
            Case 58
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_TaldeRa)
            Case 59
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintGarderio)
            Case 60
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintLorveza)
            Case 61
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintLcStore_Landscape)
            Case 62
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintSAR)
            Case 63
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintLcStore_Portrait)
            Case 64
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_Fish)
            Case 65
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_TaldeRaNew)
            Case 66
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintMilaTec)
            Case 67
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintMilaTec_Tax)
            Case 68
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_QualeVex)
            Case 69
                Call_CrystalReport_1(New Dsr_PriceGroup_LcStore)
            Case 70
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintLcStore_Portrait_Tax)
            Case 71
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintYG)
            Case 72
                ' This is the same two-choice pattern as above: "" exits without counting, and an
                ' unlisted answer counts without printing.
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Bill" & vbCrLf & "2=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintWG)
                    ' Option 3 reuses the LorlaNor delivery challan layout also used by cases 98
                    ' and 147.
                    Case "2"
                        Call_CrystalReport_1(New Dsr_DcPrintWG)
                    Case ""
                        Exit Sub
                End Select
            Case 73
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintWELLALIX)
            Case 74
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintSeigniorV3)
            ' This case prints the same layout that case 98 offers as option 1, without a prompt.
            Case 75
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintRenrorenValmezo)
            Case 76
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_RenrorenValmezo)
            Case 77
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_RalneRex_Sale)
            Case 78
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_RalneRex_Purchase)
            Case 79
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_QualeVex_ColdStorage)
            Case 80
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Uv_Ophth)
            Case 81
                ' There is no Case "" here, so cancelling the prompt prints nothing but still
                ' increases the printed counter. Cases 136, 137 and 141 behave the same way.
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_SS)
            Case 82
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_SG_chocolate)
            ' Option 2 prints the same layout as option 2 of case 136.
            Case 83
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintGarderio_Grouped)
            ' The delivery challan option reuses the layout from case 107.
            Case 84
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Tax Invoice" & vbCrLf & "2=Bill" & vbCrLf & "3=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_DiscBattery_TaxInv)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Quality_Inv)
                    Case "3"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Quality_DC)
                    ' Before printing, each detail line of this invoice gets a Qty_CPL text, which
                    ' is written to the database row by row. func_itemMultiplier supplies a
                    ' per-line multiplier from the line's item and unit.
                    Case ""
                        Exit Sub
                End Select
            Case 85
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintWELLALIX2)
            Case 86
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_MelraviaAndSons)
            Case 87
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_WithoutUnit)
            Case 88
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Tax Invoice" & vbCrLf & "2=Bill" & vbCrLf & "3=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Dradarel_TaxInv)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Dradarel_Inv)
                    Case "3"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Dradarel_DC)
                    Case ""
                        Exit Sub
                End Select
            Case 89
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_GoodLiving)
            Case 90
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Bill" & vbCrLf & "2=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_GarviTix_Inv)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_GarviTix_DC)
                    Case ""
                        Exit Sub
                End Select
            Case 91
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_GarviTix_IssueProduction)
            Case 92
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Dradarel_Sample)
            Case 93
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Dradarel_Damage)
            Case 94
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Tax Invoice" & vbCrLf & "2=Bill" & vbCrLf & "3=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_RalleriaBro_TaxInv)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_RalleriaBro_Inv)
                    Case "3"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_RalleriaBro_DC)
                    Case ""
                        Exit Sub
                End Select
            Case 95
                Call_CrystalReport_1(New Dsr_BatchTicket_MB_Ink)
            Case 96
                Call_CrystalReport_1(New Dsr_TransferNoteThermal_GoodLiving)
            Case 97
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Job)
            Case 98
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Tax Invoice" & vbCrLf & "2=Bill" & vbCrLf & "3=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_LorlaNor_TaxInv)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_LorlaNor_Inv)
                    Case "3"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_LorlaNor_DC)
                    Case ""
                        Exit Sub
                End Select
            Case 99
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_RENNEFEN_Inward)
            Case 100
                Call_CrystalReport_1(New Dsr_TransferNote_RENNEFEN)
            Case 101
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_Novelty_Sale)
            Case 102
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Mega)
            Case 103
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_Mega)
            Case 104
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Jewellers)
            Case 105
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintJallaLixThermal)
            Case 106
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintWG2)
            Case 107
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Bill" & vbCrLf & "2=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_TS_Lanletia)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_DcPrint_TS_Lanletia)
                    Case ""
                        Exit Sub
                End Select
            Case 108
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_MelraviaAndSons_2)
            Case 109
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_CW)
            Case 110
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_CW_Inv)
            Case 111
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_BabiesBorn_Sale)
            Case 112
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=A4 Size" & vbCrLf & "2=Half Page" & vbCrLf & "3=DC").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_KN_InvA4)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_KN_Inv)
                    Case "3"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_LorlaNor_DC)
                    Case ""
                        Exit Sub
                End Select
            Case 113
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_Norleno)
            Case 114
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Norleno)
            Case 115
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_Solvomex)
            Case 116
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Tax Invoice" & vbCrLf & "2=Bill" & vbCrLf & "3=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_QualityBattery_TaxInv)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_DiscountBatt_Inv)
                    Case "3"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Quality_DC)
                    Case ""
                        Exit Sub
                End Select
            Case 117
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MB_SalesOrder)
            Case 118
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MB_DO)
            Case 119
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MB_GP)
            Case 120
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MB_Inv)
            Case 121
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_LorlaNor_TaxInv)
            Case 122
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintRALTATIA)
            Case 123
                Call_CrystalReport_1(New Dsr_SaleInvoicePrintRALTATIA)
            Case 124
                Call_CrystalReport_1(New Dsr_OutwardDeliveryPrintRALTATIA_2)
            Case 125
                Call_CrystalReport_1(New Dsr_ServiceTaxInvoicePrintRALTATIA)
            Case 126
                Call_CrystalReport_1(New Dsr_PurchaseOrderPrintMelneTo)
            Case 127
                Call_CrystalReport_1(New Dsr_PurchaseInvoicePrintMelneTo)
            Case 128
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_AE_Calbetix4k)
            Case 129
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_SS_WoHeader)
            Case 130
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Bill" & vbCrLf & "2=DC").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_PririRa)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_DcPrintBAYLANthermal_PririRa)
                    Case ""
                        Exit Sub
                End Select
            Case 131
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_Scrap)
            Case 132
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MB_Purchase)
            Case 133
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_GarredexKiryana)
            Case 134
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Transfer Note" & vbCrLf & "2=Gate-pass").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_TransferNoteGarderio)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MB_GP_TransferNote)
                End Select
            Case 135
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_LorretiaBags)
            Case 136
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=With Tax" & vbCrLf & "2=Without Tax").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MivoNix)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MivoNix_WoTax)
                End Select
            Case 137
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Thermal" & vbCrLf & "2=Full Page").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_MivoNix)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MivoNix_WoTax)
                End Select
            Case 138
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_MB_LoanOrder)
            Case 139
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Bill" & vbCrLf & "2=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Obvalio)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_DcPrint_TS_Lanletia)
                    Case ""
                        Exit Sub
                End Select
            Case 140
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Bill" & vbCrLf & "2=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_CydavoBakery)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_GatePassPrint_CydavoBakery)
                    Case ""
                        Exit Sub
                End Select
            Case 141
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=With Tax" & vbCrLf & "2=Without Tax").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_PurchasePrint_MivoNix)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_PurchasePrint_MivoNix_WoTax)
                End Select
            Case 142
                Call_CrystalReport_1(New Dsr_PurchasePrint_Saver)
            Case 143
                Call_CrystalReport_1(New Dsr_SalePrint_Saver)
            Case 144
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_RailValmezo_TaxInv)
            Case 145
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=Tax Invoice" & vbCrLf & "2=Bill" & vbCrLf & "3=Delivery Challan").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_QualityBattery_TaxInv)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_TellaLin_Inv)
                    Case "3"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Quality_DC)
                    Case ""
                        Exit Sub
                End Select
            Case 146
                Call_CrystalReport_1(New Dsr_EstimatePrint_PelbefenValmezo)
            Case 147
                Dim r As String = InputBox("Print Options:" & vbCrLf & "1=A4 Size" & vbCrLf & "2=Half Page" & vbCrLf & "3=DC").ToString
                Select Case r
                    Case "1"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Caltalia_InvA4)
                    Case "2"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Caltalia_Inv)
                    Case "3"
                        Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_LorlaNor_DC)
                    Case ""
                        Exit Sub
                End Select
            Case 148
                Dim MyDs As DataSet = MyDataSet("select *,func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier from saletax_d where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text), "saletax_d")
                For I As Integer = 0 To MyDs.Tables(0).Rows.Count - 1
                    Dim ch As String = ""


                    ' Looks up the line's unit to read its level. Rows(0) needs a matching
                    ' items_unit row; a line whose unit is missing throws here, partway through
                    ' the loop.
                    Dim MyDsunit As DataSet = MyDataSet("select * from items_unit where item_id=" & MyDs.Tables(0).Rows(I).Item("item_id") & " and itemunit_id=" & MyDs.Tables(0).Rows(I).Item("unit_id"), "items_unit")

                    ' Only levels 1 and 2 set ch. Any other level leaves it as an empty string, so
                    ' the stored text starts with "-".
                    Select Case MyDsunit.Tables(0).Rows(0).Item("level")
                        Case 1
                            ' For a level-1 unit, the item's level-2 multiplier decides whether
                            ' the quantity fills whole larger units.
                            Dim MyDsunit1 As DataSet = MyDataSet("select multiplier from items_unit where item_id=" & MyDs.Tables(0).Rows(I).Item("item_id") & " and level=2", "items_unit")
                            If MyDsunit1.Tables(0).Rows.Count > 0 Then
                                ' Signs are dropped with Math.Abs. For example, a qty of -24 with
                                ' a level-2 multiplier of 12 gives 24 Mod 12 = 0, so ch becomes 2.
                                ' A qty of 25 leaves a remainder of 1, so ch becomes 0.
                                If Math.Abs(MyDs.Tables(0).Rows(I).Item("qty")) Mod MyDsunit1.Tables(0).Rows(0).Item("multiplier") = 0 Then
                                    ch = Int(Math.Abs(MyDs.Tables(0).Rows(I).Item("qty")) / MyDsunit1.Tables(0).Rows(0).Item("multiplier"))
                                Else
                                    ch = 0
                                End If
                            Else
                                ' An item with no level-2 unit also gets 0.
                                ch = 0
                            End If

                        Case 2
                            ' For a level-2 unit, the absolute quantity is formatted with no
                            ' decimals, so 3 becomes "3". The "0" format rounds a fractional
                            ' quantity.
                            ch = Format(Math.Abs(MyDs.Tables(0).Rows(I).Item("qty")), "0")

                    End Select


                    ' Stores "ch-total", where total is the absolute quantity times the line's
                    ' multiplier, formatted with no decimals. For example, a level-1 line with qty
                    ' 24, a level-2 multiplier of 12 and a line multiplier of 1 stores "2-24", and
                    ' a level-2 line with qty 3 and multiplier 12 stores "3-36". The values are
                    ' joined into the SQL text.
                    Common.ExecuteQuery("update saletax_d  set Qty_CPL='" & ch & "-" & Format(Math.Abs(MyDs.Tables(0).Rows(I).Item("qty")) * MyDs.Tables(0).Rows(I).Item("multiplier"), "0") & "' where saletaxd_id=" & MyDs.Tables(0).Rows(I).Item("saletaxd_id"))

                Next

                ' The report runs only after every detail line has been updated by the loop above.
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_TeldaFen_InvA4)
            Case 149
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_TeldaFen_InvA4_Tax)
            Case 150
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_Galverio_StockTransferNote)
            Case 151
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_GaldaNexSaleOrder)
            Case 152
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_DALTELIX)
            Case 153
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_ZA)
            Case 154
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_FOR_PD)
            Case 155
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_313CaltaliaG)
            Case 156
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_FOR_PO)
            Case 157
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_NORTEVO)
            Case 158
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_FOR_IGP)
            Case 159
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_FOR_RGP)
            Case 160
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrint_FOR_PurInv)
            Case 161
                ' The QR code is built from the reference text and uploaded under the invoice id.
                ' Both steps finish before the report object is created.
                Generate_QR_Code(Txt_Ref.Text)
                Upload_QRCode(Txt_Id.Text)
                Call_CrystalReport_1(New Dsr_SaleTaxInvoicePrintBAYLANthermal_ZA_fbr)
            Case 162
                Call_CrystalReport_1(New CrystalReport1)
        End Select
        ' This update runs for every case that reaches the end, including cases that printed
        ' nothing. It uses the shared conn, which must already be open. If the report call throws,
        ' execution never gets here and the count is not increased.
        Dim cmdup As New MySqlCommand("update saletax_m set printed=printed+1  where saletaxm_id = @saletaxm_id", conn)
        ' The id is passed as the raw text of Txt_Id, unlike the earlier queries, which use its
        ' converted value.
        cmdup.Parameters.AddWithValue("@saletaxm_id", Txt_Id.Text)
        cmdup.ExecuteNonQuery()
        ' Re-reads the counter from the database after the update, so the caption shows the stored
        ' value, for example "Print (3)".
        If NoOfPrint_Visible = 1 Then
            Dim DtTst As DataSet = MyDataSet("select printed from saletax_m where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text), "saletax_m")
            If DtTst.Tables(0).Rows.Count > 0 Then
                Tb_Print.Text = "Print (" & DtTst.Tables(0).Rows(0).Item(0) & ")"
            End If
        End If
    End Sub
End Class
