Imports MySql.Data.MySqlClient

' Item entry and the small handlers of this screen that no piece of the class held.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

#Region "Item entry"
    ''' <summary>
    ''' Adds (or, by ItemReScan_Action, increments) a line for the item in the entry strip: by its
    ''' scan code or number when sender is the barcode box, else by the item picked in the combo.
    ''' </summary>
    Private Sub AddbyBarcode(ByVal sender As Object)
        If sender.Name = "Tb_TxtItemsBarcode" Then
            If Trim(Tb_TxtItemsBarcode.Text) = "" Then Exit Sub
            Fill_ItemDetail(sender, Trim(Tb_TxtItemsBarcode.Text), 0, 0, 0)
        Else
            If Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) = 0 Then Exit Sub
            Fill_ItemDetail(sender, "", Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId), Common.MyConvertToDecimal(Cmb_Units.SelectedValue), 0)
        End If
    End Sub

    ''' <summary>
    ''' As AddbyBarcode, for an item kept by size and colour (the two combos of the entry strip).
    ''' </summary>
    Private Sub AddbyBarcodebySizeColor(ByVal sender As Object)
        If Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) = 0 Then Exit Sub
        Fill_ItemDetail_SizeColor(sender, Trim(Tb_TxtItemsBarcode.Text), Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId), Common.MyConvertToDecimal(Cmb_Units.SelectedValue), Common.MyConvertToDecimal(Cmb_Sizes.SelectedValue), Common.MyConvertToDecimal(Cmb_Colors.SelectedValue))
    End Sub

    Private Sub Tb_TxtItemsBarcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_TxtItemsBarcode.GotFocus
        Tb_TxtItemsBarcode.SelectAll()
    End Sub

    Private Sub Tb_TxtItemsBarcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_TxtItemsBarcode.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            If Tb_TxtItemsBarcode.Text <> "" Then
                AddbyBarcode(Tb_TxtItemsBarcode)
                Tb_TxtItemsBarcode.Text = ""
                Tb_TxtItemsBarcode.Focus()
            Else
                Blank_TlpItemEntry()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the item entry strip (the same fields Blank_All clears).
    ''' </summary>
    Private Sub Blank_TlpItemEntry()
        Tb_TxtItemsBarcode.Text = ""
        tb_LblItemLocalId.Text = 0
        SlcMultiCombo_ItemAddbyBarcode.MyId = 0
        SlcMultiCombo_ItemAddbyBarcode.MyText = ""
        Tb_TxtItemsQtyC.Text = 0
        Tb_TxtItemsSaving.Text = 0
        Tb_TxtItemsMRP.Text = 0
        Tb_TxtItemsRateC.Text = 0
        Tb_TxtItemsSaleRate.Text = 0
        Tb_TxtItemsDiscPercent.Text = 0
        Tb_TxtItemsDiscValue.Text = 0
        Tb_TxtItemsDisc2Percent.Text = 0
        Tb_TxtItemsDisc2Value.Text = 0
        Tb_TxtItemsTaxPercent.Text = 0
        Tb_TxtItemsTaxValue.Text = 0
        Tb_TxtItemsTax2Percent.Text = 0
        Tb_TxtItemsTax2Value.Text = 0
        Tb_TxtItemsMinRate.Text = 0
        Tb_TxtItemsBalQtyC.Text = 0
        Tb_TxtItemsCostRate.Text = 0
    End Sub

    ''' <summary>
    ''' Entering a cell of the line grid reloads the entry strip from that line (through the timer,
    ''' so scrolling fast loads once).
    ''' </summary>
    Private Sub Grd_SaleTax_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grd_SaleTax.CellEnter
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        Tmr_GridCellEnter.Enabled = False
        Tmr_GridCellEnter.Enabled = True
    End Sub

    Private Sub showTb_ItemBalance()
        If Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) = 0 Then Exit Sub
        Dim Bal As Decimal = Common.itemBalance(Common.MyConvertToDecimal(SlcMultiCombo_FromLocation.MyId), SlcMultiCombo_ItemAddbyBarcode.MyId, Now, "", 0, "", "", "", "", "", "", StockEntries, 1, False, #1/1/1901#)
        Tb_TxtItemsBalQtyC.Text = Common.MyConvertToCurrency_X(Bal, Decimals)
        Tb_TxtItemsBalQtyCPL.Text = ItemBal_CPL(Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId), Bal)
    End Sub

    Private Sub ShowTb_ItemCost()
        If Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) = 0 Or Not IsNumeric(Cmb_UnitRate.SelectedValue) Then Exit Sub
        Dim objitemD As iDetail = Item_Detail(Me, Item_VoucherTypeId, Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "", SlcMultiCombo_ItemAddbyBarcode.MyId, "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, Cmb_UnitRate.SelectedValue, 0)
        Tb_TxtItemsCostRate.Text = objitemD.Current_Cost * objitemD.UnitRateEqualTo
    End Sub

    ''' <summary>
    ''' Keeps the compact-serial switch in step with the serial grid once it is filled (the line
    ''' editor and the line delete read it).
    ''' </summary>
    Private Sub Fill_Serial()
        If Grd_Serial.Visible = True Then Serialized_Inventory_Compact = 1 Else Serialized_Inventory_Compact = 0
    End Sub

    ''' <summary>
    ''' Lists the job links (saletax_d_jobs) of this invoice's lines in Grd_Job, in the columns the
    ''' jobs dialog writes.
    ''' </summary>
    Private Sub fill_Detail_Jobs()
        ' The current cell is let go first: under Mono, removing the column it sits in throws.
        Grd_Job.CurrentCell = Nothing
        Grd_Job.ColumnCount = 0
        CreateTextBoxCol(Grd_Job, "saletaxjob_id", False, 0)
        CreateTextBoxCol(Grd_Job, "saletaxd_id", False, 0)
        CreateTextBoxCol(Grd_Job, "BeamWaft_Id", False, 0)
        CreateTextBoxCol(Grd_Job, "Beam/Waft", True, 0)
        CreateTextBoxCol(Grd_Job, "Against_VoucherTypeId", False, 0)
        CreateTextBoxCol(Grd_Job, "Against Voucher", True, 0)
        CreateTextBoxCol(Grd_Job, "AgainstVoucher_mId", False, 0)
        CreateTextBoxCol(Grd_Job, "Voucher Detail", True, 0)
        CreateTextBoxCol(Grd_Job, "AgainstVoucher_dId", False, 0)
        CreateTextBoxCol(Grd_Job, "Item Detail", True, 0)
        CreateTextBoxCol(Grd_Job, "Item Qty.", True, 0)
        CreateTextBoxCol(Grd_Job, "Item Checked", True, 0)
        CreateTextBoxCol(Grd_Job, "Item Bal.", True, 0)
        CreateTextBoxCol(Grd_Job, "Against " & Qty_Caption, Wastage_Visible = 1, 0)
        CreateTextBoxCol(Grd_Job, "AgainstQtyUnit_id", False, 0)
        CreateTextBoxCol(Grd_Job, "Raise " & Qty_Caption, Wastage_Visible = 1, 0)
        CreateTextBoxCol(Grd_Job, "RaiseQtyUnit_id", False, 0)
        CreateTextBoxCol(Grd_Job, "Raise %", Wastage_Visible = 1, 0)
        CreateTextBoxCol(Grd_Job, "Wastage " & Qty_Caption, Wastage_Visible = 1, 0)
        CreateTextBoxCol(Grd_Job, "WastageQtyUnit_id", False, 0)
        CreateTextBoxCol(Grd_Job, "Wastage %", Wastage_Visible = 1, 0)
        CreateTextBoxCol(Grd_Job, "Total Qty.", Wastage_Visible = 1, 0)
        CreateTextBoxCol(Grd_Job, "TotalQtyUnit_id", False, 0)
        CreateTextBoxCol(Grd_Job, "Edit_Status", False, 0)

        ' The document and job line are named as the dialog's lists name them.
        Dim cmd As New MySqlCommand("select j.*, ifnull(vt.vouchertype_name,'') as AgainstVoucher_Name, " & _
                                    " ifnull(Concat('# [',am.Display_Id,'] Dt: [',DATE_FORMAT(am.dated,'%d %b %y'),'] ',ac.customer_name, ' ' , am.ref_no),'') as Voucher_Detail, ifnull(ji.item_name,'') as Item_Detail " & _
                                    " from saletax_d_jobs j inner join saletax_d d on j.saletaxd_id=d.saletaxd_id " & _
                                    " left join vouchertype vt on vt.vouchertype_id=j.Against_VoucherTypeId " & _
                                    " left join saletax_m am on am.saletaxm_id=j.Against_mId left join customers ac on ac.customer_id=am.customer_id " & _
                                    " left join saletax_d jd on jd.saletaxd_id=j.Job_SaleTaxdId left join items ji on ji.item_id=jd.item_id " & _
                                    " where d.saletaxm_id=@m order by d.seq_id, j.seq_id", conn)
        cmd.Parameters.AddWithValue("@m", Common.MyConvertToDecimal(Txt_Id.Text))
        Dim ds As New DataSet
        Dim adp As New MySqlDataAdapter(cmd)
        adp.Fill(ds, "saletax_d_jobs")
        For Each dr As DataRow In ds.Tables(0).Rows
            Grd_Job.Rows.Add(dr("saletaxjob_id"), dr("saletaxd_id"), dr("BeamWaft_Id"), IIf(dr("BeamWaft_Id") = 1, "Waft", "Beam"), _
                             dr("Against_VoucherTypeId"), dr("AgainstVoucher_Name"), dr("Against_mId"), dr("Voucher_Detail"), dr("Job_SaleTaxdId"), dr("Item_Detail"), _
                             dr("Job_Qty"), dr("Checked_Qty"), dr("Bal_Qty"), dr("AgainstQty"), dr("AgainstQtyUnit_id"), dr("RaiseQty"), dr("RaiseQtyUnit_id"), _
                             dr("RaisePercent"), dr("WastageQty"), dr("WastageQtyUnit_id"), dr("WastagePercent"), dr("TotalQty"), dr("TotalQtyUnit_id"), _
                             Common.Detail_EditStatus.Original)
        Next
    End Sub
#End Region

#Region "Party and totals"
    ''' <summary>
    ''' Looks the party up by the number in Txt_CustId (as pressing Enter there does).
    ''' </summary>
    Private Sub get_cust_by_displayid()
        Txt_CustId_KeyPress(Txt_CustId, New KeyPressEventArgs(Chr(13)))
    End Sub

    ' Attached by Blank_All to Txt_ServiceCharges.TextChanged.
    Private Sub Txt_ServiceCharges_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        update_Net_2()
    End Sub

    ' Attached by Blank_All to Txt_AmountAdjustedCash.TextChanged.
    Private Sub Txt_Paid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        update_Net_2()
    End Sub

    Private Sub Cmb_CashCarryDiscount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_CashCarryDiscount.SelectedIndexChanged, Cmb_CashCarryDiscount2.SelectedIndexChanged
        If sender Is Nothing Then Exit Sub
        update_Net_2()
    End Sub

    ''' <summary>
    ''' The currency list: postable rows of CurrencyVoucherType_Id for the company and year. The
    ''' same list serves the invoice currency and the exchange-rate currency.
    ''' </summary>
    Public Sub Cmb_Currency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.DropDown, Cmb_CurrExchangeRate.DropDown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & CurrencyVoucherType_Id, "")
    End Sub

    Private Sub cmb_AgainstVoucher_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cmb_AgainstVoucher.DropDown
        fill_AgainstVoucher()
        SlcMultiCombo_AgainstVoucher.MyId = ""
        SlcMultiCombo_AgainstVoucher.MyText = ""
    End Sub

    Public Sub fill_AgainstVoucher()
        If Len(Against_VoucherTypeId) > 0 Then
            FillComboBox(cmb_AgainstVoucher, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", " where vouchertype.vouchertype_id in (" & Against_VoucherTypeId & ")", "")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' "WhatsApp as PDF": the current invoice, sent as Tb_ActionWA_Click sends each ticked row
    ''' (layout 206 only: exported beside the program, uploaded, sent to the invoice's number or
    ''' else the party's).
    ''' </summary>
    Private Sub Tb_Whatsapp_Click(sender As Object, e As EventArgs) Handles Tb_Whatsapp.Click
        If MyConvertToDecimal(Txt_Id.Text) = 0 Or PrintType_Id <> 206 Then Exit Sub
        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        Dim strNum As String = IIf(check4validnumber(Txt_CellNumber.Text), Txt_CellNumber.Text, Txt_CustomerCellNo.Text)
        If Not check4validnumber(strNum) Then Exit Sub
        Dim rpt As New Dsr_SaleTaxInvoicePrint_FenveRio_Multiple
        rpt.SetParameterValue("Id", Txt_Id.Text)
        rpt.SetParameterValue("PreviousBal", 0)
        Dim newFileName As String = Me.Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & Txt_DisplayId.Text & ".pdf"
        rpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, Application.StartupPath & "\" & newFileName)
        Dim request As System.Net.FtpWebRequest = System.Net.WebRequest.Create(My.Settings.FilesFtp_Url & newFileName)
        request.Credentials = New System.Net.NetworkCredential(My.Settings.FilesFtp_User, My.Settings.FilesFtp_Password)
        request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        Dim b() As Byte = IO.File.ReadAllBytes(Application.StartupPath & "\" & newFileName)
        Using s As IO.Stream = request.GetRequestStream()
            s.Write(b, 0, b.Length)
        End Using
        If WA_api_TypeId = 1 Then Whatsapp_Doc2(My.Settings.FilesLink_Url & "uploads/" & newFileName, strNum, WA_api_Param1, "Belralix")
    End Sub

End Class
