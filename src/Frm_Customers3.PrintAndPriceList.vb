' Handles the Print toolbar button, the zone lookup combos and the results grid clicks for the
' customers form. Printing first checks that the current user holds a Print right for the voucher
' type in the form's Tag. It then picks a Crystal report by PrintType_Id and shows it, or prints
' it, in the shared Frm_PrintPreview inside mdiMain. Case 5 first rebuilds this customer's rows in
' tmp_pricelist through calc_to_dd_sd_pricelist, and the report then filters on that party. Most
' queries splice in Tb_CmbCompany and Tb_CmbFiscalYear values, so those selections must hold
' numeric ids before printing or opening a zone dropdown.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    
    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        Dim rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs" & _
                                         " FROM rights" & _
                                         " INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                                         " WHERE" & _
                                         " (vouchertype.vouchertype_id = " & Tag & ")" & _
                                         " AND (rights.user_id = (select user_id from users where user_name=@user_name)" & _
                                         " )" & _
                                         " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns the first column of the first row, or Nothing when no right row
        ' matches; CInt(Nothing) gives 0, so a missing row and a null right_id both lead to the
        ' refusal below.
        Dim row_rights As Integer = CInt(rights.ExecuteScalar)

        If row_rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Each case builds a new report object and makes it the viewer's ReportSource; MdiParent
        ' is set before Show so the preview opens inside the main MDI window.
        Dim Dsr As Object = Nothing
        ' PrintType_Id values outside 1 to 7 fall through every case, so the click does nothing
        ' after the rights check.
        Select Case PrintType_Id
            'PriceList
            Case 1

                ' No selection formula is set here, so the price-list report prints whatever
                ' records its own design selects.
                Dsr = New Dsr_CustomersWithPriceList_
                Frm_PrintPreview.rpt_Viewer.ReportSource = Dsr
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            Case 2
                ' The customer token needs a real customer, so an empty id or "0" stops here
                ' before any report is built.
                If Txt_CustomerId.Text = "" Or Txt_CustomerId.Text = "0" Then Exit Sub
                Dim myParameterFields As New ParameterFields
                Dim CustomerId As New ParameterField
                Dim CustomerIdCurrentValue As New ParameterDiscreteValue
                Dim pFromRange As New ParameterRangeValue

                ' "id" has to match the parameter name defined inside Dsr_CustomerToken; the value
                ' is passed as the textbox text. ParameterFieldInfo is assigned before
                ' ReportSource so the report does not prompt for it.
                CustomerId.ParameterFieldName = "id"
                CustomerIdCurrentValue.Value = Txt_CustomerId.Text
                CustomerId.CurrentValues.Add(CustomerIdCurrentValue)
                myParameterFields.Add(CustomerId)

                Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = myParameterFields

                Dsr = New Dsr_CustomerToken
                Frm_PrintPreview.rpt_Viewer.ReportSource = Dsr
                Frm_PrintPreview.MdiParent = mdiMain
                ' This case prints straight from the viewer and never calls Show, unlike every
                ' other case.
                Frm_PrintPreview.rpt_Viewer.PrintReport()

            Case 3
                Dsr = New Dsr_Customers
                Frm_PrintPreview.rpt_Viewer.ReportSource = Dsr
                ' Limits Customers records to this form's voucher type and the selected fiscal
                ' year and company; with vouchertype_id 12, year 3 and company 1 the formula reads
                ' "{Customers.VoucherType_Id} = 12 and {Customers.fiscalyear_Id} =3 and
                ' {Customers.companies_id} =1". Cases 4, 6 and 7 apply the same filter to other
                ' report layouts.
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{Customers.VoucherType_Id} = " & CInt(vouchertype_id) & _
                    " and {Customers.fiscalyear_Id} =" & Tb_CmbFiscalYear.SelectedValue & _
                    " and {Customers.companies_id} =" & Tb_CmbCompany.SelectedValue
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            Case 4

                Dsr = New Dsr_Customers_Multidimensional
                Frm_PrintPreview.rpt_Viewer.ReportSource = Dsr
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{Customers.VoucherType_Id} = " & CInt(vouchertype_id) & _
                    " and {Customers.fiscalyear_Id} =" & Tb_CmbFiscalYear.SelectedValue & _
                    " and {Customers.companies_id} =" & Tb_CmbCompany.SelectedValue
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()

            Case 5
                ' Only an empty id is rejected here; an id of 0 passes, calc_to_dd_sd_pricelist
                ' then returns without writing rows, and the report opens filtered on party 0.
                If Txt_CustomerId.Text = "" Then Exit Sub
                ' Must run before the report is attached so tmp_pricelist already holds fresh rows
                ' for this customer.
                calc_to_dd_sd_pricelist()

                Dsr = New Dsr_Customer_Single_PriceList
                Frm_PrintPreview.rpt_Viewer.ReportSource = Dsr
                ' Invariant culture keeps a period as decimal separator, so id text "15" yields
                ' "{tmp_pricelist.Party_Id} = 15" on any locale.
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_pricelist.Party_Id} = " & CDec(Txt_CustomerId.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)

                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()

            Case 6
                Dsr = New Dsr_Customers_Flat
                Frm_PrintPreview.rpt_Viewer.ReportSource = Dsr
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{Customers.VoucherType_Id} = " & CInt(vouchertype_id) & _
                        " and {Customers.fiscalyear_Id} =" & Tb_CmbFiscalYear.SelectedValue & _
                        " and {Customers.companies_id} =" & Tb_CmbCompany.SelectedValue
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
            Case 7

                Dsr = New Dsr_Customers_Zone
                Frm_PrintPreview.rpt_Viewer.ReportSource = Dsr
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{Customers.VoucherType_Id} = " & CInt(vouchertype_id) & _
                        " and {Customers.fiscalyear_Id} =" & Tb_CmbFiscalYear.SelectedValue & _
                        " and {Customers.companies_id} =" & Tb_CmbCompany.SelectedValue
                Frm_PrintPreview.MdiParent = mdiMain
                Frm_PrintPreview.Show()
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds one customer's price list in tmp_pricelist. It deletes the customer's old rows,
    ''' reads every postable item of the selected company, year and PriceListItemVoucherType_Id, and
    ''' finds each item's first and last unit. It looks up three allowance percentages, compounds
    ''' them onto the discounted price, and inserts one row per item.
    ''' </summary>
    Private Sub calc_to_dd_sd_pricelist()

        ' CDbl throws on non-numeric text, so Txt_CustomerId must hold a number by this point.
        If CDbl(Txt_CustomerId.Text) = 0 Then Exit Sub
        Dim partyId As String = CDec(Txt_CustomerId.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
        ' These totals sit outside the loop, but every one is reassigned on each item in both
        ' branches, so nothing carries over from the previous item.
        Dim compRate As Decimal = 0
        Dim sold As Decimal = 0
        Dim dist As Decimal = 0
        Dim totferbisachm As Decimal = 0
      
        ' Deleting first makes a rerun replace this party's rows instead of duplicating them; rows
        ' of other parties are left alone.
        ExecuteQuery("delete from tmp_pricelist where party_id=" & partyId)
        ' A null packing name comes back as "-", so the unit_name column is never null.
        Dim dsitem As DataSet = MyDataSet("Select item_id,ifnull(packingname,'-') as packing_name from items where ispostable=1" & _
                                           " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & _
                                           " and companies_id=" & Tb_CmbCompany.SelectedValue & _
                                           " and VoucherType_Id=" & PriceListItemVoucherType_Id, "items")
        ' Each query below indexes Rows(0) of its unit table; an item with no items_unit rows
        ' raises an exception there and ends the loop, keeping the rows already inserted.
        For I As Integer = 0 To dsitem.Tables(0).Rows.Count - 1

            ' The unit with the lowest level supplies the prices and multiplier used for every
            ' rate column except Rate_maxLevel.
            Dim dsitemrate As DataSet = MyDataSet("Select items_unit.retail_price,items_unit.discounted_price,func_itemMultiplier(item_id,itemunit_id) as multiplier " & _
                                                  " from items_unit" & _
                                                  " where item_id=" & dsitem.Tables(0).Rows(I)("item_id") & _
                                                  " order by level asc limit 1", "items_unit")
            ' The unit with the highest level is read only for its multiplier, which scales the
            ' final net rate into Rate_maxLevel.
            Dim dsitemSMALLmultiplier As DataSet = MyDataSet("Select items_unit.retail_price,items_unit.discounted_price,func_itemMultiplier(item_id,itemunit_id) as multiplier " & _
                                                  " from items_unit" & _
                                                  " where item_id=" & dsitem.Tables(0).Rows(I)("item_id") & _
                                                  " order by level desc limit 1", "items_unit")
            'geting competitor rate
            Dim dscompRate As DataSet = MyDataSet("SELECT transallowance.TradeOffer_Percent" & _
                                 " FROM" & _
                                 " transallowance" & _
                                 "    INNER JOIN customer_type AllowanceType ON transallowance.TransAllowanceType_Id = AllowanceType.customertype_id" & _
                                 "    LEFT OUTER JOIN transallowance_cust ON transallowance.TransAllowance_Id=transallowance_cust.TransAllowance_Id" & _
                                 "    LEFT OUTER JOIN transallowance_item ON transallowance.TransAllowance_Id=transallowance_item.TransAllowance_Id " & _
                                 "    where" & _
                                 "    '" & MySqlDateTime(Now) & "' between transallowance.From_Dated and transallowance.To_Dated " & _
                                 "   and transallowance.VoucherType_Id= " & sellingallowance_VouchertypeId & _
                                 "   and AllowanceType.Display_Id=5 " & _
                                 "   AND IF(transallowance_item.item_id=" & _
                                       dsitem.Tables(0).Rows(I)("item_id") & _
                                       ",    True,if(transallowance.Item_Id = " & dsitem.Tables(0).Rows(I)("item_id") & _
                                 "                                   ,true,if(transallowance.Item_All     = 1,true,false)))" & _
                                 "   AND IF(transallowance_cust.customer_id=" & partyId & _
                                       ", True,if(transallowance.Customer_id =" & partyId & _
                                       " ,true,if(transallowance.Customer_All = 1,true,false)))" & _
                                 "   ", "transallowance")
            ' The query keeps allowances whose date range covers now, under
            ' sellingallowance_VouchertypeId with Display_Id 5. Each must name this item through
            ' its item list, Item_Id or Item_All, and this customer through its customer list,
            ' Customer_id or Customer_All. Only the first returned row is used and the query has
            ' no ORDER BY; with no match the percentage is 0.
            If dscompRate.Tables(0).Rows.Count > 0 Then
                compRate = CDec(dscompRate.Tables(0).Rows(0).Item(0))
            Else
                compRate = 0.0
            End If

            'getting distributor discount
            Dim dsdist As DataSet = MyDataSet("SELECT transallowance.DistDisc_Percent" & _
                                 " FROM" & _
                                 " transallowance" & _
                                 "    INNER JOIN customer_type AllowanceType ON transallowance.TransAllowanceType_Id = AllowanceType.customertype_id" & _
                                 "    LEFT OUTER JOIN transallowance_cust ON transallowance.TransAllowance_Id=transallowance_cust.TransAllowance_Id" & _
                                 "    LEFT OUTER JOIN transallowance_item ON transallowance.TransAllowance_Id=transallowance_item.TransAllowance_Id " & _
                                 "    where" & _
                                 "    '" & MySqlDateTime(Now) & "' between transallowance.From_Dated and transallowance.To_Dated " & _
                                 "   and transallowance.VoucherType_Id= " & sellingallowance_VouchertypeId & _
                                 "   and AllowanceType.Display_Id=6 " & _
                                 "   AND IF(transallowance_item.item_id=" & dsitem.Tables(0).Rows(I)("item_id") & _
                                       ",    True,if(transallowance.Item_Id = " & dsitem.Tables(0).Rows(I)("item_id") & _
                                       ",true,   if(transallowance.Item_All = 1,true,false)))" & _
                                 "   AND IF(transallowance_cust.customer_id=" & partyId & _
                                             ", True,if(transallowance.Customer_id =" & partyId & _
                                             ",true,if(transallowance.Customer_All = 1,true,false)))" & _
                                 "   ", "transallowance")
            ' Same matching as the trade-offer lookup but with Display_Id 6, giving the
            ' distributor discount percentage, or 0 when nothing applies.
            If dsdist.Tables(0).Rows.Count > 0 Then
                dist = CDec(dsdist.Tables(0).Rows(0).Item(0))
            Else
                dist = 0
            End If
            'getting sole selling discount
            Dim dssd As DataSet = MyDataSet("SELECT transallowance.SoleDisc_Percent" & _
                                 " FROM" & _
                                 " transallowance" & _
                                 "    INNER JOIN customer_type AllowanceType ON transallowance.TransAllowanceType_Id = AllowanceType.customertype_id" & _
                                 "    LEFT OUTER JOIN transallowance_cust ON transallowance.TransAllowance_Id=transallowance_cust.TransAllowance_Id" & _
                                 "    LEFT OUTER JOIN transallowance_item ON transallowance.TransAllowance_Id=transallowance_item.TransAllowance_Id " & _
                                 "    where" & _
                                 "    '" & MySqlDateTime(Now) & "' between transallowance.From_Dated and transallowance.To_Dated " & _
                                 "   and transallowance.VoucherType_Id= " & sellingallowance_VouchertypeId & _
                                 "   and AllowanceType.Display_Id=7 " & _
                                  "   AND IF(transallowance_item.item_id=" & dsitem.Tables(0).Rows(I)("item_id") & _
                                          ",    True,if(transallowance.Item_Id = " & dsitem.Tables(0).Rows(I)("item_id") & _
                                           ",true,   if(transallowance.Item_All = 1,true,false)))" & _
                                    "   AND IF(transallowance_cust.customer_id=" & partyId & _
                                                 ", True,if(transallowance.Customer_id =" & partyId & _
                                                 ",true,if(transallowance.Customer_All = 1,true,false)))" & _
                                     "   ", "transallowance")
            ' Same matching again with Display_Id 7, giving the sole-selling discount percentage,
            ' or 0 when nothing applies.
            If dssd.Tables(0).Rows.Count > 0 Then
                sold = CDec(dssd.Tables(0).Rows(0).Item(0))
            Else
                sold = 0
            End If


            ' Discounts compound, each taken from what the previous one left. With
            ' discounted_price 50, multiplier 12, trade offer 10, distributor 5 and sole 2: dd =
            ' 50*10/100*12 = 60, totferbisachm = 600-60 = 540, afterdist = 27, finalval = 513, sd
            ' = 10.26, finalval1 = 502.74.
            Dim dd As Decimal = (dsitemrate.Tables(0).Rows(0).Item("discounted_price") * compRate / 100) * (dsitemrate.Tables(0).Rows(0).Item("multiplier"))
            totferbisachm = ((dsitemrate.Tables(0).Rows(0).Item("discounted_price") * (dsitemrate.Tables(0).Rows(0).Item("multiplier"))) - dd)
            Dim afterdist As Decimal = totferbisachm * dist / 100
            Dim finalval As Decimal = totferbisachm - afterdist
            Dim sd As Decimal = (finalval * sold) / 100
            Dim finalval1 As Decimal = finalval - sd
            ' Columns receive net prices, not percentages: MaxRate is retail times multiplier and
            ' DiscRate is discounted price times multiplier. tradeoffer, DistDiscount and
            ' SoleDiscount take the price after each discount, and Rate_maxLevel takes finalval1
            ' times the highest-level unit's multiplier. Decimals use invariant formatting and the
            ' packing name is escaped before splicing.
            ExecuteQuery("insert into tmp_pricelist (Party_Id,Item_Id,unit_name,MaxRate,DiscRate,tradeoffer,DistDiscount,SoleDiscount,Rate_maxLevel) values(" & partyId & "," & _
                         dsitem.Tables(0).Rows(I)("item_id") & ",'" & MySqlHelper.EscapeString(CStr(dsitem.Tables(0).Rows(I)("packing_name"))) & "'," & _
                         CDec(dsitemrate.Tables(0).Rows(0).Item("retail_price") * dsitemrate.Tables(0).Rows(0).Item("multiplier")).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                         CDec(dsitemrate.Tables(0).Rows(0).Item("discounted_price") * dsitemrate.Tables(0).Rows(0).Item("multiplier")).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                         totferbisachm.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & finalval.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & finalval1.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDec(finalval1 * dsitemSMALLmultiplier.Tables(0).Rows(0).Item("multiplier")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
            ' Lets the form repaint during a long item loop; other queued UI events can also run
            ' before the next item.
            Application.DoEvents()
        Next

    End Sub

    ''' <summary>
    ''' The zone filter combo is usable only while its checkbox is ticked; sender is read late-bound
    ''' as the checkbox.
    ''' </summary>
    Private Sub Chk_ZoneFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_ZoneFind.CheckedChanged
        SlcMultiCombo_ZoneFind.Enabled = sender.checked
    End Sub

    ''' <summary>
    ''' Only a new record gets a fresh display id and folio when the zone changes; in edit mode the
    ''' existing values stay.
    ''' </summary>
    Private Sub SlcMultiCombo_Zone_AfterSelectEvent() Handles SlcMultiCombo_Zone.AfterSelectEvent
        If AddorEdit = "Add" Then
            NextAvailableCustomerDisplayId()
            NextAvailableCustomerFolio()
        End If
    End Sub

    ''' <summary>
    ''' Without numeric company and fiscal year selections the dropdown keeps its previous table,
    ''' because those values are spliced into the SQL.
    ''' </summary>
    Private Sub SlcMultiCombo_Zone_Dropdown() Handles SlcMultiCombo_Zone.Dropdown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub

        Dim command As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name'" & _
                                        " FROM customer_type" & _
                                        " WHERE ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & _
                                        " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & _
                                        " and vouchertype_id=" & ZoneVoucherType_Id & _
                                        " and (customer_type.customertype_name like @name)", conn)
        ' Single quotes are stripped and the text is wrapped in wildcards, so typing "nor" matches
        ' any zone name containing it and empty text lists every zone.
        command.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Zone.MyText, "'", "") & "%")

        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = command
        da.Fill(dt)

        SlcMultiCombo_Zone.Table = dt
        ' The combo shows and returns the zone id, while the Name column appears only in the
        ' drop-down list.
        SlcMultiCombo_Zone.DisplayMember = "Id"
        SlcMultiCombo_Zone.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Same lookup as the zone combo, feeding the zone filter used for searching instead of the
    ''' record's own zone.
    ''' </summary>
    Private Sub SlcMultiCombo_ZoneFind_Dropdown() Handles SlcMultiCombo_ZoneFind.Dropdown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub

        Dim command As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name'" & _
                                        " FROM customer_type" & _
                                        " WHERE ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & _
                                        " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & _
                                        " and vouchertype_id=" & ZoneVoucherType_Id & _
                                        " and (customer_type.customertype_name like @name)", conn)
        command.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_ZoneFind.MyText, "'", "") & "%")

        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = command
        da.Fill(dt)

        SlcMultiCombo_ZoneFind.Table = dt
        SlcMultiCombo_ZoneFind.DisplayMember = "Id"
        SlcMultiCombo_ZoneFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Clicks in the Selected column flip that row's checkbox and move the status count up or down
    ''' to match; clicks elsewhere change nothing.
    ''' </summary>
    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        ' CurrentCellAddress uses -1 when no cell is current, and indexing Rows with -1 would
        ' throw.
        If Grd_Results.CurrentCellAddress.X = -1 Then Exit Sub
        If Grd_Results.CurrentCellAddress.Y = -1 Then Exit Sub
        If Grd_Results.CurrentCellAddress.X = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").ColumnIndex Then
            Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value = Not CBool(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value)
            Dim CurRowValue As Boolean = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value
            If CurRowValue = True Then
                Tb_StatusSelectedCount.Text = Common.MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
            Else
                Tb_StatusSelectedCount.Text = Common.MyConvertToDecimal(Tb_StatusSelectedCount.Text) - 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' RowEnter gives a zero-based index, so entering the first row shows 1.
    ''' </summary>
    Private Sub Grd_Results_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_Results.RowEnter
        Txt_StandingAt.Text = e.RowIndex + 1
    End Sub
End Class
