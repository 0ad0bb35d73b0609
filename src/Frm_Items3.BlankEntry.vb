' Resets the item entry form to a blank state for a new item. Blank_All clears the item, unit,
' per-size pricing, name and picture fields and sets their defaults. It then reads default lookup
' values from customer_type and the ledger account name from coa for the selected company and
' fiscal year. Grids are emptied only when their matching visibility flag equals 1. The form's
' shared state must be ready before the call: the voucher type ids, LedgerAcc_CoaId, the
' visibility flags and the connection conn.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blank_All is a single pass of assignments and has no return value. It does nothing unless
    ''' both the company and fiscal year combos hold numeric selected values.
    ''' </summary>
    Public Sub Blank_All()


        ' Or does not short-circuit, so IsNumeric runs on both combos. If either value is not
        ' numeric, the empty Then branch runs and no control changes. For example, a combo with no
        ' selection gives Nothing, IsNumeric returns False, and the whole reset is skipped.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then
        Else


            Txt_ItemId.Text = ""
            Cmb_Active.Text = "Yes"
            Cmb_TaxMethod.SelectedIndex = 0
            ' Numeric literals assigned to Text are converted implicitly, so these boxes show the
            ' string "0".
            Txt_TaxMultiplier.Text = 0
            Txt_Tax2Multiplier.Text = 0
            Txt_DiscOnRate.Text = 0
            ' Cmb_Sizes is reset only when size_visible equals 1; for any other value it keeps its
            ' current selection.
            If size_visible = 1 Then Cmb_Sizes.SelectedIndex = 0

            Txt_WaftUsagePound.Text = 0
            Txt_BeamUsagePound.Text = 0

            Dim i As Integer
            ' Nodes here holds only the top-level nodes of Tvw_Colors, so only those are unchecked
            ' by this loop.
            For i = 0 To Tvw_Colors.Nodes.Count - 1
                Tvw_Colors.Nodes(i).Checked = False
            Next


            PictureBox1.Image = Nothing

            Rtb_Description.Text = ""
            Dim e As EventArgs = Nothing

            ' Rnd returns a value of at least 0 and less than 1. Each unit label therefore gets a
            ' fractional string, and successive calls give different values.
            Lbl_Unit1.Text = Rnd()
            Lbl_Unit2.Text = Rnd()
            Lbl_Unit3.Text = Rnd()
            Lbl_Unit4.Text = Rnd()
            ' Only the first unit of measure gets a default name; units 2 to 4 start empty.
            Txt_UoM1.Text = "Each"
            Txt_UoM2.Text = ""
            Txt_UoM3.Text = ""
            Txt_UoM4.Text = ""

            ' With at least one currency loaded, the first one is selected and Txt_Curr2 to
            ' Txt_Curr4 are left untouched. With none loaded, the selection is cleared and those
            ' three boxes are emptied.
            If Cmb_Curr.Items.Count > 0 Then
                Cmb_Curr.SelectedIndex = 0
            Else
                Cmb_Curr.SelectedIndex = -1
                Txt_Curr2.Text = "" : Txt_Curr3.Text = "" : Txt_Curr4.Text = ""
            End If


            ' Each of the four unit slots gets a kg ratio of "0" and a multiplier of "1". Its
            ' retail, discount, max, min and cost prices and its reorder quantity are all "0".
            Txt_KgRatio1.Text = "0"
            Txt_KgRatio2.Text = "0"
            Txt_KgRatio3.Text = "0"
            Txt_KgRatio4.Text = "0"

            Txt_Multiplier1.Text = "1"
            Txt_Multiplier2.Text = "1"
            Txt_Multiplier3.Text = "1"
            Txt_Multiplier4.Text = "1"

            Txt_RetailPrice1.Text = "0"
            Txt_RetailPrice2.Text = "0"
            Txt_RetailPrice3.Text = "0"
            Txt_RetailPrice4.Text = "0"

            Txt_DiscPrice1.Text = "0"
            Txt_DiscPrice2.Text = "0"
            Txt_DiscPrice3.Text = "0"
            Txt_DiscPrice4.Text = "0"

            Txt_MaxPrice1.Text = "0"
            Txt_MaxPrice2.Text = "0"
            Txt_MaxPrice3.Text = "0"
            Txt_MaxPrice4.Text = "0"

            Txt_MinPrice1.Text = "0"
            Txt_MinPrice2.Text = "0"
            Txt_MinPrice3.Text = "0"
            Txt_MinPrice4.Text = "0"

            Txt_CostPrice1.Text = "0"
            Txt_CostPrice2.Text = "0"
            Txt_CostPrice3.Text = "0"
            Txt_CostPrice4.Text = "0"

            Txt_ReOrderQty1.Text = "0"
            Txt_ReOrderQty2.Text = "0"
            Txt_ReOrderQty3.Text = "0"
            Txt_ReOrderQty4.Text = "0"
            ' There are 25 size slots. Each slot's id label is set to 0 here, and the caption and
            ' rate boxes below are reset for the same 25 slots.
            Lbl_SizeId1.Text = 0
            Lbl_SizeId2.Text = 0
            Lbl_SizeId3.Text = 0
            Lbl_SizeId4.Text = 0
            Lbl_SizeId5.Text = 0
            Lbl_SizeId6.Text = 0
            Lbl_SizeId7.Text = 0
            Lbl_SizeId8.Text = 0
            Lbl_SizeId9.Text = 0
            Lbl_SizeId10.Text = 0

            Lbl_SizeId11.Text = 0
            Lbl_SizeId12.Text = 0
            Lbl_SizeId13.Text = 0
            Lbl_SizeId14.Text = 0
            Lbl_SizeId15.Text = 0
            Lbl_SizeId16.Text = 0
            Lbl_SizeId17.Text = 0
            Lbl_SizeId18.Text = 0
            Lbl_SizeId19.Text = 0
            Lbl_SizeId20.Text = 0
            Lbl_SizeId21.Text = 0
            Lbl_SizeId22.Text = 0
            Lbl_SizeId23.Text = 0
            Lbl_SizeId24.Text = 0
            Lbl_SizeId25.Text = 0


            ' Size captions are cleared to empty strings rather than zero.
            Lbl_Size1.Text = ""
            Lbl_Size2.Text = ""
            Lbl_Size3.Text = ""
            Lbl_Size4.Text = ""
            Lbl_Size5.Text = ""
            Lbl_Size6.Text = ""
            Lbl_Size7.Text = ""
            Lbl_Size8.Text = ""
            Lbl_Size9.Text = ""
            Lbl_Size10.Text = ""

            Lbl_Size11.Text = ""
            Lbl_Size12.Text = ""
            Lbl_Size13.Text = ""
            Lbl_Size14.Text = ""
            Lbl_Size15.Text = ""
            Lbl_Size16.Text = ""
            Lbl_Size17.Text = ""
            Lbl_Size18.Text = ""
            Lbl_Size19.Text = ""
            Lbl_Size20.Text = ""
            Lbl_Size21.Text = ""
            Lbl_Size22.Text = ""
            Lbl_Size23.Text = ""
            Lbl_Size24.Text = ""
            Lbl_Size25.Text = ""

            ' Every per-size MRP, discount rate, minimum rate, cost rate and profit percent box
            ' starts at 0.
            Txt_SizesMRP1.Text = 0
            Txt_SizesMRP2.Text = 0
            Txt_SizesMRP3.Text = 0
            Txt_SizesMRP4.Text = 0
            Txt_SizesMRP5.Text = 0
            Txt_SizesMRP6.Text = 0
            Txt_SizesMRP7.Text = 0
            Txt_SizesMRP8.Text = 0
            Txt_SizesMRP9.Text = 0
            Txt_SizesMRP10.Text = 0

            Txt_SizesMRP11.Text = 0
            Txt_SizesMRP12.Text = 0
            Txt_SizesMRP13.Text = 0
            Txt_SizesMRP14.Text = 0
            Txt_SizesMRP15.Text = 0
            Txt_SizesMRP16.Text = 0
            Txt_SizesMRP17.Text = 0
            Txt_SizesMRP18.Text = 0
            Txt_SizesMRP19.Text = 0
            Txt_SizesMRP20.Text = 0
            Txt_SizesMRP21.Text = 0
            Txt_SizesMRP22.Text = 0
            Txt_SizesMRP23.Text = 0
            Txt_SizesMRP24.Text = 0
            Txt_SizesMRP25.Text = 0

            Txt_SizesDiscRate1.Text = 0
            Txt_SizesDiscRate2.Text = 0
            Txt_SizesDiscRate3.Text = 0
            Txt_SizesDiscRate4.Text = 0
            Txt_SizesDiscRate5.Text = 0
            Txt_SizesDiscRate6.Text = 0
            Txt_SizesDiscRate7.Text = 0
            Txt_SizesDiscRate8.Text = 0
            Txt_SizesDiscRate9.Text = 0
            Txt_SizesDiscRate10.Text = 0

            Txt_SizesDiscRate11.Text = 0
            Txt_SizesDiscRate12.Text = 0
            Txt_SizesDiscRate13.Text = 0
            Txt_SizesDiscRate14.Text = 0
            Txt_SizesDiscRate15.Text = 0
            Txt_SizesDiscRate16.Text = 0
            Txt_SizesDiscRate17.Text = 0
            Txt_SizesDiscRate18.Text = 0
            Txt_SizesDiscRate19.Text = 0
            Txt_SizesDiscRate20.Text = 0
            Txt_SizesDiscRate21.Text = 0
            Txt_SizesDiscRate22.Text = 0
            Txt_SizesDiscRate23.Text = 0
            Txt_SizesDiscRate24.Text = 0
            Txt_SizesDiscRate25.Text = 0

            Txt_SizesMinRate1.Text = 0
            Txt_SizesMinRate2.Text = 0
            Txt_SizesMinRate3.Text = 0
            Txt_SizesMinRate4.Text = 0
            Txt_SizesMinRate5.Text = 0
            Txt_SizesMinRate6.Text = 0
            Txt_SizesMinRate7.Text = 0
            Txt_SizesMinRate8.Text = 0
            Txt_SizesMinRate9.Text = 0
            Txt_SizesMinRate10.Text = 0

            Txt_SizesMinRate11.Text = 0
            Txt_SizesMinRate12.Text = 0
            Txt_SizesMinRate13.Text = 0
            Txt_SizesMinRate14.Text = 0
            Txt_SizesMinRate15.Text = 0
            Txt_SizesMinRate16.Text = 0
            Txt_SizesMinRate17.Text = 0
            Txt_SizesMinRate18.Text = 0
            Txt_SizesMinRate19.Text = 0
            Txt_SizesMinRate20.Text = 0
            Txt_SizesMinRate21.Text = 0
            Txt_SizesMinRate22.Text = 0
            Txt_SizesMinRate23.Text = 0
            Txt_SizesMinRate24.Text = 0
            Txt_SizesMinRate25.Text = 0

            Txt_SizesCostRate1.Text = 0
            Txt_SizesCostRate2.Text = 0
            Txt_SizesCostRate3.Text = 0
            Txt_SizesCostRate4.Text = 0
            Txt_SizesCostRate5.Text = 0
            Txt_SizesCostRate6.Text = 0
            Txt_SizesCostRate7.Text = 0
            Txt_SizesCostRate8.Text = 0
            Txt_SizesCostRate9.Text = 0
            Txt_SizesCostRate10.Text = 0

            Txt_SizesCostRate11.Text = 0
            Txt_SizesCostRate12.Text = 0
            Txt_SizesCostRate13.Text = 0
            Txt_SizesCostRate14.Text = 0
            Txt_SizesCostRate15.Text = 0
            Txt_SizesCostRate16.Text = 0
            Txt_SizesCostRate17.Text = 0
            Txt_SizesCostRate18.Text = 0
            Txt_SizesCostRate19.Text = 0
            Txt_SizesCostRate20.Text = 0
            Txt_SizesCostRate21.Text = 0
            Txt_SizesCostRate22.Text = 0
            Txt_SizesCostRate23.Text = 0
            Txt_SizesCostRate24.Text = 0
            Txt_SizesCostRate25.Text = 0

            Txt_SizesProfitPercent1.Text = 0
            Txt_SizesProfitPercent2.Text = 0
            Txt_SizesProfitPercent3.Text = 0
            Txt_SizesProfitPercent4.Text = 0
            Txt_SizesProfitPercent5.Text = 0
            Txt_SizesProfitPercent6.Text = 0
            Txt_SizesProfitPercent7.Text = 0
            Txt_SizesProfitPercent8.Text = 0
            Txt_SizesProfitPercent9.Text = 0
            Txt_SizesProfitPercent10.Text = 0

            Txt_SizesProfitPercent11.Text = 0
            Txt_SizesProfitPercent12.Text = 0
            Txt_SizesProfitPercent13.Text = 0
            Txt_SizesProfitPercent14.Text = 0
            Txt_SizesProfitPercent15.Text = 0
            Txt_SizesProfitPercent16.Text = 0
            Txt_SizesProfitPercent17.Text = 0
            Txt_SizesProfitPercent18.Text = 0
            Txt_SizesProfitPercent19.Text = 0
            Txt_SizesProfitPercent20.Text = 0
            Txt_SizesProfitPercent21.Text = 0
            Txt_SizesProfitPercent22.Text = 0
            Txt_SizesProfitPercent23.Text = 0
            Txt_SizesProfitPercent24.Text = 0
            Txt_SizesProfitPercent25.Text = 0

            Dim RecDs As DataSet
            RecDs = Common.MyDataSet("select customertype_id from customer_type where defa=1 and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & CategoryVoucherType_Id, "customer_type")
            If RecDs.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_ItemsCategory, RecDs.Tables(0).Rows(0).Item(0))
            End If

            ' Same lookup as above, filtered by ValuationVoucherType_Id. Only the first matching
            ' row's customertype_id is passed to ShowComboText.
            RecDs = Common.MyDataSet("select customertype_id from customer_type where defa=1 and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & ValuationVoucherType_Id, "customer_type")
            If RecDs.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_Valuation, RecDs.Tables(0).Rows(0).Item(0))
            End If

            ' Brand default uses the same pattern with BrandVoucherType_Id. When no default
            ' exists, the previous brand selection remains.
            RecDs = Common.MyDataSet("select customertype_id from customer_type where defa=1 and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & BrandVoucherType_Id, "customer_type")
            If RecDs.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_Brand, RecDs.Tables(0).Rows(0).Item(0))
            End If

            ' Origin default uses the same pattern with OriginVoucherType_Id.
            RecDs = Common.MyDataSet("select customertype_id from customer_type where defa=1 and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & OriginVoucherType_Id, "customer_type")
            If RecDs.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_Origin, RecDs.Tables(0).Rows(0).Item(0))
            End If


            ' Group1 and Group2 defaults follow the same pattern, each with its own voucher type
            ' id.
            RecDs = Common.MyDataSet("select customertype_id from customer_type where defa=1 and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & Group1VoucherType_Id, "customer_type")
            If RecDs.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_Group1, RecDs.Tables(0).Rows(0).Item(0))
            End If

            RecDs = Common.MyDataSet("select customertype_id from customer_type where defa=1 and company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & Group2VoucherType_Id, "customer_type")
            If RecDs.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_Group2, RecDs.Tables(0).Rows(0).Item(0))
            End If


            ' All name, reference and remark fields are cleared, including the Urdu name and the
            ' alternate names.
            Txt_Ref.Text = ""
            Txt_Name.Text = ""
            Txt_NameUrdu.Text = ""
            Txt_Name2.Text = ""
            Txt_Name3.Text = ""
            Txt_Remarks1.Text = ""
            Txt_Remarks2.Text = ""


            Txt_PCTcode.Text = ""


            ' This coa query is parameterised, unlike the customer_type queries above. It looks up
            ' the display name for the default ledger account in LedgerAcc_CoaId.
            Dim LedgerCommand As MySqlCommand = New MySqlCommand("select coa_name from coa where coa_id=@coa_id", conn)
            LedgerCommand.Parameters.AddWithValue("@coa_id", LedgerAcc_CoaId)

            SlcMultiCombo_Coa.MyId = LedgerAcc_CoaId
            ' ExecuteScalar needs conn to be open already, since it is not opened here. It returns
            ' the first column of the first row. If no coa row matches, it returns Nothing, and
            ' MyText receives that.
            SlcMultiCombo_Coa.MyText = LedgerCommand.ExecuteScalar

            ' The company and brand multi-combos get an empty id and text. The coa combo, by
            ' contrast, starts on a default account.
            SlcMultiCombo_Company.MyId = ""
            SlcMultiCombo_Company.MyText = ""

            SlcMultiCombo_Brand.MyId = ""
            SlcMultiCombo_Brand.MyText = ""


            Txt_PicFileName.Text = ""

            Cmb_Touch.SelectedIndex = 0

            ' Each item-name caption on the other tabs is copied from this label after it is
            ' emptied, so all of them stay blank together.
            Lbl_ItemNameOpeningBalance.Text = ""
            Lbl_ItemNameReceipes.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameReceipes2.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameDescription.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameScheme.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameStatus.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameMaintenanceParameters.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameTestParms.Text = Lbl_ItemNameOpeningBalance.Text


            ' Each grid is emptied only when its visibility flag is exactly 1. A hidden grid keeps
            ' its old rows.
            If OB_visible = 1 Then Grd_ItemsOpening.RowCount = 0

            If Scheme_Visible = 1 Then Grd_Scheme.RowCount = 0

            ' Receipe_Visible governs both the master and the detail recipe grids;
            ' Receipe2_Visible does the same for the second pair below.
            If Receipe_Visible = 1 Then Grd_ReceipesM.RowCount = 0

            If Receipe_Visible = 1 Then Grd_ReceipesD.RowCount = 0

            If Receipe2_Visible = 1 Then Grd_Receipes2M.RowCount = 0

            If Receipe2_Visible = 1 Then Grd_Receipes2D.RowCount = 0

            If MaintenanceParameters_Visible = 1 Then Grd_MaintenanceParameters.RowCount = 0


            ' Only the first unit has a kg ratio box.
            Txt_KgRatio2.Visible = False



            Txt_KgRatio3.Visible = False


            Txt_KgRatio4.Visible = False
            ' Clearing CurrentCell and then setting both RowCount and ColumnCount to 0 empties the
            ' scan code grid completely. The four columns are then rebuilt, so the grid has the
            ' same layout after every reset, whatever rows it held before.
            Grd_ItemScanCodes.CurrentCell = Nothing
            Grd_ItemScanCodes.RowCount = 0
            Grd_ItemScanCodes.RowHeadersVisible = False
            Grd_ItemScanCodes.ColumnCount = 0
            ' Columns are created in a fixed order: scan code id, unit id, the visible scan code
            ' text, then an edit status. Code that reads cells by index depends on this order.
            Common.CreateTextBoxCol(Grd_ItemScanCodes, "itemunitscancode_id", True, 0)
            Common.CreateTextBoxCol(Grd_ItemScanCodes, "itemunit_id", True, 0)
            Common.CreateTextBoxCol(Grd_ItemScanCodes, "Scan Code", True, 0)
            Common.CreateTextBoxCol(Grd_ItemScanCodes, "Edit_Status", True, 0)

            ' Minor and major service times start at 0.
            Txt_MinorServiceTime.Text = 0
            Txt_MajorServiceTime.Text = 0

            ' The picture list and its preview are emptied here; PictureBox1 was already cleared
            ' near the start.
            Grd_Pics.RowCount = 0
            Pic_Pics.Image = Nothing


        End If
    End Sub

End Class
