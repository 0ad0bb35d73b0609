' Saves the wastage side of a sale tax invoice as its own voucher: one header row in saletax_m,
' one saletax_d row per invoice grid row, then optional financial and stock postings. It first
' reads the wastage voucher type's settings into form-level Wastage_* fields. Those fields decide
' the signs, the default locations, which optional columns are written and whether postings run.
' Header and line values are gathered as column-name and value pairs in two-row string arrays,
' then joined straight into SQL text, with SqlText escaping the text values. The header id comes
' from the form field wastage_saletaxmId, which every line and posting reuses. The order is fixed:
' settings, header insert, log entry, one multi-row line insert, then postings.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports BarcodeLib
Imports System.Drawing.Image
Imports iGreen.Controls
Imports ThoughtWorks.QRCode.Codec
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Besides the inserts, this overwrites the form's Wastage_* settings fields and
    ''' AddorEdit_Preserved, and may set each grid row's Edit_Status cell, so callers see those
    ''' changes after it returns. wastage_saletaxmId and WastageTrans_vouchertypeid must already
    ''' hold numeric ids, because both are joined into SQL text without quotes.
    ''' </summary>
    Public Sub save_saletax_WastageTrans(ByVal e As System.EventArgs)

        ' When the wastage section is hidden, nothing is saved: no header, no lines and no
        ' postings.
        If Wastage_Visible = 0 Then Exit Sub


        ' The company, fiscal year and voucher type ids are joined into the query unquoted, so
        ' each must be numeric. Only the first row of the result is read below; any further rows
        ' are ignored.
        Dim Vch_Data_set As DataSet
        ' These are the settings for the wastage voucher type, within the selected company and
        ' fiscal year.
        Vch_Data_set = Common.MyDataSet("select * from vouchertype_trans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & WastageTrans_vouchertypeid & ")", "vouchertype_trans")


        ' When no settings row exists, every Wastage_* setting keeps whatever value it already
        ' held, and the save goes on with those values.
        If Vch_Data_set.Tables(0).Rows.Count > 0 Then
            ' Each column read here must be non-null, because CType from DBNull.Value to Integer
            ' or Long throws. QtyPositve decides the sign of most money and quantity values
            ' written below, in both the header and the lines.
            Wastage_QtyPositve = CType(Vch_Data_set.Tables(0).Rows(0).Item("QtyPositve"), Integer)
            Wastage_StkLedgerEffect = CType(Vch_Data_set.Tables(0).Rows(0).Item("StkLedgerEffect"), Integer)
            ' The from and to location defaults are not used in the header. They are written to
            ' every detail line as locationD_id and locationDTo_id.
            Wastage_LocationFromDefault_Id = CType(Vch_Data_set.Tables(0).Rows(0).Item("LocationFromDefault_Id"), Long)
            Wastage_LocationToDefault_Id = CType(Vch_Data_set.Tables(0).Rows(0).Item("LocationToDefault_Id"), Long)
            ' DetailLinked decides whether each line keeps its DC cell as dcd_id or stores 0 in
            ' that column.
            Wastage_DetailLinked = CType(Vch_Data_set.Tables(0).Rows(0).Item("DetailLinked"), Integer)
            ' This is read as a string because it may hold a comma-separated list; see
            ' Against_VoucherTypeId below.
            Wastage_Against_VoucherTypeId = CType(Vch_Data_set.Tables(0).Rows(0).Item("Against_VoucherTypeId"), String)
            ' FinancialEntries and StockEntries are read only at the very end, where a value of 1
            ' runs the matching posting after both inserts.
            Wastage_FinancialEntries = CType(Vch_Data_set.Tables(0).Rows(0).Item("FinancialEntries"), Integer)
            Wastage_StockEntries = CType(Vch_Data_set.Tables(0).Rows(0).Item("StockEntries"), Integer)
            ' This flag chooses between filled and zeroed header totals further down. The detail
            ' lines test a different field for the same purpose.
            Wastage_RateColumnVisible = CType(Vch_Data_set.Tables(0).Rows(0).Item("RateColumnVisible"), Integer)
        End If


        AddorEdit_Preserved = AddorEdit

        ' This picks the sign for the spread freight. Freight account 1 negates the freight when
        ' QtyPositve is 0, and account 2 negates it when QtyPositve is 1. Any other account value
        ' leaves the sign blank, which counts as positive at Freight_Rationalized.
        Dim n_Qty_Minus_Or_Plus As String = ""
        ' SelectedValue is an Object, so it is compared with 1 and 2 late-bound. A combo with no
        ' selection matches neither branch and leaves the sign blank.
        If Cmb_FreightAccount.SelectedValue = 1 Then
            Select Case Wastage_QtyPositve
                Case 0
                    n_Qty_Minus_Or_Plus = "-"
                Case 1
                    n_Qty_Minus_Or_Plus = "+"
            End Select
        ElseIf Cmb_FreightAccount.SelectedValue = 2 Then
            ' Account 2 uses the opposite pairing to account 1. In both branches a QtyPositve
            ' other than 0 or 1 matches no Case, so the sign stays blank. Example: account 2 with
            ' QtyPositve 1 gives "-", so each line's freight share is stored negated.
            Select Case Wastage_QtyPositve
                Case 0
                    n_Qty_Minus_Or_Plus = "+"
                Case 1
                    n_Qty_Minus_Or_Plus = "-"
            End Select
        End If

        ' Each check overwrites the last one, so the highest checked option wins. With none
        ' checked, the value stays 0.
        Dim option_selected As Integer = 0
        If Opt_PercentToAdd0.Checked = True Then option_selected = 0
        If Opt_PercentToAdd1.Checked = True Then option_selected = 1
        If Opt_PercentToAdd2.Checked = True Then option_selected = 2
        If Opt_PercentToAdd3.Checked = True Then option_selected = 3
        If Opt_PercentToAdd4.Checked = True Then option_selected = 4
        If Opt_PercentToAdd5.Checked = True Then option_selected = 5
        If Opt_PercentToAdd6.Checked = True Then option_selected = 6
        If Opt_PercentToAdd7.Checked = True Then option_selected = 7
        '*****NEXT AVAILABLE
        Dim display_id As Long
        ' Numbering is scoped by letterhead, fiscal year, company and the wastage voucher type.
        ' Wastage entries therefore get their own sequence.
        display_id = Common.NextAvailableID("saletax_m", "display_id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & WastageTrans_vouchertypeid & ")")

        ' s holds one value tuple at a time, s2 collects the tuples and s3 the column list. They
        ' are Objects, so the string tests and joins below are late-bound. s2 and s3 start as
        ' empty strings because the joins test them against "" to decide whether a comma comes
        ' first.
        Dim s As Object
        Dim s2 As Object = ""
        Dim s3 As Object = ""


        'Master
        Dim cntMaster As Object

        ' Row 0 holds column names and row 1 holds the SQL literal for each value. ReDim Preserve
        ' can only grow the last dimension, so the pairs grow along the column index. cntMaster
        ' always equals the number of pairs filled.
        Dim Trans_Master(,) As String = New String(,) {}

        ' cntMaster starts at 0, the index of the first pair to be written.
        cntMaster = 0
        ' Upper bounds in ReDim are inclusive, so (1, cntMaster) gives rows 0 and 1 and cntMaster
        ' + 1 columns. Each ReDim therefore opens exactly the slot written next, at index
        ' cntMaster, and this grow-then-fill step repeats before every pair below.
        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "saletaxm_id"
        ' The header id is wastage_saletaxmId (kept in the invoice's saletax_m row). Every line
        ' below stores the same id, and the postings are keyed by it.
        Trans_Master(1, cntMaster) = wastage_saletaxmId
        ' Every pair below repeats the same four steps: ReDim, name, value, increment. Adding a
        ' header column means adding all four lines, in that order, anywhere before the joins.
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "vouchertype_id"
        ' This is the same voucher type id that selected the settings and scoped display_id, so
        ' the header, its settings and its number all refer to one voucher type.
        Trans_Master(1, cntMaster) = WastageTrans_vouchertypeid
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "letterhead_id"
        ' This is the letterhead that scoped the NextAvailableID lookup above, so the stored
        ' number and the stored letterhead come from the same selection.
        Trans_Master(1, cntMaster) = Cmb_LetterHead.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Inv_Folio"
        ' Values are joined straight into the SQL text. Text and dates must carry their own single
        ' quotes and pass through SqlText, while numbers go in bare.
        Trans_Master(1, cntMaster) = "'" & SqlText(Txt_Folio.Text) & "'"
        cntMaster = cntMaster + 1



        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "display_id"
        ' Numbers go in bare: a display_id of 42 becomes the text 42 inside the value tuple.
        Trans_Master(1, cntMaster) = display_id
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "dated"
        ' Common.MySqlDateTime formats the date, and the single quotes are added here, because the
        ' helper's result is joined as text.
        Trans_Master(1, cntMaster) = "'" & Common.MySqlDateTime(Dt_SaleTax.Value) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ref_no"
        ' Apostrophes are turned into backticks before escaping, so this text is stored without
        ' apostrophes. Folio and cell number skip this step and keep theirs, escaped.
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Ref.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Delivery_Date"
        ' The delivery, PO, reference, cheque and cash dates are written the same way, each from
        ' its own date picker, whether or not the matching section is in use.
        Trans_Master(1, cntMaster) = "'" & Common.MySqlDateTime(Dt_Delivery.Value) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Delivery_Validity"
        ' Numeric boxes pass through Common.MyConvertToDecimal, so the value enters the SQL as a
        ' bare number rather than quoted text.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_DeliveryValidity.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "PO_Date"
        Trans_Master(1, cntMaster) = "'" & Common.MySqlDateTime(Dt_PO.Value) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "PO_No"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_PO.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Customer_id"
        ' The customer id from the selector is converted like a numeric box. The selector's
        ' display text is used again in the log entry after the insert.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId)

        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "remarks"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Remarks.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "companies_id"
        ' The company and fiscal year are the same selections used for the settings query and for
        ' the numbering.
        Trans_Master(1, cntMaster) = Cmb_Company.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "fiscalyear_id"
        Trans_Master(1, cntMaster) = Cmb_FiscalYear.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "PaymentTerm_Id"
        ' Combo values such as this one go in bare with no Nothing check, unlike CashCoa_Id,
        ' BankCoa_Id and CreditCardCoa_Id below. The value list therefore needs a selected value
        ' here.
        Trans_Master(1, cntMaster) = Cmb_PaymentTerms.SelectedValue
        cntMaster = cntMaster + 1


        'new fields

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Vehicle"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Vehicle.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "m_rate"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_M_Rate.Text)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        ' OpenText1 to OpenText10 follow the same rule as ref_no: apostrophes become backticks,
        ' then the text is escaped and quoted.
        Trans_Master(0, cntMaster) = "OpenText1"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText1.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText2"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText2.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText3"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText3.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText4"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText4.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText5"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText5.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText6"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText6.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText7"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText7.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText8"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText8.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText9"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText9.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "OpenText10"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_OpenText10.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Freight"
        ' Freight is stored unsigned in the header. Each line's share of it, Freight_Rationalized,
        ' gets its sign from n_Qty_Minus_Or_Plus instead.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_FreightCharges.Text)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "freightpaidby_Id"
        ' This stores the same Cmb_FreightAccount value that chose the freight sign at the top, so
        ' the stored payer and the line signs come from one selection.
        Trans_Master(1, cntMaster) = Cmb_FreightAccount.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "middleman_id"
        Trans_Master(1, cntMaster) = Cmb_Middleman.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "rep_id"
        Trans_Master(1, cntMaster) = Cmb_Representative.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "currency_Id"
        Trans_Master(1, cntMaster) = Cmb_Currency.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ExchangeRate"
        ' The exchange rate is stored unsigned, and its currency comes from a separate combo,
        ' Cmb_CurrExchangeRate, not from Cmb_Currency.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_ExchangeRate.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ExchangeRate_CurrId"
        Trans_Master(1, cntMaster) = Cmb_CurrExchangeRate.SelectedValue
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "cash_tendered"
        ' Cash, discount, cheque and card amounts are negated when QtyPositve is 0 and kept as
        ' entered when it is 1.
        Trans_Master(1, cntMaster) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_AmountTendered.Text)), Common.MyConvertToDecimal(Txt_AmountTendered.Text))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "cash_adjusted"
        Trans_Master(1, cntMaster) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_AmountAdjustedCash.Text)), Common.MyConvertToDecimal(Txt_AmountAdjustedCash.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "disc_tendered"
        Trans_Master(1, cntMaster) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_SpecialDiscount.Text)), Common.MyConvertToDecimal(Txt_SpecialDiscount.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "disc2_tendered"
        Trans_Master(1, cntMaster) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_SpecialDiscount2.Text)), Common.MyConvertToDecimal(Txt_SpecialDiscount2.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "serviceCharges"
        ' Service charges and the total after them stay unsigned, whatever QtyPositve is.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_ServiceCharges.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "TotalAfter_ServiceCharges"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAfterServiceCharges.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "customer_name"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Name.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "customer_cellno"
        Trans_Master(1, cntMaster) = "'" & SqlText(Txt_CellNumber.Text) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Prev_Balance"
        ' The previous balance is stored unsigned. TotalAfterPreviousBal, further down, is zeroed
        ' when that section is hidden.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_PreviousBal.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CashCoa_Id"
        ' A missing selection is stored as 0, so the column always gets a value.
        Trans_Master(1, cntMaster) = IIf(Cmb_BooksCash.SelectedValue Is Nothing, 0, Cmb_BooksCash.SelectedValue)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "FreightRebate"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_FreightRebate.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ref_date"
        Trans_Master(1, cntMaster) = "'" & Common.MySqlDateTime(Dt_RefDate.Value) & "'"
        cntMaster = cntMaster + 1

        Dim cntA As String = ""

        ' A comma in the setting marks a list of voucher types, and only the first entry is
        ' stored. Example: "5,7" stores 5. A single value is stored as it stands. Either way it
        ' goes into the SQL unquoted.
        If InStr(Wastage_Against_VoucherTypeId, ",") <> 0 Then
            ' cntA is only a copy of the setting, kept so that it can be split.
            cntA = Wastage_Against_VoucherTypeId
            Dim array() As String = cntA.Split(",")

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Against_VoucherTypeId"
            ' array(0) is the text before the first comma, and it is stored unquoted. The later
            ' entries are read nowhere in this method.
            Trans_Master(1, cntMaster) = array(0)
            cntMaster = cntMaster + 1
        Else
            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Against_VoucherTypeId"
            ' When no settings row was found, this is whatever text the field already held from an
            ' earlier save.
            Trans_Master(1, cntMaster) = Wastage_Against_VoucherTypeId
            cntMaster = cntMaster + 1
        End If

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Against_mId"
        ' This is the header's against-voucher id from its selector. Each line stores the against
        ' ids found in its own grid cells instead.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_AgainstVoucher.MyId)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Owner_Id"
        ' The current user id from Common is stored as the owner of the row.
        Trans_Master(1, cntMaster) = Common.CurrentUser_Id
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Delivery"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Delivery.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Validity"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Validity.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "BankCoa_Id"
        ' This follows the same rule as CashCoa_Id: no selection stores 0.
        Trans_Master(1, cntMaster) = IIf(Cmb_BooksChq.SelectedValue Is Nothing, 0, Cmb_BooksChq.SelectedValue)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "chq_Detail"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_ChqDetail.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "chq_dated"
        Trans_Master(1, cntMaster) = "'" & Common.MySqlDateTime(Dt_ChqDated.Value) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "cash_dated"
        Trans_Master(1, cntMaster) = "'" & Common.MySqlDateTime(Dt_CashDated.Value) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "chq_adjusted"
        Trans_Master(1, cntMaster) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_AmountAdjustedChq.Text)), Common.MyConvertToDecimal(Txt_AmountAdjustedChq.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CreditCardCoa_Id"
        ' The card account follows the same Nothing-to-0 rule as the cash and bank accounts.
        Trans_Master(1, cntMaster) = IIf(Cmb_BooksCreditCard.SelectedValue Is Nothing, 0, Cmb_BooksCreditCard.SelectedValue)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CardType_Id"
        ' This stores the list position, not a value, so no selection gives -1.
        Trans_Master(1, cntMaster) = Cmb_CreditCardType.SelectedIndex
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "creditcard_adjusted"
        Trans_Master(1, cntMaster) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text)), Common.MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "card_detail"
        ' Card number and approval text go through the same backtick swap and escaping as the
        ' other header text.
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_CreditCardNo.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "cardApproval_detail"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_CreditCardApprovalNo.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "customer_Address"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Address.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "customer_Email"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Email.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ContraCoa_Id"
        ' The contra account id from its selector is converted to a bare number.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_ContraAcc.MyId)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CashCarryDiscount_Id"
        ' These two discount ids pass through MyConvertToDecimal, unlike most combo values, which
        ' go in bare.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Cmb_CashCarryDiscount.SelectedValue)

        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CashCarryDiscount2_Id"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Cmb_CashCarryDiscount2.SelectedValue)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "driver_id"
        ' driver_id goes in bare, like the other combo values without a Nothing check.
        Trans_Master(1, cntMaster) = Cmb_Driver.SelectedValue
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "tag_id"
        ' A non-numeric selection is stored as 0.
        Trans_Master(1, cntMaster) = IIf(IsNumeric(Cmb_Tag.SelectedValue), Cmb_Tag.SelectedValue, 0)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "rtf1"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Rtf1.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "rtf2"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_Rtf2.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        'new controls added
        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "TotalWeight"
        ' TotalWeight is also the divisor for the weight-based transport share in the line loop.
        ' There, a total weight of 0 gives each line a share of 0.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalWeight.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "saletaxm_total"
        ' This field's sign runs the other way from the other signed fields here. It stays
        ' positive when QtyPositve is 0 and is negated when it is 1. Only the first tax is taken
        ' off. Example: after-freight 1,150 and tax 150 store 1,000 for QtyPositve 0, and -1,000
        ' for 1.
        Trans_Master(1, cntMaster) = IIf(Wastage_QtyPositve = 0, (Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text) - Common.MyConvertToDecimal(Txt_TotalTax.Text)), (0 - (Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text) - Common.MyConvertToDecimal(Txt_TotalTax.Text))))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "saletaxm_TaxTotal"
        ' This follows the same reversed sign rule as saletaxm_total. It adds both taxes and the
        ' withholding. Example: 150 + 20 + 10 stores 180 for QtyPositve 0, and -180 for 1.
        Trans_Master(1, cntMaster) = IIf(Wastage_QtyPositve = 0, (Common.MyConvertToDecimal(Txt_TotalTax.Text) + Common.MyConvertToDecimal(Txt_TotalTax2.Text) + Common.MyConvertToDecimal(Txt_TotalWht.Text)), (0 - (Common.MyConvertToDecimal(Txt_TotalTax.Text) + Common.MyConvertToDecimal(Txt_TotalTax2.Text) + Common.MyConvertToDecimal(Txt_TotalWht.Text))))
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "TotalAsPerMin"
        ' The totals at minimum price and at retail price are stored unsigned.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAsPerMin.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "TotalAsPerMRP"
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAsPerMRP.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "Saving"
        ' Hidden sections store 0 here, so leftover text in hidden boxes is not saved.
        Trans_Master(1, cntMaster) = IIf(SavingColumn_Visible = 0, 0, Common.MyConvertToDecimal(Txt_Saving.Text))
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "SubTotalBeforeDisc"
        ' SubTotalBeforeDisc is written whatever the rate flag is, unlike the totals in the block
        ' below.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_SubTotalBeforeDisc.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "QtyPositve"
        ' The sign rule used for this save is stored with the header, beside StkLedgerEffect.
        Trans_Master(1, cntMaster) = Wastage_QtyPositve
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "StkLedgerEffect"
        ' StkLedgerEffect is stored here, and nothing else in this method reads it.
        Trans_Master(1, cntMaster) = Wastage_StkLedgerEffect
        cntMaster = cntMaster + 1

        ' Both branches write the same column names in the same order, with values in one and
        ' zeros in the other. A flag other than 0 or 1 leaves all these columns out of the header.
        If Wastage_RateColumnVisible = 1 Then

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTradeOffer"
            ' These totals are copied unsigned from the form, unlike saletaxm_total and
            ' saletaxm_TaxTotal above, which carry the QtyPositve sign.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalTradeOffer.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDistDisc"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalDistDisc.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalSoleDisc"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalSoleDisc.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDisc"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalDisc.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDisc2"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalDisc2.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "SubTotalBeforeTax"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_SubTotalBeforeTax.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTax"
            ' TotalTax and TotalTax2 are stored here as entered. Their signed sum with the
            ' withholding is held in saletaxm_TaxTotal.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalTax.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTax2"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalTax2.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalWht1"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalWht.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "GrandTotal"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_GrandTotal.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterFreight"
            ' TotalAfterFreight is stored unsigned here. saletaxm_total holds the same figure less
            ' the first tax, with the sign applied.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "ValueAddition"
            ' Value addition and the amount after it are header totals, copied as the form shows
            ' them.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_ValueAddition.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "AmountAfterValueAddion"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_AmountAfterValueAddion.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterSpecialDiscount"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalAfterSpecialDiscount.Text)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterPreviousBal"
            ' This is 0 when the previous-balance section is hidden.
            Trans_Master(1, cntMaster) = IIf(PreviousBalance_Visible = 0, 0, Common.MyConvertToDecimal(Txt_TotalAfterPreviousBal.Text))
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "ChangeReturn"
            ' This is 0 when cash tender is hidden.
            Trans_Master(1, cntMaster) = IIf(CashTender_Visible = 0, 0, Common.MyConvertToDecimal(Txt_ChangeReturn.Text))
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterPaid"
            ' This is 0 only when all three payment sections, cash, cheque and card, are hidden.
            Trans_Master(1, cntMaster) = IIf(CashAdj_Visible = 0 And ChqAdj_Visible = 0 And CreditCardAdj_Visible = 0, 0, Common.MyConvertToDecimal(Txt_TotalAfterPaid.Text))
            cntMaster = cntMaster + 1
        ElseIf Wastage_RateColumnVisible = 0 Then

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTradeOffer"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDistDisc"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalSoleDisc"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDisc"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalDisc2"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "SubTotalBeforeTax"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTax"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalTax2"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalWht1"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "GrandTotal"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterFreight"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "ValueAddition"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "AmountAfterValueAddion"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterSpecialDiscount"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterPreviousBal"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "ChangeReturn"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "TotalAfterPaid"
            Trans_Master(1, cntMaster) = 0
            cntMaster = cntMaster + 1

        End If

        ' Optional header columns are added only when their section is visible. This is safe
        ' because the header's names and values come from one array.
        If transporter_visible = 1 Then
            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Transporter_Id"
            ' The transporter id is converted to a number. The charge stored next is the header's
            ' full amount, not a share.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_Transporter.MyId)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Transportation_Charges"
            ' The header keeps this charge only when the transporter section is visible. The
            ' per-line Transportation_rationalized share reads Txt_TransportCharges whatever this
            ' flag says.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TransportCharges.Text)
            cntMaster = cntMaster + 1
        End If

        If Carry_Visible = 1 Then
            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Carrier_Id"
            ' Carrier id and total carry are added only when the carry section is visible. The
            ' per-line carry and carry_unitid columns are written on every line either way.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(SlcMultiCombo_CarryWala.MyId)
            cntMaster = cntMaster + 1

            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Total_Carry"
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalCarry.Text)
            cntMaster = cntMaster + 1
        End If
        If Zakat_Visible = 1 Then
            ReDim Preserve Trans_Master(1, cntMaster)
            Trans_Master(0, cntMaster) = "Total_Zakat"
            ' Total zakat is added only when zakat is visible, while each line's zakat columns are
            ' always written.
            Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_TotalZakat.Text)
            cntMaster = cntMaster + 1
        End If

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "CustJob_Id"
        ' The id from the selector goes in as it stands, without MyConvertToDecimal.
        Trans_Master(1, cntMaster) = SlcMultiCombo_CustJob.MyId
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "SubList_EmpId"
        ' The sub-list employee id, name and detail come from text boxes. The id is converted to a
        ' number, and the two texts are escaped and quoted.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_SubListEmpId.Text)
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "SubList_EmpName"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_SubListEmpName.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "SubList_EmpDetail"
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_SubListEmpDetail.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1

        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "ParentSaletaxM_Id"
        ' ParentSaletaxM_Id comes from a text box and is stored as a bare number.
        Trans_Master(1, cntMaster) = Common.MyConvertToDecimal(Txt_ParentSaletaxM_Id.Text)
        cntMaster = cntMaster + 1


        ReDim Preserve Trans_Master(1, cntMaster)
        Trans_Master(0, cntMaster) = "PartyFolio"
        ' PartyFolio is the last header pair, so cntMaster now counts every header column.
        Trans_Master(1, cntMaster) = "'" & SqlText(Replace(Txt_PartyFolio.Text, "'", "`")) & "'"
        cntMaster = cntMaster + 1


        ' This joins the header values into "(v1,v2,...)", in the same index order as the names
        ' joined below.
        s = "("
        ' The test s = "(" is true only before the first value, so no leading comma is added. Only
        ' indexes below cntMaster are joined. Example: the values 7, 4 and 'A1' give (7,4,'A1').
        For i = 0 To cntMaster - 1
            s = s & IIf(s = "(", "", ",") & Trans_Master(1, i)
        Next
        s = s & ")"

        ' s2 holds a single value tuple here. It has the same shape the detail insert builds with
        ' many tuples.
        s2 = s2 & IIf(s2 = "", "", ",") & s
        '*************INSERT SCRIPT OF MASTER

        If Len(s2) > 0 Then
            'INSERTING MASTER
            For j = 0 To cntMaster - 1
                ' Names are joined in the same index order as the values. Example: the list begins
                ' saletaxm_id,vouchertype_id,letterhead_id.
                s3 = s3 & IIf(s3 = "", "", ",") & (Trans_Master(0, j))
            Next

            ' Column names and values line up only because both come from the same index in
            ' Trans_Master.
            Common.ExecuteQuery("insert into saletax_m (" & s3 & ") values " & s2)

        End If

        ' This frees the header array before the lines are built.
        Erase Trans_Master

        ' The log records the customer text, the display number and the date under this form's
        ' Tag.
        Common.Log(Tag, "APPENDED", SlcMultiCombo_Customer.MyText & " [INV #." & display_id & "]" & " [DT # " & Dt_SaleTax.Value & "]")

        '*************END OF MASTER SCRIPT


        s2 = ""
        ' s3 is cleared so the detail column list starts empty, and s2 is cleared so that only
        ' line tuples follow.
        s3 = ""


        'supposing master is saved:
        Dim cnt As Object
        ' Only rows 0 and 1 are filled, with names and values, as in the header.
        Dim Trans2_Master(,) As String
        ' cnt plays the same role for each line that cntMaster played for the header.
        cnt = 0

        ' Each grid row gives one value tuple. Rows are taken in display order, and none is
        ' skipped because of its contents.
        For r = 0 To Grd_SaleTax.Rows.Count - 1
            ' Each grid row rebuilds Trans2_Master from index 0, overwriting the previous row's
            ' entries. The column list for the insert is read from this array after the loop, so
            ' it carries the last row's names. Every row must therefore add the same columns in
            ' the same order. The conditional blocks below meet this rule only because they test
            ' form-level flags, which are the same for every row, and never test the row's own
            ' cells.
            cnt = 0

            ' Inside the With block, .Cells reads the current row's cells by column name. Most
            ' names come from caption fields, so they must match the grid's column names exactly.
            With Grd_SaleTax.Rows(r)


                ' With cnt back at 0, this ReDim Preserve shrinks the array to one column, and
                ' each later ReDim adds one. No slot from the previous row survives. The
                ' first-dimension bound of 2 gives three rows, of which only two are used.
                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "saletaxm_id"
                ' Every line carries the wastage header id, which links it to the header row
                ' inserted above.
                Trans2_Master(1, cnt) = wastage_saletaxmId
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "TempSaletaxD_Id"
                ' The grid's own transaction number is stored bare as TempSaletaxD_Id.
                Trans2_Master(1, cnt) = .Cells("Trans #").Value
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "grouptag_itemid"
                ' The group item id is converted to a number, while the group text is quoted
                ' below.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("grouptag_itemid").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "grouptag"
                ' Line text cells go through SqlText only, without the backtick swap used on
                ' header text, so their apostrophes are kept, escaped. A blank cell is stored as
                ' ''.
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells("Group").Value) & "'"
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "TaxMethod_Id"
                ' TaxMethod_Id is stored as quoted text, not as a bare number.
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells("TaxMethod_Id").Value) & "'"
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "locationD_id"
                ' Both locations come from the voucher settings, so every line gets the same from
                ' and to location whatever the grid shows.
                Trans2_Master(1, cnt) = CType(Wastage_LocationFromDefault_Id, String)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "locationDTo_id"
                Trans2_Master(1, cnt) = CType(Wastage_LocationToDefault_Id, String)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Job_SaleTaxdId"
                ' The job and order line links are converted numbers, read from the
                ' Job_SaleTaxD_id and Order_SaleTaxD_id cells.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Job_SaleTaxD_id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Against_VoucherTypeId"
                ' The header stores the first id from the voucher setting, but each line stores
                ' the against voucher type from its own cell.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Against_VoucherTypeId").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Against_mId"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Against_mId").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Order_SaleTaxdId"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Order_SaleTaxD_id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "dcd_id"
                ' The link is stored only when the voucher type is detail-linked; otherwise it is
                ' 0.
                Trans2_Master(1, cnt) = IIf(Wastage_DetailLinked = 0, 0, .Cells("DC").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Line_Remarks"
                ' The three remark columns read cells named by LineRemark_Caption,
                ' LineRemark2_Caption and LineRemark3_Caption.
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells(LineRemark_Caption).Value) & "'"
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Line_Remarks2"
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells(LineRemark2_Caption).Value) & "'"
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Line_Remarks3"
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells(LineRemark3_Caption).Value) & "'"
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "contract_id"
                ' The contract and IMEI ids are stored as converted numbers.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("contract_id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "QtyIMEI_Id"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("QtyIMEI_Id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "item_id"
                ' The item id goes in bare. The same cell is the item key for each
                ' Common.UnitEqualTo lookup below.
                Trans2_Master(1, cnt) = .Cells("Item #").Value
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Serial"
                ' Serial is escaped text from the cell named by SerialNumber_Caption.
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells(SerialNumber_Caption).Value) & "'"
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib1"
                ' Attrib1 is written as a date literal, unlike the other attributes.
                Trans2_Master(1, cnt) = "'" & Common.MySqlDateTime(.Cells(Attrib1_Caption).Value) & "'"
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib2"
                ' Attrib2 to Attrib5 are escaped, quoted text from cells named by their caption
                ' fields.
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells(Attrib2_Caption).Value) & "'"
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib3"
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells(Attrib3_Caption).Value) & "'"
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib4"
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells(Attrib4_Caption).Value) & "'"
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Attrib5"
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells(Attrib5_Caption).Value) & "'"
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "QtyInHand"
                ' Cells are looked up by names built from captions. Example: a Qty caption of
                ' "Qty" reads the "Qty in Hand" column. A caption change moves every such lookup.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Qty_Caption & " in Hand").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "qty2"
                ' qty2 and qty4 are stored as converted numbers, with no sign applied.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Qty2_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "qty3"
                ' qty3 is negated when QtyPositve is 0, while qty2 and qty4 are stored unsigned.
                Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Qty3_Caption).Value)), Common.MyConvertToDecimal(.Cells(Qty3_Caption).Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "qty4"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Qty4_Caption).Value)
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "qty"
                ' The quantity comes from the "Wastage" column and its unit from
                ' WastageQtyUnit_id, not from the sale quantity. Example: 5 is stored as -5 when
                ' QtyPositve is 0.
                Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Wastage " & Qty_Caption).Value)), Common.MyConvertToDecimal(.Cells("Wastage " & Qty_Caption).Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "unit_id"
                ' unit_id comes from WastageQtyUnit_id, while unit_equalto below is looked up with
                ' QtyUnit_id.
                Trans2_Master(1, cnt) = .Cells("WastageQtyUnit_id").Value
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "RateCurrency_Id"
                ' The rate currency and rate unit ids go in bare from their cells.
                Trans2_Master(1, cnt) = .Cells("CurrencyRate_id").Value
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "rate_unitid"
                Trans2_Master(1, cnt) = .Cells("RateUnit_id(C)").Value
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "DiscOnRate"
                ' The header text contains a carriage return and line feed, and it must match the
                ' grid column header exactly.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Disc. On " & Chr(13) & Chr(10) & DiscPrice_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "DiscOnRate_unitid"
                ' A discount unit of 0 falls back to the rate unit. The conversion below uses the
                ' same fallback, so the unit and its factor stay paired.
                Trans2_Master(1, cnt) = IIf(Common.MyConvertToDecimal(.Cells("DiscRateUnit_id").Value) = 0, .Cells("RateUnit_id(C)").Value, .Cells("DiscRateUnit_id").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "discOnRate_unitequalto"
                Trans2_Master(1, cnt) = Common.UnitEqualTo(.Cells("Item #").Value, IIf(Common.MyConvertToDecimal(.Cells("DiscRateUnit_id").Value) = 0, .Cells("RateUnit_id(C)").Value, .Cells("DiscRateUnit_id").Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "carry"
                ' carry and zakat are stored unsigned, from cells named by Carry_Caption and
                ' Zakat_Caption.
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Carry_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "carry_unitid"
                ' A carry or zakat unit of 0 falls back to the quantity unit.
                Trans2_Master(1, cnt) = IIf(Common.MyConvertToDecimal(.Cells("carry_unitid").Value) = 0, .Cells("QtyUnit_id").Value, .Cells("carry_unitid").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "zakat"
                Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Zakat_Caption).Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "zakat_unitid"
                Trans2_Master(1, cnt) = IIf(Common.MyConvertToDecimal(.Cells("zakat_unitid").Value) = 0, .Cells("QtyUnit_id").Value, .Cells("zakat_unitid").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "rate"
                ' The rate is always stored as 0 on wastage lines, while MaxRate below still
                ' copies the retail price when rates are shown.
                Trans2_Master(1, cnt) = 0
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "MaxRate"
                ' Detail lines test RateColumnVisible, while the header totals test
                ' Wastage_RateColumnVisible. The two flags can differ, so line values and header
                ' totals can be filled or zeroed independently.
                Trans2_Master(1, cnt) = IIf(RateColumnVisible = 0, 0, Common.MyConvertToDecimal(.Cells(RetailPrice_Caption).Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "tradeoffer"
                ' Trade offer and both discounts follow the QtyPositve sign rule; percentages stay
                ' unsigned.
                Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Trade Offer").Value)), Common.MyConvertToDecimal(.Cells("Trade Offer").Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "DistDiscount"
                Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Dist. Disc.").Value)), Common.MyConvertToDecimal(.Cells("Dist. Disc.").Value))
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "SoleDiscount"
                Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Sole Disc.").Value)), Common.MyConvertToDecimal(.Cells("Sole Disc.").Value))
                cnt = cnt + 1


                ' Both branches add the same column names in the same order, which keeps every
                ' row's column list identical.
                If RateColumnVisible = 1 Then

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Disc.%").Value)
                    cnt = cnt + 1


                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc_value"
                    ' Example: a discount value of 12 is stored as -12 when QtyPositve is 0, and
                    ' as 12 when it is 1.
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Disc. Value").Value)), Common.MyConvertToDecimal(.Cells("Disc. Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc2_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Disc2.%").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc2_value"
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Disc2. Value").Value)), Common.MyConvertToDecimal(.Cells("Disc2. Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_percent"
                    ' Tax cells are found by Tax_Caption plus a suffix. Example: a caption of
                    ' "Tax" reads "Tax %", "Tax Value", "Tax / Weight" and "Tax / Count".
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Tax_Caption & " %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_value"
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Tax_Caption & " Value").Value)), Common.MyConvertToDecimal(.Cells(Tax_Caption & " Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_weight"
                    ' Tax per weight and tax per count follow the same sign rule as the tax value.
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Tax_Caption & " / Weight").Value)), Common.MyConvertToDecimal(.Cells(Tax_Caption & " / Weight").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_count"
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Tax_Caption & " / Count").Value)), Common.MyConvertToDecimal(.Cells(Tax_Caption & " / Count").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax2_percent"
                    ' The second-tax and withholding cells use Tax2_Caption and WHT1_Caption with
                    ' the same suffixes.
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(Tax2_Caption & " %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax2_value"
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(Tax2_Caption & " Value").Value)), Common.MyConvertToDecimal(.Cells(Tax2_Caption & " Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "wht1_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(WHT1_Caption & " %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "wht1_value"
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells(WHT1_Caption & " Value").Value)), Common.MyConvertToDecimal(.Cells(WHT1_Caption & " Value").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "MinRate"
                    ' Inside this branch RateColumnVisible is 1, so the IIf always takes the "Min.
                    ' Rate" cell.
                    Trans2_Master(1, cnt) = IIf(RateColumnVisible = 0, 0, Common.MyConvertToDecimal(.Cells("Min. Rate").Value))
                    cnt = cnt + 1

                ElseIf RateColumnVisible = 0 Then

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc2_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "disc2_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_weight"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax_count"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax2_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "tax2_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "wht1_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "wht1_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "MinRate"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1


                End If

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "seq_id"
                ' This is 1-based and follows the grid order.
                Trans2_Master(1, cnt) = r + 1
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "unit_equalto"
                ' unit_equalto is looked up from the item and its quantity unit, QtyUnit_id.
                Trans2_Master(1, cnt) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("QtyUnit_id").Value)
                cnt = cnt + 1


                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "rate_unitequalto"
                ' rate_unitequalto uses the rate unit from RateUnit_id(C), the same cell stored as
                ' rate_unitid.
                Trans2_Master(1, cnt) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("RateUnit_id(C)").Value)
                cnt = cnt + 1

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "scancode"
                ' The scan code cell is named by Barcode_Caption.
                Trans2_Master(1, cnt) = "'" & SqlText(.Cells(Barcode_Caption).Value) & "'"
                cnt = cnt + 1

                ' Type text outside the three listed values is stored as 0.
                Dim Trans_Type As Integer = 0
                Select Case .Cells("Type").Value
                    Case "Normal"
                        Trans_Type = 1
                    Case "Return"
                        Trans_Type = 2
                    Case "Exchange"
                        Trans_Type = 3
                End Select

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Trans_Type"
                ' Example: a "Return" row stores 2.
                Trans2_Master(1, cnt) = Trans_Type
                cnt = cnt + 1

                Dim Qty_Type As Integer = 0
                ' A blank quantity type counts as Commercial; any other unknown text is stored as
                ' 0.
                Select Case .Cells("Qty. Type").Value
                    Case "Commercial", ""
                        Qty_Type = 1
                    Case "FOC"
                        Qty_Type = 2
                End Select

                ReDim Preserve Trans2_Master(2, cnt)
                Trans2_Master(0, cnt) = "Qty_Type"
                ' Example: a blank quantity type stores 1, and "FOC" stores 2.
                Trans2_Master(1, cnt) = Qty_Type
                cnt = cnt + 1

                ' These flags are form-level, so either every row adds these columns or none does.
                If color_visible = 1 Then
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "color_id"
                    ' The colour and size ids go in bare from their id cells.
                    Trans2_Master(1, cnt) = .Cells("color_id").Value
                    cnt = cnt + 1
                End If

                If Size_Visible = 1 Then
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "size_id"
                    Trans2_Master(1, cnt) = .Cells("size_id").Value
                    cnt = cnt + 1
                End If


                ' This spreads both special discounts over the lines by each line's share of
                ' GrandTotal. The block runs when TotalAfterFreight is above 0 and GrandTotal is
                ' not 0, as it divides by GrandTotal. Example: amount 200 of grand total 1,000, with discounts 30 + 20,
                ' gives 200 / 1,000 × 50 = 10, stored as -10 when QtyPositve is 0.
                If Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text) > 0 AndAlso Common.MyConvertToDecimal(Txt_GrandTotal.Text) <> 0 Then
                    ' This local holds the row's share of the two special discounts.
                    Dim FreightRationalized As Decimal

                    FreightRationalized = ((Common.MyConvertToDecimal(Grd_SaleTax.Rows(r).Cells("Amount").Value) / Common.MyConvertToDecimal(Txt_GrandTotal.Text)) * (Common.MyConvertToDecimal(Txt_SpecialDiscount.Text) + Common.MyConvertToDecimal(Txt_SpecialDiscount2.Text)))

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Disc_Rationalized"
                    ' The discount share takes its sign directly from QtyPositve, unlike the
                    ' freight share below.
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - FreightRationalized), FreightRationalized)
                    cnt = cnt + 1

                Else
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Disc_Rationalized"
                    ' Writing the same column name with 0 keeps Disc_Rationalized in one slot for
                    ' every row.
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1
                End If

                ' Freight is spread by each line's share of GrandTotal, and the GrandTotal > 0
                ' test keeps the divisor above zero. Example: 200 / 1,000 × freight 100 = 20.
                If Common.MyConvertToDecimal(Txt_GrandTotal.Text) > 0 Then
                    ' This local is declared in its own If block, so it does not clash with the
                    ' discount local above.
                    Dim FreightRationalized As Decimal

                    ' The row's Amount cell is divided as it stands here, without
                    ' MyConvertToDecimal, unlike the discount share above.
                    FreightRationalized = ((Grd_SaleTax.Rows(r).Cells("Amount").Value / Common.MyConvertToDecimal(Txt_GrandTotal.Text)) * Common.MyConvertToDecimal(Txt_FreightCharges.Text))


                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Freight_Rationalized"
                    ' The sign comes from n_Qty_Minus_Or_Plus, not directly from QtyPositve, so it
                    ' also depends on who pays the freight. A blank sign keeps the value positive.
                    ' Example: freight account 1 with QtyPositve 0 gives -20.
                    Trans2_Master(1, cnt) = IIf(n_Qty_Minus_Or_Plus = "-", (0 - FreightRationalized), FreightRationalized)
                    cnt = cnt + 1

                Else
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Freight_Rationalized"
                    ' A GrandTotal of 0 or less writes 0, which keeps the column in every row.
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1
                End If


                ' Amount and amount after value addition are signed by QtyPositve. Value added,
                ' rates, commission, shipping and transfer figures stay unsigned.
                If RateColumnVisible = 1 Then
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Amount"
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Amount").Value)), Common.MyConvertToDecimal(.Cells("Amount").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "ValueAdded"
                    ' ValueAdded, the rate after value addition and the commission, shipping and
                    ' IBFT figures are stored as converted numbers from their cells.
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Value Added").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "RateAfterValueAddition"
                    ' This cell name is DiscPrice_Caption followed by " after Value Addition".
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells(DiscPrice_Caption & " after Value Addition").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "AmountAfterValueAddition"
                    ' Example: an amount after value addition of 300 is stored as -300 when
                    ' QtyPositve is 0.
                    Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - Common.MyConvertToDecimal(.Cells("Amount after Value Addition").Value)), Common.MyConvertToDecimal(.Cells("Amount after Value Addition").Value))
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "commission_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Comm.%").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "commission_value"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Comm. Value").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_Commission"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Total after Comm.").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Shipping_Charges"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Shp/Chg").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "GstShipping_Percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("GST/Shp %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "GstShipping_Value"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("GST/Shp Value").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_ShippingGST"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Total After GST/Shp.").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "IBFT_percent"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("IBFT %").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "IBFT_value"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("IBFT Value").Value)
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_Ibft"
                    Trans2_Master(1, cnt) = Common.MyConvertToDecimal(.Cells("Total after IBFT.").Value)
                    cnt = cnt + 1

                ElseIf RateColumnVisible = 0 Then

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Amount"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "ValueAdded"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "RateAfterValueAddition"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "AmountAfterValueAddition"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "commission_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "commission_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_Commission"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Shipping_Charges"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "GstShipping_Percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1


                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "GstShipping_Value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_ShippingGST"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "IBFT_percent"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "IBFT_value"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "TotalAfter_Ibft"
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1

                End If

                ' Transport charges are spread by value when the mode is 1 and by weight when it
                ' is 2. For any other mode, no Transportation_rationalized column is added, for
                ' every row alike.
                If Common.MyConvertToDecimal(Txt_TransportCharges.Text) > 0 Then
                    Select Case TransportRationalizeOnValueOrWeight
                        Case 1
                            Dim TransportationRationalized As Decimal

                            ' This is the value share against TotalAfterFreight. Example: 200 /
                            ' 1,150 × 115 = 20, stored as -20 when QtyPositve is 0.
                            TransportationRationalized = ((Common.MyConvertToDecimal(Grd_SaleTax.Rows(r).Cells("Amount").Value) / Common.MyConvertToDecimal(Txt_TotalAfterFreight.Text)) * Common.MyConvertToDecimal(Txt_TransportCharges.Text))

                            ReDim Preserve Trans2_Master(2, cnt)
                            Trans2_Master(0, cnt) = "Transportation_rationalized"
                            Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - TransportationRationalized), TransportationRationalized)
                            cnt = cnt + 1
                        Case 2
                            Dim TransportationWeightRationalized As Decimal
                            ' This is the weight share against TotalWeight. Example: a row of 40
                            ' in a total weight of 200, with charges 115, gives 40 / 200 × 115 =
                            ' 23.
                            TransportationWeightRationalized = If(Common.MyConvertToDecimal(Txt_TotalWeight.Text) = 0, 0D, ((Common.MyConvertToDecimal(Grd_SaleTax.Rows(r).Cells(Weight_Caption).Value) / Common.MyConvertToDecimal(Txt_TotalWeight.Text)) * Common.MyConvertToDecimal(Txt_TransportCharges.Text)))

                            ReDim Preserve Trans2_Master(2, cnt)
                            Trans2_Master(0, cnt) = "Transportation_rationalized"
                            ' Example: the share of 23 is stored as -23 when QtyPositve is 0.
                            Trans2_Master(1, cnt) = IIf(Wastage_QtyPositve = 0, (0 - TransportationWeightRationalized), TransportationWeightRationalized)
                            cnt = cnt + 1
                    End Select

                Else
                    ReDim Preserve Trans2_Master(2, cnt)
                    Trans2_Master(0, cnt) = "Transportation_rationalized"
                    ' With no positive charge, the column is added with 0 for every row whatever
                    ' the mode. In this case the column list does not depend on
                    ' TransportRationalizeOnValueOrWeight.
                    Trans2_Master(1, cnt) = 0
                    cnt = cnt + 1
                End If

                ' This gives one "(...)" tuple per grid row. Tuples are joined with commas into s2
                ' for the single detail insert.
                s = "("
                ' Only the first cnt slots are joined, so anything past this row's count is left
                ' out. Example: a row with the values 15, 7 and 'G1' gives (15,7,'G1').
                For i = 0 To cnt - 1
                    s = s & IIf(s = "(", "", ",") & Trans2_Master(1, i)
                Next
                s = s & ")"

                s2 = s2 & IIf(s2 = "", "", ",") & s

                ' The row is marked Original only after its values have been collected for the
                ' insert.
                If SaveDirect_Id = 1 Then
                    .Cells("Edit_Status").Value = Common.Detail_EditStatus.Original
                End If
            End With

        Next

        ' The column list comes from the last grid row's names, and cnt is that row's count; see
        ' the note at the top of the loop. An empty grid leaves s2 blank, so no lines are inserted
        ' and Trans2_Master is never filled. All lines go in as one multi-row insert.
        If Len(s2) > 0 Then
            'INSERTING DATA from transd
            For j = 0 To cnt - 1
                ' s3 was cleared after the header insert, so this builds only the detail column
                ' list.
                s3 = s3 & IIf(s3 = "", "", ",") & (Trans2_Master(0, j))
            Next
            ' This single statement adds every line. It runs after the header insert, so the
            ' header row already exists when the lines are written.
            Common.ExecuteQuery("insert into saletax_d (" & s3 & ") values " & s2)


        End If


        ' Postings run only after both inserts, only when their flags are 1, and are keyed by the
        ' same header id.
        If Wastage_FinancialEntries = 1 Then
            ' The financial and stock postings are independent: either, both or neither may run,
            ' each decided by its own setting.
            Common.update_financials(4, wastage_saletaxmId)
        End If
        If Wastage_StockEntries = 1 Then
            ' Both posting calls receive the wastage header id as their second argument.
            Common.update_StockEntries(2, wastage_saletaxmId)

        End If


    End Sub

    ''' <summary>
    ''' Nothing and DBNull become an empty string, so a blank cell is stored as ''. Other values are
    ''' escaped for MySQL, but the caller still adds the surrounding quotes.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        ' IsDBNull covers cells from a data-bound grid, whose empty values are DBNull.Value rather
        ' than Nothing.
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        ' MySqlHelper.EscapeString puts a backslash before quote characters and backslashes, so
        ' the text can sit inside single quotes. Example: it's becomes it\'s.
        Return MySqlHelper.EscapeString(value.ToString())
    End Function
End Class
