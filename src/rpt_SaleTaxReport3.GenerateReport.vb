' Builds a Crystal Reports layout for the sale tax report screen from one click handler that every
' report button shares, then either shows it in the preview or hands it to Send_WA. The handler
' first checks the user's Print right for the voucher type in Me.Tag. It then takes the selection
' formula from MakeCriteria and picks a layout class from the clicked button's family and that
' family's PrintTypeN_Id. A few print types first run a stored procedure that restages rows into
' tmp_importtrans or tmp_pendingtrans, and they narrow the formula to the current user's rows. The
' chosen layout gets its two headings and a CriteriaText parameter that describes the filled-in
' filters, and the shared Frm_PrintPreview viewer receives the formula, the parameter and the
' source. The rights query and the procedures run on the shared conn, which has to be open
' already.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_SaleTaxReport3
    Inherits System.Windows.Forms.Form

#Region "Generate Report"
    ''' <summary>
    ''' This one handler serves every report button. The clicked button's Name picks the report
    ''' family, and that family's PrintTypeN_Id picks the layout.
    ''' </summary>
    Private Sub Generate_Report(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Brief.Click, Cmd_General.Click, Cmd_ItemWiseDetail.Click, Cmd_PartyWiseDetail.Click, Cmd_PartyWiseBrief.Click, Cmd_ItemWiseBrief.Click, Cmd_MonthlyRepWise.Click, Cmd_AgainstVoucherDetail.Click, Cmd_DayWise.Click, Cmd_ItemClassWiseBrief.Click, Cmd_ItemDayWise.Click,
        Cmd_GeneralWA.Click, Cmd_BriefWA.Click, Cmd_DayWiseWA.Click, Cmd_ItemWiseDetailWA.Click, Cmd_ItemWiseBriefWA.Click, Cmd_ItemClassWiseBriefWA.Click, Cmd_ItemDayWiseWA.Click, Cmd_PartyWiseDetailWA.Click, Cmd_PartyWiseBriefWA.Click, Cmd_MonthlyRepWiseWA.Click, Cmd_AgainstVoucherDetailWA.Click
        ' A missing row makes ExecuteScalar return Nothing, which becomes 0 in the Integer, so no
        ' row and a null right_id both count as having no print right.
        Dim cmd_Right As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        ' Me.Tag holds the voucher type id that is matched against rights.module_id.
        cmd_Right.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        ' The subquery finds the user's id from the login text. If no users row has that name it
        ' yields null, so the equality on rights.user_id is never true, no row comes back, and the
        ' result counts as no right.
        cmd_Right.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns an Object, and assigning it to an Integer relies on late
        ' conversion. Any non-zero right_id lets the report go ahead, not only 1.
        Dim Has_Rights As Integer = cmd_Right.ExecuteScalar
        ' This exit comes before the button is disabled, so nothing needs restoring.
        If Has_Rights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        ' The button is disabled to stop a second click while the report is built. Every exit
        ' after this point must enable it again, as the "Not Applicable" branches do.
        sender.Enabled = False
        ' Declared as Object so that it can hold any of the layout classes below and reach their
        ' ReportDefinition late-bound. If it is still Nothing after the Select, the chosen family
        ' has no layout for the current print type.
        Dim I_Print As Object = Nothing
        ' Reused for both heading objects; each assignment replaces the reference before that
        ' object's text is set.
        Dim T_Object As CrystalDecisions.CrystalReports.Engine.TextObject
        ' The formula is set before the layout is picked so that cases 12, 24 and 30 can add their
        ' staging-table filters to it.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()
        ' A WA button makes the report of the button it is named after, then sends it.
        Select Case Replace(sender.name, "WA", "")
            ' Each family case is matched against the Name of its plain button, so one case serves
            ' both buttons of a pair. For example, "Cmd_BriefWA" with "WA" removed becomes
            ' "Cmd_Brief" and lands in the brief case below.
            Case Cmd_General.Name
                ' PrintType1_Id chooses the general layout. Ids with no case here, such as 4,
                ' leave I_Print as Nothing and end in "Not Applicable" further down.
                Select Case PrintType1_Id
                    Case 1
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioGeneral
                    Case 2
                        I_Print = New Dsr_PnLReportGarderioGeneral
                    Case 3
                        I_Print = New Dsr_SaleTaxInvoiceReport_QualeVex_General
                    Case 5
                        I_Print = New Dsr_SaleTaxInvoiceReportImportLandedCostGeneral
                    Case 6
                        I_Print = New Dsr_SaleTaxInvoiceReportMbGeneral
                    Case 7
                        I_Print = New Dsr_TransferReportGeneral3()
                    Case 8
                        I_Print = New Dsr_SaleTaxInvoiceReportRalneRexGeneral
                    Case 9
                        I_Print = New Dsr_PnLReportRalneRexGeneral
                    Case 10: I_Print = New Dsr_SaleTaxInvoiceReport_Gen_Jaldavex

                    Case 11: I_Print = New Dsr_SaleTaxInvoiceReport_WG_General

                    Case 12
                        ' This procedure refills tmp_importtrans for the chosen company, fiscal
                        ' year and user, and it must finish before the preview opens. Each
                        ' parameter name must match the procedure's own parameter name exactly,
                        ' including "v_serices_vouchertype_id".
                        Dim cmd_Report_Trans As New MySqlCommand("proc_importTrans", conn)
                        ' With StoredProcedure, the command text is taken as the procedure name,
                        ' and the parameters added below are passed to it under the names given.
                        cmd_Report_Trans.CommandType = CommandType.StoredProcedure
                        ' Parameters.Add returns the new parameter, and keeping it in an Object
                        ' means its Value is set late-bound. The combo's SelectedValue is passed
                        ' as it is and typed as a 64-bit integer.
                        Dim loc As Object = cmd_Report_Trans.Parameters.Add("v_company_id", MySqlDbType.Int64)
                        loc.Value = Cmb_Companies.SelectedValue
                        Dim prm4 As Object = cmd_Report_Trans.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64)
                        prm4.Value = Cmb_FiscalYear.SelectedValue
                        Dim prm4_2 As Object = cmd_Report_Trans.Parameters.Add("v_import_vouchertype_id", MySqlDbType.Int64)
                        ' The base transaction voucher type goes in as the import type and the
                        ' pending transaction voucher type as the second type. Both globals must
                        ' therefore hold single ids here, unlike the IN (...) lists the dropdowns
                        ' build.
                        prm4_2.Value = baseTrans_VoucherType_Id
                        Dim prm4_3 As Object = cmd_Report_Trans.Parameters.Add("v_serices_vouchertype_id", MySqlDbType.Int64)
                        prm4_3.Value = PendingTrans_VoucherType_Id
                        Dim prm45 As Object = cmd_Report_Trans.Parameters.Add("v_user_id", MySqlDbType.Int64)
                        prm45.Value = CurrentUser_Id
                        ' The returned row count is not used; the layout depends only on the table
                        ' contents the procedure leaves behind.
                        cmd_Report_Trans.ExecuteNonQuery()
                        ' The appended text starts with " and ", so MakeCriteria must return a
                        ' non-empty formula here; the user_id filter limits the preview to the
                        ' rows the procedure just staged for this user.
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {tmp_importtrans.user_id}=" & CurrentUser_Id
                        ' This layout reads the staged import rows. The import case in the brief
                        ' family repeats the same staging for its own layout.
                        I_Print = New Dsr_SaleTaxInvoiceReport_GST_Import_General
                    ' Print type 13 runs no procedure, so the formula from MakeCriteria is used
                    ' unchanged.
                    Case 13: I_Print = New Dsr_SaleTaxInvoiceReport_GST_Sales_General

                    Case 14: I_Print = New Dsr_DcReportGeneral
                    Case 15: I_Print = New Dsr_SaleTaxInvoiceReportJewellerGeneral
                    Case 16: I_Print = New Dsr_PnLReportJewellerGeneral
                    Case 17: I_Print = New Dsr_IssueOfMaterialReportGeneral
                    Case 18: I_Print = New Dsr_ProductionofGoodsReportGeneral

                    ' Types 19 to 23 and 25 have layouts only in the general family, so on any
                    ' other button they end in "Not Applicable".
                    Case 19: I_Print = New Dsr_TransferReportGeneral3_MB
                    Case 20: I_Print = New Dsr_SaleOrderReportMbGeneral
                    Case 21: I_Print = New Dsr_DeliveryOrderReportMbGeneral
                    Case 22: I_Print = New Dsr_GatePassReportMbGeneral
                    Case 23: I_Print = New Dsr_SaleInvoiceReportMbGeneral

                    Case 24
                        ' This procedure restages tmp_pendingtrans for the current user before the
                        ' layout reads it.
                        Dim cmd_report_Pending As New MySqlCommand("proc_pendingtrans", conn)
                        cmd_report_Pending.CommandType = CommandType.StoredProcedure
                        Dim loc As Object = cmd_report_Pending.Parameters.Add("v_company_id", MySqlDbType.Int64)
                        loc.Value = Cmb_Companies.SelectedValue
                        Dim prm4 As Object = cmd_report_Pending.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64)
                        prm4.Value = Cmb_FiscalYear.SelectedValue
                        ' The pending procedure takes a single voucher type parameter named
                        ' v_vouchertype_id, filled with the base transaction type. Unlike the
                        ' import case, PendingTrans_VoucherType_Id is not passed here.
                        Dim prm4_2 As Object = cmd_report_Pending.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64)
                        prm4_2.Value = baseTrans_VoucherType_Id
                        Dim prm45 As Object = cmd_report_Pending.Parameters.Add("v_user_id", MySqlDbType.Int64)
                        prm45.Value = CurrentUser_Id
                        cmd_report_Pending.ExecuteNonQuery()
                        ' Only this pending layout also drops rows with a zero bal_qty; the job
                        ' variant in case 30 keeps them.
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {tmp_pendingtrans.bal_qty}<>0  and {tmp_pendingtrans.user_id}=" & CurrentUser_Id
                        ' Reads tmp_pendingtrans, which the two appended filters limit to non-zero
                        ' balances for this user. For user 5, for example, the formula gains " and
                        ' {tmp_pendingtrans.bal_qty}<>0  and {tmp_pendingtrans.user_id}=5".
                        I_Print = New Dsr_PendingTransReportGeneral

                    Case 25: I_Print = New Dsr_DailySalesReportMbGeneral

                    Case 26: I_Print = New Dsr_SaleTaxInvoiceReport_IMEI_General
                    Case 27: I_Print = New Dsr_PnLReport_IMEI_General

                    Case 28
                        I_Print = New Dsr_SaleTaxInvoiceReportSaverGeneral
                    Case 29
                        I_Print = New Dsr_PnLReportSaverGeneral

                    Case 30
                        ' This refills the same tmp_pendingtrans table through the job procedure,
                        ' and the user_id filter keeps other users' rows out.
                        Dim cmd_report_Pending As New MySqlCommand("proc_pendingtrans_job", conn)
                        cmd_report_Pending.CommandType = CommandType.StoredProcedure
                        Dim loc As Object = cmd_report_Pending.Parameters.Add("v_company_id", MySqlDbType.Int64)
                        loc.Value = Cmb_Companies.SelectedValue
                        Dim prm4 As Object = cmd_report_Pending.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64)
                        prm4.Value = Cmb_FiscalYear.SelectedValue
                        ' The job procedure is called with the same four parameter names and
                        ' values as proc_pendingtrans in case 24.
                        Dim prm4_2 As Object = cmd_report_Pending.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64)
                        prm4_2.Value = baseTrans_VoucherType_Id
                        Dim prm45 As Object = cmd_report_Pending.Parameters.Add("v_user_id", MySqlDbType.Int64)
                        prm45.Value = CurrentUser_Id
                        cmd_report_Pending.ExecuteNonQuery()
                        ' With CurrentUser_Id 5, for example, the formula ends in " and
                        ' {tmp_pendingtrans.user_id}=5", and no balance filter is added.
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {tmp_pendingtrans.user_id}=" & CurrentUser_Id
                        I_Print = New Dsr_PendingTransReportGeneral_Job

                End Select

            ' The brief family uses PrintType2_Id. It has a case 4 layout that the general family
            ' lacks, and no cases for types 6, 7 or 10, which therefore end in "Not Applicable".
            Case Cmd_Brief.Name
                Select Case PrintType2_Id

                    Case 1
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioBrief
                    Case 2
                        I_Print = New Dsr_PnLReportGarderioBrief
                    Case 3
                        I_Print = New Dsr_SaleTaxInvoiceReport_QualeVex_Brief
                    Case 4
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioBrief_WO_GSTNTN
                    Case 5
                        I_Print = New Dsr_SaleTaxInvoiceReportImportLandedCostBrief

                    Case 8
                        I_Print = New Dsr_SaleTaxInvoiceReportRalneRexBrief
                    Case 9
                        I_Print = New Dsr_PnLReportRalneRexBrief

                    Case 11: I_Print = New Dsr_SaleTaxInvoiceReport_WG_Brief

                    Case 12
                        ' This refills tmp_importtrans in the same way as the general import case,
                        ' so the brief layout reads fresh rows for this user only.
                        Dim cmd_Report_Trans As New MySqlCommand("proc_importTrans", conn)
                        cmd_Report_Trans.CommandType = CommandType.StoredProcedure
                        Dim loc As Object = cmd_Report_Trans.Parameters.Add("v_company_id", MySqlDbType.Int64)
                        loc.Value = Cmb_Companies.SelectedValue
                        Dim prm4 As Object = cmd_Report_Trans.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64)
                        prm4.Value = Cmb_FiscalYear.SelectedValue
                        Dim prm4_2 As Object = cmd_Report_Trans.Parameters.Add("v_import_vouchertype_id", MySqlDbType.Int64)
                        prm4_2.Value = baseTrans_VoucherType_Id
                        Dim prm4_3 As Object = cmd_Report_Trans.Parameters.Add("v_serices_vouchertype_id", MySqlDbType.Int64)
                        prm4_3.Value = PendingTrans_VoucherType_Id
                        Dim prm45 As Object = cmd_Report_Trans.Parameters.Add("v_user_id", MySqlDbType.Int64)
                        prm45.Value = CurrentUser_Id
                        cmd_Report_Trans.ExecuteNonQuery()
                        ' For user 5, for example, the formula becomes the MakeCriteria text
                        ' followed by " and {tmp_importtrans.user_id}=5".
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {tmp_importtrans.user_id}=" & CurrentUser_Id
                        I_Print = New Dsr_SaleTaxInvoiceReport_GST_Import_Brief
                    Case 15: I_Print = New Dsr_SaleTaxInvoiceReportJewellerBrief
                    Case 16: I_Print = New Dsr_PnLReportJewellerBrief
                    Case 17: I_Print = New Dsr_IssueOfMaterialReportBrief
                    Case 18: I_Print = New Dsr_ProductionofGoodsReportBrief
                    Case 26
                        I_Print = New Dsr_SaleTaxInvoiceReport_IMEI_Brief
                    Case 27
                        I_Print = New Dsr_PnLReport_IMEI_Brief
                    Case 28
                        I_Print = New Dsr_SaleTaxInvoiceReportSaverBrief
                    Case 29
                        I_Print = New Dsr_PnLReportSaverBrief
                    Case 30
                        ' This refills tmp_pendingtrans through the job procedure before the brief
                        ' job layout reads it.
                        Dim cmd_report_Pending As New MySqlCommand("proc_pendingtrans_job", conn)
                        cmd_report_Pending.CommandType = CommandType.StoredProcedure
                        Dim loc As Object = cmd_report_Pending.Parameters.Add("v_company_id", MySqlDbType.Int64)
                        loc.Value = Cmb_Companies.SelectedValue
                        Dim prm4 As Object = cmd_report_Pending.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64)
                        prm4.Value = Cmb_FiscalYear.SelectedValue
                        Dim prm4_2 As Object = cmd_report_Pending.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64)
                        prm4_2.Value = baseTrans_VoucherType_Id
                        Dim prm45 As Object = cmd_report_Pending.Parameters.Add("v_user_id", MySqlDbType.Int64)
                        prm45.Value = CurrentUser_Id
                        cmd_report_Pending.ExecuteNonQuery()
                        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {tmp_pendingtrans.user_id}=" & CurrentUser_Id
                        ' The brief job layout reads the same restaged tmp_pendingtrans rows as
                        ' the general job layout, limited to this user.
                        I_Print = New Dsr_PendingTransReportBrief_Job

                End Select
            ' Day-wise reads its own PrintType0_Id and has no case for types 12, 24 or 30, so no
            ' staging procedure ever runs for this family.
            Case Cmd_DayWise.Name
                Select Case PrintType0_Id
                    Case 1
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioDayWise

                    Case 2
                        I_Print = New Dsr_PnLReportGarderioDayWise
                    Case 3
                        I_Print = New Dsr_SaleTaxInvoiceReport_QualeVex_DayWise
                    Case 5
                        I_Print = New Dsr_SaleTaxInvoiceReportImportLandedCostDayWise
                    Case 8
                        I_Print = New Dsr_SaleTaxInvoiceReportRalneRexDayWise
                    Case 9
                        I_Print = New Dsr_PnLReportRalneRexDayWise

                    Case 11: I_Print = New Dsr_SaleTaxInvoiceReport_WG_DayWise

                    Case 15 : I_Print = New Dsr_SaleTaxInvoiceReportJewellerDayWise
                    Case 16 : I_Print = New Dsr_PnLReportJewellerDayWise
                    Case 17 : I_Print = New Dsr_IssueOfMaterialReportDayWise
                    Case 18 : I_Print = New Dsr_ProductionofGoodsReportDayWise
                    Case 26
                        I_Print = New Dsr_SaleTaxInvoiceReport_IMEI_DayWise
                    Case 27
                        I_Print = New Dsr_PnLReport_IMEI_DayWise
                    Case 28
                        I_Print = New Dsr_SaleTaxInvoiceReportSaverDayWise
                    Case 29
                        I_Print = New Dsr_PnLReportSaverDayWise
                End Select
            ' Item-wise detail uses PrintType3_Id. Type 10 maps to a different layout series here
            ' than in the general family, so the same id does not pick matching layouts across
            ' buttons.
            Case Cmd_ItemWiseDetail.Name
                Select Case PrintType3_Id
                    Case 1
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioItemGeneral
                    Case 2
                        I_Print = New Dsr_PnLReportGarderioItemGeneral
                    Case 3
                        I_Print = New Dsr_SaleTaxInvoiceReport_QualeVex_ItemGeneral
                    Case 4
                        I_Print = New Dsr_SaleTaxInvoiceReportJeItemGeneral
                    Case 5
                        I_Print = New Dsr_SaleTaxInvoiceReportImportLandedCostItemGeneral
                    Case 7
                        I_Print = New Dsr_TransferReportItem3
                    Case 8
                        I_Print = New Dsr_SaleTaxInvoiceReportRalneRexItemGeneral
                    Case 9
                        I_Print = New Dsr_PnLReportRalneRexItemGeneral
                    Case 10
                        I_Print = New Dsr_SaleTaxInvoiceReportRalneRexItemCT
                    Case 11: I_Print = New Dsr_SaleTaxInvoiceReport_WG_ItemGeneral

                    Case 14 : I_Print = New Dsr_DcReportItemGeneral
                    Case 15 : I_Print = New Dsr_SaleTaxInvoiceReportJewellerItemGeneral
                    Case 16 : I_Print = New Dsr_PnLReportJewellerItemGeneral
                    Case 17 : I_Print = New Dsr_IssueOfMaterialReportItemGeneral
                    Case 18 : I_Print = New Dsr_ProductionofGoodsReportItemGeneral

                    Case 26
                        I_Print = New Dsr_SaleTaxInvoiceReport_IMEI_ItemGeneral
                    Case 27
                        I_Print = New Dsr_PnLReport_IMEI_ItemGeneral
                    Case 28
                        I_Print = New Dsr_SaleTaxInvoiceReportSaverItemGeneral
                    Case 29
                        I_Print = New Dsr_PnLReportSaverItemGeneral

                End Select
            ' Party-wise detail uses PrintType4_Id and has no layouts for types 3, 4, 5, 7 or 10,
            ' so those end in "Not Applicable".
            Case Cmd_PartyWiseDetail.Name
                Select Case PrintType4_Id
                    Case 1
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioPartyGeneral
                    Case 2
                        I_Print = New Dsr_PnLReportGarderioPartyGeneral

                    Case 8
                        I_Print = New Dsr_SaleTaxInvoiceReportRalneRexPartyGeneral
                    Case 9
                        I_Print = New Dsr_PnLReportRalneRexPartyGeneral
                    Case 11: I_Print = New Dsr_SaleTaxInvoiceReport_WG_PartyGeneral

                    Case 14 : I_Print = New Dsr_DcReportPartyGeneral
                    Case 15 : I_Print = New Dsr_SaleTaxInvoiceReportJewellerPartyGeneral
                    Case 16 : I_Print = New Dsr_PnLReportJewellerPartyGeneral
                    Case 17 : I_Print = New Dsr_IssueOfMaterialReportPartyGeneral
                    Case 18 : I_Print = New Dsr_ProductionofGoodsReportPartyGeneral

                    Case 26
                        I_Print = New Dsr_SaleTaxInvoiceReport_IMEI_PartyGeneral
                    Case 27
                        I_Print = New Dsr_PnLReport_IMEI_PartyGeneral
                    Case 28
                        I_Print = New Dsr_SaleTaxInvoiceReportSaverPartyGeneral
                    Case 29
                        I_Print = New Dsr_PnLReportSaverPartyGeneral

                End Select
            ' Item-wise brief uses PrintType5_Id, the same id that class-wise brief and item
            ' day-wise read below, so its value decides the layout of all three reports.
            Case Cmd_ItemWiseBrief.Name
                Select Case PrintType5_Id
                    Case 1
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioItemSummary
                    Case 2
                        I_Print = New Dsr_PnLReportGarderioItemBrief
                    Case 3
                        I_Print = New Dsr_SaleTaxInvoiceReport_QualeVex_ItemSummary
                    Case 4
                        I_Print = New Dsr_SaleTaxInvoiceReportJeItemSummary
                    Case 5
                        I_Print = New Dsr_SaleTaxInvoiceReportImportLandedCostItemSummary
                    Case 7
                        I_Print = New Dsr_TransferReportItem3Summary
                    Case 8
                        I_Print = New Dsr_SaleTaxInvoiceReportRalneRexItemSummary
                    Case 9
                        I_Print = New Dsr_PnLReportRalneRexItemBrief
                    Case 11: I_Print = New Dsr_SaleTaxInvoiceReport_WG_ItemSummary

                    Case 14 : I_Print = New Dsr_DcReportItemSummary
                    Case 15 : I_Print = New Dsr_SaleTaxInvoiceReportJewellerItemSummary
                    Case 16 : I_Print = New Dsr_PnLReportJewellerItemBrief
                    Case 17 : I_Print = New Dsr_IssueOfMaterialReportItemSummary
                    Case 18 : I_Print = New Dsr_ProductionofGoodsReportItemSummary

                    Case 26
                        I_Print = New Dsr_SaleTaxInvoiceReport_IMEI_ItemSummary
                    Case 27
                        I_Print = New Dsr_PnLReport_IMEI_ItemBrief
                    Case 28
                        I_Print = New Dsr_SaleTaxInvoiceReportSaverItemSummary
                    Case 29
                        I_Print = New Dsr_PnLReportSaverItemBrief

                End Select
            Case Cmd_ItemClassWiseBrief.Name
                ' Class-wise brief uses the same PrintType5_Id as item-wise brief. Types 2, 16, 27
                ' and 29 reuse the item-brief profit-and-loss layout here.
                Select Case PrintType5_Id
                    Case 1
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioItemClassSummary
                    Case 2
                        I_Print = New Dsr_PnLReportGarderioItemBrief
                    ' For types 3, 4 and 5 this button gives the same layout as item-wise brief
                    ' does.
                    Case 3
                        I_Print = New Dsr_SaleTaxInvoiceReport_QualeVex_ItemSummary
                    Case 4
                        I_Print = New Dsr_SaleTaxInvoiceReportJeItemSummary
                    Case 7
                        ' Type 7 has an item summary layout in the item-wise brief family but none
                        ' here. This branch restores the button itself because it leaves before
                        ' the common check.
                        MsgBox("Not Applicable") : sender.Enabled = True : Exit Sub
                    Case 5
                        I_Print = New Dsr_SaleTaxInvoiceReportImportLandedCostItemSummary
                    Case 11 : I_Print = New Dsr_SaleTaxInvoiceReport_WG_ItemClassSummary


                    Case 14 : I_Print = New Dsr_DcReportItemClassSummary
                    Case 15 : I_Print = New Dsr_SaleTaxInvoiceReportJewellerItemClassSummary
                    Case 16 : I_Print = New Dsr_PnLReportJewellerItemBrief
                    Case 17 : I_Print = New Dsr_IssueOfMaterialReportItemClassSummary
                    Case 18 : I_Print = New Dsr_ProductionofGoodsReportItemClassSummary
                    Case 26
                        I_Print = New Dsr_SaleTaxInvoiceReport_IMEI_ItemClassSummary
                    Case 27
                        I_Print = New Dsr_PnLReport_IMEI_ItemBrief
                    Case 28
                        I_Print = New Dsr_SaleTaxInvoiceReportSaverItemClassSummary
                    Case 29
                        I_Print = New Dsr_PnLReportSaverItemBrief

                End Select
            ' Party-wise brief uses PrintType6_Id with nearly the same types as party-wise detail,
            ' but it has no case for type 14.
            Case Cmd_PartyWiseBrief.Name
                Select Case PrintType6_Id
                    Case 1
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioPartySummary
                    Case 2
                        I_Print = New Dsr_PnLReportGarderioPartyBrief

                    Case 8
                        I_Print = New Dsr_SaleTaxInvoiceReportRalneRexPartySummary
                    Case 9
                        I_Print = New Dsr_PnLReportRalneRexPartyBrief

                    Case 11 : I_Print = New Dsr_SaleTaxInvoiceReport_WG_PartySummary

                    Case 15 : I_Print = New Dsr_SaleTaxInvoiceReportJewellerPartySummary
                    Case 16 : I_Print = New Dsr_PnLReportJewellerPartyBrief
                    Case 17 : I_Print = New Dsr_IssueOfMaterialReportPartySummary
                    Case 18 : I_Print = New Dsr_ProductionofGoodsReportPartySummary
                    Case 26
                        I_Print = New Dsr_SaleTaxInvoiceReport_IMEI_PartySummary
                    Case 27
                        I_Print = New Dsr_PnLReport_IMEI_PartyBrief
                    Case 28
                        I_Print = New Dsr_SaleTaxInvoiceReportSaverPartySummary
                    Case 29
                        I_Print = New Dsr_PnLReportSaverPartyBrief

                End Select
            ' Monthly rep-wise has layouts only for types 1 and 11 of PrintType7_Id; any other
            ' value ends in "Not Applicable".
            Case Cmd_MonthlyRepWise.Name
                Select Case PrintType7_Id
                    Case 1 : I_Print = New Dsr_SaleTaxInvoiceReportGarderioRepMonthlyCrossTab
                    Case 11 : I_Print = New Dsr_SaleTaxInvoiceReport_WG_RepMonthlyCrossTab
                End Select
            ' Against-voucher detail has a layout only when PrintType8_Id is 1.
            Case Cmd_AgainstVoucherDetail.Name
                Select Case PrintType8_Id
                    Case 1 : I_Print = New Dsr_SaleTaxInvoiceReportGarderioAgainstVoucherDetailed
                End Select
            Case Cmd_ItemDayWise.Name
                ' Item day-wise also uses PrintType5_Id. Ids with no case here leave I_Print as
                ' Nothing, and the check after this Select says "Not Applicable".
                Select Case PrintType5_Id
                    Case 1
                        I_Print = New Dsr_SaleTaxInvoiceReportGarderioDayItem
                    ' These types exit here with the same message and button restore that the
                    ' check after the Select gives to unlisted types such as 3.
                    Case 2, 7, 15, 16, 27
                        MsgBox("Not Applicable") : sender.Enabled = True : Exit Sub
                    ' These three print types share one day-item layout.
                    Case 14, 26, 28 : I_Print = New Dsr_DcReportDayItem
                End Select

        End Select
        ' Reached with I_Print still Nothing when the family has no case for its print type, for
        ' example PrintType7_Id = 2 on the monthly rep-wise button, or when the button name
        ' matches no family case. The button is enabled again before leaving.
        If I_Print Is Nothing Then MsgBox("Not Applicable") : sender.Enabled = True : Exit Sub

        ' This joins the customertype_name of each checked item with commas, for example
        ' "Retail,Wholesale". With nothing checked it stays empty and adds no line.
        Dim criteria As String = ""
        ' Each checked item is indexed late-bound by the column name customertype_name, so the
        ' list's items must expose that column through a default indexer. The checked order sets
        ' the order of the names.
        For Each rw In Lst_Representative_n.CheckedItems
            ' IIf evaluates both of its branches, so both expressions are built on every pass;
            ' only the chosen one is kept.
            criteria = IIf(Len(criteria) = 0, rw("customertype_name").ToString, criteria & "," & rw("customertype_name").ToString)

        Next

        ' Every layout that can be picked above must hold text objects named Txt_Heading1 and
        ' Txt_Heading2.
        T_Object = I_Print.ReportDefinition.ReportObjects.Item("Txt_Heading1")
        ' PrintText1 and PrintText2 go into the two heading objects. The object found by name must
        ' be a text object, because it is assigned to a TextObject variable.
        T_Object.Text = PrintText1

        T_Object = I_Print.ReportDefinition.ReportObjects.Item("Txt_Heading2")
        T_Object.Text = PrintText2

        Dim _Criteria As String = ""
        ' Each filter line is added only when its field has a value, and each starts with a line
        ' break.
        _Criteria = _Criteria & IIf(Txt_InvFrom.Text = "", "", vbCrLf & "From # " & Txt_InvFrom.Text) & IIf(Txt_InvTo.Text = "", "", vbCrLf & "To # " & Txt_InvTo.Text)
        ' The dates appear only when the picker's check box is ticked, and they use the picker's
        ' display text.
        _Criteria = _Criteria & IIf(Dt_From.Checked = False, "", vbCrLf & "From date: " & Dt_From.Text) & IIf(Dt_To.Checked = False, "", vbCrLf & "To Date: " & Dt_To.Text)

        ' The party line is tested on MyText, while the other multi-selects below are tested on
        ' MyId.
        _Criteria = _Criteria & IIf(SlcMultiCombo_Customer.MyText = "", "", vbCrLf & "Party: " & SlcMultiCombo_Customer.MyText & "(" & SlcMultiCombo_Customer.MyId & ")")
        ' With MyText "Soap" and MyId "12", for example, this adds a line reading "Item:
        ' Soap(12)". An empty MyId drops the line even when text has been typed in the combo.
        _Criteria = _Criteria & IIf(SlcMultiCombo_Item.MyId = "", "", vbCrLf & "Item: " & SlcMultiCombo_Item.MyText & "(" & SlcMultiCombo_Item.MyId & ")")
        _Criteria = _Criteria & IIf(SlcMultiCombo_ItemType.MyId = "", "", vbCrLf & "Item Type: " & SlcMultiCombo_ItemType.MyText & "(" & SlcMultiCombo_ItemType.MyId & ")")
        _Criteria = _Criteria & IIf(SlcMultiCombo_CustType.MyId = "", "", vbCrLf & "Party Type/Saleman: " & SlcMultiCombo_CustType.MyText & "(" & SlcMultiCombo_CustType.MyId & ")")
        ' Ref. and Remarks print the raw text box contents, with no id in parentheses.
        _Criteria = _Criteria & IIf(Txt_Ref.Text = "", "", vbCrLf & "Ref.: " & Txt_Ref.Text)
        _Criteria = _Criteria & IIf(Txt_Remarks.Text = "", "", vbCrLf & "Remarks: " & Txt_Remarks.Text)
        _Criteria = _Criteria & IIf(SlcMultiCombo_Location.MyId = "", "", vbCrLf & "Location: " & SlcMultiCombo_Location.MyText & "(" & SlcMultiCombo_Location.MyId & ")")
        _Criteria = _Criteria & IIf(SlcMultiCombo_Representative.MyId = "", "", vbCrLf & "Rep.: " & SlcMultiCombo_Representative.MyText & "(" & SlcMultiCombo_Representative.MyId & ")")
        ' This second "Rep.:" line lists the checked representative types built above, separate
        ' from the representative combo on the line before.
        _Criteria = _Criteria & IIf(criteria = "", "", vbCrLf & "Rep.: " & criteria)
        ' Rep. Head is the combo that lists non-postable representative entries, and its line
        ' appears only once an id has been chosen.
        _Criteria = _Criteria & IIf(SlcMultiCombo_RepHead.MyId = "", "", vbCrLf & "Rep. Head: " & SlcMultiCombo_RepHead.MyText & "(" & SlcMultiCombo_RepHead.MyId & ")")
        ' Middleman and Zone follow the same text-then-id pattern, tested on MyId.
        _Criteria = _Criteria & IIf(SlcMultiCombo_Middleman.MyId = "", "", vbCrLf & "Middleman: " & SlcMultiCombo_Middleman.MyText & "(" & SlcMultiCombo_Middleman.MyId & ")")
        _Criteria = _Criteria & IIf(SlcMultiCombo_Zone.MyId = "", "", vbCrLf & "Zone: " & SlcMultiCombo_Zone.MyText & "(" & SlcMultiCombo_Zone.MyId & ")")
        ' The caption comes from the on-screen label, so the report wording follows whatever the
        ' label shows.
        _Criteria = _Criteria & IIf(SlcMultiCombo_Origin.MyId = "", "", vbCrLf & Lbl_Origin.Text & ": " & SlcMultiCombo_Origin.MyText & "(" & SlcMultiCombo_Origin.MyId & ")")
        ' If Lbl_BrandCust shows "Brand" and the combo holds "Alpha" with id 7, for example, the
        ' line reads "Brand: Alpha(7)".
        _Criteria = _Criteria & IIf(SlcMultiCombo_BrandCust.MyId = "", "", vbCrLf & Lbl_BrandCust.Text & ": " & SlcMultiCombo_BrandCust.MyText & "(" & SlcMultiCombo_BrandCust.MyId & ")")

        ' The group captions are also taken from their labels.
        _Criteria = _Criteria & IIf(SlcMultiCombo_Group1.MyId = "", "", vbCrLf & Lbl_Group1.Text & ": " & SlcMultiCombo_Group1.MyText & "(" & SlcMultiCombo_Group1.MyId & ")")
        _Criteria = _Criteria & IIf(SlcMultiCombo_Group2.MyId = "", "", vbCrLf & Lbl_Group2.Text & ": " & SlcMultiCombo_Group2.MyText & "(" & SlcMultiCombo_Group2.MyId & ")")

        ' One ParameterFields collection carries one ParameterField, which carries one discrete
        ' value. All three objects are built fresh on each click.
        Dim ParameterFieldInfos As New CrystalDecisions.Shared.ParameterFields
        Dim ParameterFieldInfo As New CrystalDecisions.Shared.ParameterField
        Dim ParameterValues As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The name must match a parameter field called CriteriaText in every layout, or the filter
        ' text will not reach the report.
        ParameterFieldInfo.ParameterFieldName = "CriteriaText"
        ' Trim removes surrounding spaces from the combined text. When no filter has a value, the
        ' parameter is an empty string.
        ParameterValues.Value = Trim(_Criteria)
        ParameterFieldInfo.CurrentValues.Add(ParameterValues)
        ParameterFieldInfos.Add(ParameterFieldInfo)
        ' The parameter and selection formula are set on the viewer, not on the report object, and
        ' they apply when the report source is assigned and shown.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = ParameterFieldInfos
        ' The source is assigned after the formula and parameter, so the viewer uses both when it
        ' renders I_Print. A later click replaces the source on the same viewer.
        Frm_PrintPreview.rpt_Viewer.ReportSource = I_Print
        ' The preview opens as a child of the main MDI window.
        Frm_PrintPreview.MdiParent = mdiMain
        ' The test uses the original button name, so only WA buttons take the Send_WA path, and
        ' they pass the same trimmed criteria text as the report parameter. The viewer has been
        ' given the source either way, but the preview form is shown only for plain buttons.
        If sender.name.EndsWith("WA") Then Send_WA(I_Print, Trim(_Criteria)) Else Frm_PrintPreview.Show()
        ' The button is enabled again only after the preview has been shown.
        sender.Enabled = True
    End Sub
#End Region
End Class
