' Saves the item shown on the form to the items table, inserting a new row or updating the
' existing one according to AddorEdit. A run of checks first returns silently on missing or
' non-numeric input. The column names and SQL-ready values are then gathered into a two-row array
' and joined into one insert or update statement. The unit, scancode, size and colour saves
' follow; after them PackingName is written back to the same row and an upload may run. Finally
' the form is locked, AddorEdit is cleared and the item is reloaded from the tree or from the
' results grid.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Items3
    Inherits Form
#Region "Items"

#Region "Saving Items"

    ''' <summary>
    ''' Every check below ends the save without a message, so nothing visible happens when a field
    ''' is blank or not numeric. In Add mode Txt_ItemId only has to be non-empty here, because the
    ''' Add branch replaces its text with a new id.
    ''' </summary>
    Private Sub save_Items()
        If Txt_ItemId.Text = "" Then Return

        ' Or does not short-circuit, so every box is tested; any one of the eight retail and
        ' discount prices that is not numeric stops the save.
        If Not IsNumeric(Txt_RetailPrice1.Text) Or Not IsNumeric(Txt_RetailPrice2.Text) Or Not IsNumeric(Txt_RetailPrice3.Text) Or Not IsNumeric(Txt_RetailPrice4.Text) Then
            Return
        End If

        If Not IsNumeric(Txt_DiscPrice1.Text) Or Not IsNumeric(Txt_DiscPrice2.Text) Or Not IsNumeric(Txt_DiscPrice3.Text) Or Not IsNumeric(Txt_DiscPrice4.Text) Then
            Return
        End If

        ' An account must be chosen, and the valuation combo must hold a numeric value.
        If SlcMultiCombo_Coa.MyId = "" Or Not IsNumeric(Cmb_Valuation.SelectedValue) Then Return

        If Txt_UoM1.Text = "" Then Exit Sub

        ' Only the combos' Text is tested here; the values written later are their SelectedValue.
        If Cmb_Brand.Text = "" Or Cmb_Origin.Text = "" Or Cmb_Group1.Text = "" Or Cmb_Group2.Text = "" Or Cmb_Active.Text = "" Or Cmb_ItemsCategory.Text = "" Then Exit Sub

        If Not IsNumeric(Txt_TaxMultiplier.Text) Then Exit Sub

        If Not IsNumeric(Txt_Tax2Multiplier.Text) Then Exit Sub

        If Not IsNumeric(Txt_DiscOnRate.Text) Then Exit Sub

        If Not IsNumeric(Txt_BeamUsagePound.Text) Or Not IsNumeric(Txt_WaftUsagePound.Text) Then Exit Sub

        ' Row 0 of _Str holds the column names and row 1 each value exactly as it will appear in
        ' SQL. Text columns are quoted and escaped when stored, and numbers go in bare.
        Dim _Str(,) As String = {}
        Dim _ColCounter As Integer = 0

        ' An AddorEdit other than Add or Edit skips both branches but still runs the locking and
        ' reload steps at the end.
        Select Case AddorEdit
            Case "Add"
                ' The name is compared with apostrophes turned into backticks, the same form it is
                ' stored in. A duplicate within this fiscal year, company and voucher type is
                ' therefore found even when the typed name has apostrophes.
                Dim DtSet As DataSet = MyDataSet("select item_id from items where item_name='" & MySqlHelper.EscapeString(Replace(Txt_Name.Text, "'", "`") & "") & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue & " and vouchertype_id=" & Vouchertype_id, "items")
                If DtSet.Tables(0).Rows.Count > 0 Then
                    MsgBox("Already found with same name", MsgBoxStyle.Critical)
                    Return
                End If

                ' item_id is the next free id over the whole table, while display_id is numbered
                ' within a scope.
                Txt_ItemId.Text = NextAvailableID("items", "item_id", "")
                ' Type 1 numbers per fiscal year, company and the voucher type in Me.Tag. Type 2
                ' also numbers per category, and gives 0 when no numeric category is chosen. Any
                ' other type leaves the display id as typed.
                Select Case DisplayNumberType_Id
                    Case 1
                        Txt_DisplayId.Text = NextAvailableID("items", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
                    Case 2
                        If IsNumeric(Cmb_ItemsCategory.SelectedValue) Then
                            Txt_DisplayId.Text = NextAvailableID("items", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue & " and vouchertype_id=(" & Me.Tag & ") and itemscategory_id=" & Cmb_ItemsCategory.SelectedValue)
                        Else
                            Txt_DisplayId.Text = 0
                        End If
                End Select

                ' ReDim Preserve can only grow the last dimension, so each pair widens the array
                ' by one column, is written at _ColCounter, and then moves the counter on.
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "item_id" : _Str(1, _ColCounter) = Txt_ItemId.Text : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "VoucherType_Id" : _Str(1, _ColCounter) = Vouchertype_id : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "Display_Id" : _Str(1, _ColCounter) = Txt_DisplayId.Text : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "fiscalyear_id" : _Str(1, _ColCounter) = Cmb_FiscalYear.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "companies_id" : _Str(1, _ColCounter) = Cmb_Companies.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                ' Appending an empty string turns a Nothing from Replace into text before it is
                ' escaped.
                _Str(0, _ColCounter) = "item_name" : _Str(1, _ColCounter) = "'" & MySqlHelper.EscapeString(Replace(Txt_Name.Text, "'", "`") & "") & "'" : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "active" : _Str(1, _ColCounter) = IIf(Cmb_Active.Text = "Yes", 1, 0) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "itemscategory_id" : _Str(1, _ColCounter) = Cmb_ItemsCategory.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "Brand_Id" : _Str(1, _ColCounter) = Cmb_Brand.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "Origin_Id" : _Str(1, _ColCounter) = Cmb_Origin.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "item_coaid" : _Str(1, _ColCounter) = SlcMultiCombo_Coa.MyId : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "ValuationMethod_Id" : _Str(1, _ColCounter) = Cmb_Valuation.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                ' A new item always starts with a stock balance of 0.
                _Str(0, _ColCounter) = "current_balqty" : _Str(1, _ColCounter) = 0 : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "Group1_Id" : _Str(1, _ColCounter) = Cmb_Group1.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "Group2_Id" : _Str(1, _ColCounter) = Cmb_Group2.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                ' The owner is set only on insert. The Edit list has no Owner_Id, so editing keeps
                ' the original owner.
                _Str(0, _ColCounter) = "Owner_Id" : _Str(1, _ColCounter) = CurrentUser_Id : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                ' The combo's index, not its text, is stored, so the order of Cmb_IsPostable's
                ' entries decides the saved value. TaxMethod_Id below works the same way.
                _Str(0, _ColCounter) = "ispostable" : _Str(1, _ColCounter) = Cmb_IsPostable.SelectedIndex : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "head_Itemid" : _Str(1, _ColCounter) = MyConvertToDecimal(SlcMultiCombo_HeadOfAccount.MyId) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                ' If turns a Nothing result from Replace into an empty string.
                _Str(0, _ColCounter) = "item_name2" : _Str(1, _ColCounter) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_Name2.Text, "'", "`"), "")) & "'" : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "item_name3" : _Str(1, _ColCounter) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_Name3.Text, "'", "`"), "")) & "'" : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "item_nameUrdu" : _Str(1, _ColCounter) = "'" & MySqlHelper.EscapeString(Txt_NameUrdu.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "Ref" : _Str(1, _ColCounter) = "'" & MySqlHelper.EscapeString(Txt_Ref.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "BrandCust_Id" : _Str(1, _ColCounter) = MyConvertToDecimal(SlcMultiCombo_Brand.MyId) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "pic_filename" : _Str(1, _ColCounter) = "'" & MySqlHelper.EscapeString(Txt_PicFileName.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "touch" : _Str(1, _ColCounter) = IIf(Cmb_Touch.Text = "Yes", 1, 0) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "TaxMethod_Id" : _Str(1, _ColCounter) = Cmb_TaxMethod.SelectedIndex : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "Tax_Multiplier" : _Str(1, _ColCounter) = MyConvertToDecimal(Txt_TaxMultiplier.Text) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "Tax2_Multiplier" : _Str(1, _ColCounter) = MyConvertToDecimal(Txt_Tax2Multiplier.Text) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "DiscPerentOnDiscountedPrice" : _Str(1, _ColCounter) = MyConvertToDecimal(Txt_DiscOnRate.Text) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "MinorServiceTime" : _Str(1, _ColCounter) = MyConvertToDecimal(Txt_MinorServiceTime.Text) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "MajorServiceTime" : _Str(1, _ColCounter) = MyConvertToDecimal(Txt_MajorServiceTime.Text) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "PCT_Code" : _Str(1, _ColCounter) = "'" & MySqlHelper.EscapeString(Txt_PCTcode.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "Company_Code" : _Str(1, _ColCounter) = MyConvertToDecimal(SlcMultiCombo_Company.MyId) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "BeamUsage_Pound" : _Str(1, _ColCounter) = MyConvertToDecimal(Txt_BeamUsagePound.Text) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "WaftUsage_Pound" : _Str(1, _ColCounter) = MyConvertToDecimal(Txt_WaftUsagePound.Text) : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "remarks1" : _Str(1, _ColCounter) = "'" & MySqlHelper.EscapeString(Txt_Remarks1.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(1, _ColCounter)
                _Str(0, _ColCounter) = "remarks2" : _Str(1, _ColCounter) = "'" & MySqlHelper.EscapeString(Txt_Remarks2.Text) & "'" : _ColCounter += 1

                ' Size_Id is written only when sizes are shown and a numeric size is chosen;
                ' otherwise the column is left out of the insert.
                If size_visible = 1 And IsNumeric(Cmb_Sizes.SelectedValue) Then
                    ReDim Preserve _Str(1, _ColCounter)
                    _Str(0, _ColCounter) = "Size_Id" : _Str(1, _ColCounter) = Cmb_Sizes.SelectedValue : _ColCounter += 1
                End If

                Dim ColName As Object = ""
                Dim ColValue As Object = ""
                ' Names and values are joined in the same order, so the n-th name matches the n-th
                ' value. For item 57 of voucher type 3, the first two pairs give
                ' item_id,VoucherType_Id and 57,3.
                For i = 0 To _ColCounter - 1
                    ColName &= IIf(ColName = "", "", ",") & _Str(0, i)
                    ColValue &= IIf(ColValue = "", "", ",") & _Str(1, i)
                Next
                ' The whole statement is plain text, which is why each text value was quoted and
                ' escaped when it was stored in _Str.
                Dim cmd As New MySqlCommand("insert into items (" & ColName & ") values (" & ColValue & ")", conn)
                cmd.ExecuteNonQuery()

                Log(Me.Tag, "APPENDED", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

                Erase _Str

                ' The child saves run after the insert, when Txt_ItemId already holds the new id.
                Save_ItemsUnit(AddorEdit)

                Save_ItemsUnitScancodes(AddorEdit)
                Save_ItemsSizes(AddorEdit)
                Save_ItemsColors(AddorEdit)

                ' PackingName is evaluated only after the unit, scancode, size and colour saves,
                ' and its result is written back onto the same item row.
                Dim cmd_Repack As New MySqlCommand("UPDATE items SET PackingName='" & PackingName(Txt_ItemId.Text) & "' WHERE ITEM_ID=" & MyConvertToDecimal(Txt_ItemId.Text), conn)
                cmd_Repack.ExecuteNonQuery()

                ' The upload happens only when AutoUploadWithSave_Enabled is 1.
                If AutoUploadWithSave_Enabled = 1 Then ItemUpload(Txt_ItemId.Text)
                Log(Me.Tag, "UPDATED", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

                ' The new item is added under the selected tree node with the key C followed by
                ' its id, for example C57 for item 57. The node shows the name with apostrophes
                ' turned into backticks.
                If Tvw_COA.SelectedNode IsNot Nothing Then
                    Dim Nd As New TreeNode
                    Nd = Tvw_COA.SelectedNode.Nodes.Add("C" & Txt_ItemId.Text, Replace(Txt_Name.Text, "'", "`"))
                End If

            Case "Edit"
                ' _Str is erased first, so the ReDim below sets its shape afresh with three rows,
                ' of which only rows 0 and 1 are filled.
                Erase _Str

                ReDim Preserve _Str(2, _ColCounter)
                ' Each value goes to a fixed index that equals _ColCounter for its pair, from 0
                ' here up to 36 for Size_Id. Adding, removing or moving a pair means renumbering
                ' these indexes, or names and values will no longer line up.
                _Str(0, _ColCounter) = "item_id" : _Str(1, 0) = Txt_ItemId.Text : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "VoucherType_Id" : _Str(1, 1) = Vouchertype_id : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "Display_Id" : _Str(1, 2) = Txt_DisplayId.Text : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "fiscalyear_id" : _Str(1, 3) = Cmb_FiscalYear.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "companies_id" : _Str(1, 4) = Cmb_Companies.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "item_name" : _Str(1, 5) = "'" & MySqlHelper.EscapeString(Replace(Txt_Name.Text, "'", "`") & "") & "'" : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "active" : _Str(1, 6) = IIf(Cmb_Active.Text = "Yes", 1, 0) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "itemscategory_id" : _Str(1, 7) = Cmb_ItemsCategory.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "Brand_Id" : _Str(1, 8) = Cmb_Brand.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "Origin_Id" : _Str(1, 9) = Cmb_Origin.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "item_coaid" : _Str(1, 10) = SlcMultiCombo_Coa.MyId : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "ValuationMethod_Id" : _Str(1, 11) = Cmb_Valuation.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                ' The value is the column name itself, so the update writes
                ' current_balqty=current_balqty and the stock balance stays unchanged.
                _Str(0, _ColCounter) = "current_balqty" : _Str(1, 12) = "current_balqty" : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "Group1_Id" : _Str(1, 13) = Cmb_Group1.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "Group2_Id" : _Str(1, 14) = Cmb_Group2.SelectedValue : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "ispostable" : _Str(1, 15) = Cmb_IsPostable.SelectedIndex : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "head_Itemid" : _Str(1, 16) = MyConvertToDecimal(SlcMultiCombo_HeadOfAccount.MyId) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "item_name2" : _Str(1, 17) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_Name2.Text, "'", "`"), "")) & "'" : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "item_name3" : _Str(1, 18) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_Name3.Text, "'", "`"), "")) & "'" : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "item_nameUrdu" : _Str(1, 19) = "'" & MySqlHelper.EscapeString(Txt_NameUrdu.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "Ref" : _Str(1, 20) = "'" & MySqlHelper.EscapeString(Txt_Ref.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "BrandCust_Id" : _Str(1, 21) = MyConvertToDecimal(SlcMultiCombo_Brand.MyId) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "pic_filename" : _Str(1, 22) = "'" & MySqlHelper.EscapeString(Txt_PicFileName.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "touch" : _Str(1, 23) = IIf(Cmb_Touch.Text = "Yes", 1, 0) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "TaxMethod_Id" : _Str(1, 24) = Cmb_TaxMethod.SelectedIndex : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "Tax_Multiplier" : _Str(1, 25) = MyConvertToDecimal(Txt_TaxMultiplier.Text) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "MinorServiceTime" : _Str(1, 26) = MyConvertToDecimal(Txt_MinorServiceTime.Text) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "MajorServiceTime" : _Str(1, 27) = MyConvertToDecimal(Txt_MajorServiceTime.Text) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "PCT_Code" : _Str(1, 28) = "'" & MySqlHelper.EscapeString(Txt_PCTcode.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "Company_Code" : _Str(1, 29) = MyConvertToDecimal(SlcMultiCombo_Company.MyId) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "BeamUsage_Pound" : _Str(1, 30) = MyConvertToDecimal(Txt_BeamUsagePound.Text) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "WaftUsage_Pound" : _Str(1, 31) = MyConvertToDecimal(Txt_WaftUsagePound.Text) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "Tax2_Multiplier" : _Str(1, 32) = MyConvertToDecimal(Txt_Tax2Multiplier.Text) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "DiscPerentOnDiscountedPrice" : _Str(1, 33) = MyConvertToDecimal(Txt_DiscOnRate.Text) : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "remarks1" : _Str(1, 34) = "'" & MySqlHelper.EscapeString(Txt_Remarks1.Text) & "'" : _ColCounter += 1
                ReDim Preserve _Str(2, _ColCounter)
                _Str(0, _ColCounter) = "remarks2" : _Str(1, 35) = "'" & MySqlHelper.EscapeString(Txt_Remarks2.Text) & "'" : _ColCounter += 1

                ' Without sizes shown and a numeric size chosen, Size_Id is left out and the
                ' stored size stays as it was.
                If size_visible = 1 And IsNumeric(Cmb_Sizes.SelectedValue) Then
                    ReDim Preserve _Str(2, _ColCounter)
                    _Str(0, _ColCounter) = "Size_Id" : _Str(1, 36) = Cmb_Sizes.SelectedValue : _ColCounter += 1
                End If

                ' Each pair becomes name=value. For item 57 of voucher type 3 the string starts
                ' item_id=57,VoucherType_Id=3.
                Dim Colvalue As String = ""
                For i = 0 To _ColCounter - 1
                    Colvalue &= IIf(Colvalue = "", "", ",") & _Str(0, i) & "=" & _Str(1, i)
                Next
                ' item_id is both set and used to find the row, so the row keeps its own id.
                Dim cmd As New MySqlCommand("update items set " & Colvalue & " where item_id=" & MyConvertToDecimal(Txt_ItemId.Text), conn)
                cmd.ExecuteNonQuery()

                Erase _Str
                ' As in the Add branch, the child saves follow the items statement and receive the
                ' same AddorEdit value.
                Save_ItemsUnit(AddorEdit)
                Save_ItemsUnitScancodes(AddorEdit)
                Save_ItemsSizes(AddorEdit)
                Save_ItemsColors(AddorEdit)

                Dim cmd_Repack As New MySqlCommand("UPDATE items SET PackingName='" & PackingName(Txt_ItemId.Text) & "' WHERE ITEM_ID=" & MyConvertToDecimal(Txt_ItemId.Text), conn)
                cmd_Repack.ExecuteNonQuery()

                If AutoUploadWithSave_Enabled = 1 Then ItemUpload(Txt_ItemId.Text)
                ' The selected tree node is renamed to the name followed by the display id in
                ' brackets, for example Pen (12).
                If Tvw_COA.SelectedNode IsNot Nothing Then
                    Tvw_COA.SelectedNode.Text = Txt_Name.Text & " (" & Txt_DisplayId.Text & ")"
                End If
                ' The list is refilled only when AutoRefreshAfterDataManipulation is 1, and
                ' RowPosition is passed to Fill_All.
                If AutoRefreshAfterDataManipulation = 1 Then
                    Fill_All(0, RowPosition, 0)
                End If
        End Select

        dispose_ROPanel()
        dispose_Frm_Child(Tab_OpeningBalance)
        ' Locking the record and clearing AddorEdit end the edit session, so a second save without
        ' a new Add or Edit skips both branches.
        SetRecordStatus("lock")
        AddorEdit = ""
        Dim e As Object = Nothing
        ' The saved item is reloaded from the results grid when no tree node is selected, and
        ' otherwise from the selected node. Either handler receives e as Nothing.
        If Tvw_COA.SelectedNode Is Nothing Then
            Grd_Results_DoubleClick(Me, e)
        Else
            Tvw_COA.Focus()
            Tvw_COA_AfterSelect(Me, e)
        End If

        ' The opening balance, scheme and picture buttons are shown only for an item whose id is
        ' numeric and above 0.
        If IsNumeric(Txt_ItemId.Text) And MyConvertToDecimal(Txt_ItemId.Text) > 0 Then
            Tb_OpenBal.Visible = True
            Tb_Scheme.Visible = True
            Cmd_SelectGraphicFile.Visible = True
            Cmd_ClearGraphicFile.Visible = True
        Else
            Tb_OpenBal.Visible = False
            Tb_Scheme.Visible = False
            Cmd_SelectGraphicFile.Visible = False
            Cmd_ClearGraphicFile.Visible = False
        End If
    End Sub

#End Region

#End Region
End Class
