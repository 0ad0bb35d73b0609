' Manages a form for transaction allowance records, which are tiered discounts, fixed rates,
' buy-X-get-Y-free offers and percentage offers tied to customers and items. Fill_All checks the
' user's Search right, picks a row from the filtered list in ds_TransAllowance, reloads that
' record with its joined names and shows only the panel for its allowance type. Add_TransAllowance
' checks the Add right and blanks and unlocks the form. It then sets AddorEdit to "Add", which
' stops Fill_All from overwriting the new ids. SetRecordStatus switches between read-only and
' editing by laying an overlay over FlowLayoutPanel1 or removing it. The date label clicks cycle
' through preset From/To ranges.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Web.Script.Serialization

Partial Public Class Frm_TransactionAllowance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one record into the form. A nonzero transallowanceM_Clipboard loads that id directly;
    ''' otherwise RowPosition picks the row in the filtered list. Any failed check blanks the form
    ''' or quits, and a successful load ends in the locked state.
    ''' </summary>
    Private Sub Fill_All(ByVal transallowance_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal transallowanceM_Clipboard As Integer)

        ' Both toolbar combos must hold numeric ids, otherwise nothing is loaded and the form is
        ' left as it is.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then
            Exit Sub
        End If
        ' Counts as a right only if a rights row links this form's voucher type (Me.Tag), the
        ' logged-in user name and the "Search" access type.
        Dim chkHasXs As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        chkHasXs.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        chkHasXs.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no row matches, ExecuteScalar returns Nothing, which converts to 0 here and so is
        ' refused below.
        Dim HasXs As Integer = chkHasXs.ExecuteScalar

        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The filter choice has a fixed order: a record id wins over a Display_Id, and with both
        ' zero the filter is cleared so RowPosition indexes the whole list.
        If transallowance_Id > 0 Then
            ds_TransAllowance.Tables(0).DefaultView.RowFilter = "transallowance_id=" & transallowance_Id

        ElseIf Display_Id > 0 Then
            ds_TransAllowance.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_TransAllowance.Tables(0).DefaultView.RowFilter = ""
        End If

        If ds_TransAllowance.Tables(0).DefaultView.Count = 0 Then
            Blank_All()
            Exit Sub
        End If

        ' RowPosition must lie in the range 0 to Count - 1 of the filtered view. With 3 visible
        ' rows, 3 or -1 blanks the form.
        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        End If

        If RowPosition > ds_TransAllowance.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        ' These visibility flips are undone at the end of the method, and in the empty-result
        ' branch below, so the net visibility is unchanged after a load.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible
        Dim Sql_Command As New MySqlCommand
        Dim tempDs As New DataSet
        Dim da As New MySqlDataAdapter

        ' Loads the full row again with joined names. The items table is joined twice, once for
        ' the allowance item and once, aliased FreeItem, for the free item. customer_type supplies
        ' the Display_Id that selects the panel below.
        Sql_Command = New MySqlCommand("SELECT transallowance.*, items.item_name, customers.customer_name, items.ispostable, customer_type.Display_Id as TransAllowanceType_DisplayId, FreeItem.item_name as Free_ItemName  FROM transallowance " _
         & " left outer JOIN customers ON transallowance.Customer_id = customers.customer_id " _
         & " left outer JOIN items ON transallowance.Item_Id = items.item_id " _
         & " left outer join customer_type on transallowance.TransAllowanceType_Id=customer_type.customertype_id" _
         & " left outer JOIN items FreeItem ON transallowance.Free_ItemId = FreeItem.item_id " _
         & " WHERE transallowance.transallowance_id =" & IIf(transallowanceM_Clipboard = 0, ds_TransAllowance.Tables(0).DefaultView(RowPosition)("TransAllowance_Id"), transallowanceM_Clipboard), conn)

        da.SelectCommand = Sql_Command
        tempDs.Reset()
        da.Fill(tempDs, "transallowance")
        If tempDs.Tables(0).DefaultView.Count = 0 Then
            Tb_Navigation.Visible = Not Tb_Navigation.Visible
            Tb_Main.Visible = Not Tb_Main.Visible
            Blank_All()
            Exit Sub
        End If
        ' The id fields are filled only when not adding or editing, so the ids that
        ' Add_TransAllowance reserves are kept.
        If AddorEdit = "" Then
            Txt_TransAllowanceId.Text = tempDs.Tables(0).DefaultView(0)("transallowance_id")
            Txt_DisplayId.Text = tempDs.Tables(0).DefaultView(0)("display_id")
        End If
        RecordOwner_UserId = tempDs.Tables(0).DefaultView(0)("Owner_Id")

        Txt_TransName.Text = tempDs.Tables(0).DefaultView(0)("Name")
        Cmb_Active.Text = IIf(tempDs.Tables(0).DefaultView(0)("active") = 1, "Yes", "No")
        Dt_From.Value = tempDs.Tables(0).DefaultView(0)("From_Dated")
        Dt_To.Value = tempDs.Tables(0).DefaultView(0)("To_Dated")

        SlcMultiCombo_CustomerSingle.MyId = tempDs.Tables(0).DefaultView(0)("Customer_id")
        SlcMultiCombo_CustomerSingle.MyText = Convert.ToString(tempDs.Tables(0).DefaultView(0)("Customer_name"))
        ' Each radio button is set from its own column being greater than zero. The
        ' single-customer button is driven by Customer_id itself, not by a flag.
        Rb_CustomerSingle.Checked = IIf(tempDs.Tables(0).DefaultView(0)("Customer_id") > 0, True, False)
        Rb_CustomersAll.Checked = IIf(tempDs.Tables(0).DefaultView(0)("Customer_All") > 0, True, False)
        Rb_CustomersMultiple.Checked = IIf(tempDs.Tables(0).DefaultView(0)("Customer_Multiple") > 0, True, False)
        fill_Grd_Cust()

        fill_Grd_Item()
        fill_Grd_ItemClasses()
        fill_Grd_ItemCategory()
        SlcMultiCombo_ItemSingle.MyId = tempDs.Tables(0).DefaultView(0)("item_id")
        SlcMultiCombo_ItemSingle.MyText = Convert.ToString(tempDs.Tables(0).DefaultView(0)("item_name"))
        Rb_ItemSingle.Checked = IIf(tempDs.Tables(0).DefaultView(0)("item_id") > 0, True, False)
        Rb_ItemsAll.Checked = IIf(tempDs.Tables(0).DefaultView(0)("Item_All") > 0, True, False)
        Rb_ItemsMultiple.Checked = IIf(tempDs.Tables(0).DefaultView(0)("Item_Multiple") > 0, True, False)

        ' The type combo is filled first so that ShowComboText can select the stored
        ' TransAllowanceType_Id in it.
        Cmb_TransType_DropDown(Me, Nothing)
        ShowComboText(Cmb_TransType, tempDs.Tables(0).DefaultView(0)("TransAllowanceType_Id"))

        Dim TransactionType As Int64
        ' A record with no matching customer_type row gives DBNull here. It becomes 0, which
        ' matches no case, so no panel visibility or tier field is changed.
        If TypeOf (tempDs.Tables(0).DefaultView(0)("TransAllowanceType_DisplayId")) Is DBNull Then
            TransactionType = 0
        Else
            TransactionType = tempDs.Tables(0).DefaultView(0)("TransAllowanceType_DisplayId")

        End If

        ' Exactly one of the seven panels is made visible for each known type. Types 1–3 fill four
        ' tiers of minimum quantity with an amount, a percentage or a fixed rate. Type 4 fills the
        ' buy quantity and free item. Types 5–7 fill a single percentage each.
        Select Case TransactionType
            Case 1
                Tlp_LessAmount.Visible = True
                Tlp_LessPercent.Visible = False
                Tlp_FixedRate.Visible = False
                Tlp_BuyXgetYfree.Visible = False
                Tlp_TraderOfferPercent.Visible = False
                Tlp_DistDiscPercent.Visible = False
                Tlp_SoleDiscPercent.Visible = False
                Txt_Tier1MinQtyLessAmount.Text = tempDs.Tables(0).DefaultView(0)("Tier1_MinQty")
                Txt_Tier2MinQtyLessAmount.Text = tempDs.Tables(0).DefaultView(0)("Tier2_MinQty")
                Txt_Tier3MinQtyLessAmount.Text = tempDs.Tables(0).DefaultView(0)("Tier3_MinQty")
                Txt_Tier4MinQtyLessAmount.Text = tempDs.Tables(0).DefaultView(0)("Tier4_MinQty")
                Txt_Tier1LessAmount.Text = tempDs.Tables(0).DefaultView(0)("Tier1_LessAmount")
                Txt_Tier2LessAmount.Text = tempDs.Tables(0).DefaultView(0)("Tier2_LessAmount")
                Txt_Tier3LessAmount.Text = tempDs.Tables(0).DefaultView(0)("Tier3_LessAmount")
                Txt_Tier4LessAmount.Text = tempDs.Tables(0).DefaultView(0)("Tier4_LessAmount")
            Case 2
                Tlp_LessAmount.Visible = False
                Tlp_LessPercent.Visible = True
                Tlp_FixedRate.Visible = False
                Tlp_BuyXgetYfree.Visible = False
                Tlp_TraderOfferPercent.Visible = False
                Tlp_DistDiscPercent.Visible = False
                Tlp_SoleDiscPercent.Visible = False
                Txt_Tier1MinQtyLessPercentage.Text = tempDs.Tables(0).DefaultView(0)("Tier1_MinQty")
                Txt_Tier2MinQtyLessPercentage.Text = tempDs.Tables(0).DefaultView(0)("Tier2_MinQty")
                Txt_Tier3MinQtyLessPercentage.Text = tempDs.Tables(0).DefaultView(0)("Tier3_MinQty")
                Txt_Tier4MinQtyLessPercentage.Text = tempDs.Tables(0).DefaultView(0)("Tier4_MinQty")
                Txt_Tier1LessPercent.Text = tempDs.Tables(0).DefaultView(0)("Tier1_LessPercentage")
                Txt_Tier2LessPercent.Text = tempDs.Tables(0).DefaultView(0)("Tier2_LessPercentage")
                Txt_Tier3LessPercent.Text = tempDs.Tables(0).DefaultView(0)("Tier3_LessPercentage")
                Txt_Tier4LessPercent.Text = tempDs.Tables(0).DefaultView(0)("Tier4_LessPercentage")
            Case 3
                Tlp_LessAmount.Visible = False
                Tlp_LessPercent.Visible = False
                Tlp_FixedRate.Visible = True
                Tlp_BuyXgetYfree.Visible = False
                Tlp_TraderOfferPercent.Visible = False
                Tlp_DistDiscPercent.Visible = False
                Tlp_SoleDiscPercent.Visible = False
                Txt_Tier1MinQtyFixedRate.Text = tempDs.Tables(0).DefaultView(0)("Tier1_MinQty")
                Txt_Tier2MinQtyFixedRate.Text = tempDs.Tables(0).DefaultView(0)("Tier2_MinQty")
                Txt_Tier3MinQtyFixedRate.Text = tempDs.Tables(0).DefaultView(0)("Tier3_MinQty")
                Txt_Tier4MinQtyFixedRate.Text = tempDs.Tables(0).DefaultView(0)("Tier4_MinQty")
                Txt_Tier1FixedRate.Text = tempDs.Tables(0).DefaultView(0)("Tier1_FixedAmount")
                Txt_Tier2FixedRate.Text = tempDs.Tables(0).DefaultView(0)("Tier2_FixedAmount")
                Txt_Tier3FixedRate.Text = tempDs.Tables(0).DefaultView(0)("Tier3_FixedAmount")
                Txt_Tier4FixedRate.Text = tempDs.Tables(0).DefaultView(0)("Tier4_FixedAmount")
            Case 4
                Tlp_LessAmount.Visible = False
                Tlp_LessPercent.Visible = False
                Tlp_FixedRate.Visible = False
                Tlp_BuyXgetYfree.Visible = True
                Tlp_TraderOfferPercent.Visible = False
                Tlp_DistDiscPercent.Visible = False
                Tlp_SoleDiscPercent.Visible = False
                Txt_TransQty.Text = tempDs.Tables(0).DefaultView(0)("Trans_Qty")
                SlcMultiCombo_ItemFree.MyId = tempDs.Tables(0).DefaultView(0)("Free_ItemId")
                SlcMultiCombo_ItemFree.MyText = Convert.ToString(tempDs.Tables(0).DefaultView(0)("Free_ItemName"))
                Txt_QtyFree.Text = tempDs.Tables(0).DefaultView(0)("Free_Qty")
                ' The free item's select handler runs before the stored unit id is selected in
                ' Cmb_UnitFree. With no unit id the unit list is emptied instead.
                If tempDs.Tables(0).DefaultView(0)("Free_ItemUnitId") > 0 Then
                    SlcMultiCombo_ItemFree_AfterSelectEvent()
                    ShowComboText(Cmb_UnitFree, tempDs.Tables(0).DefaultView(0)("Free_ItemUnitId"))
                Else
                    Cmb_UnitFree.Items.Clear()
                End If

            Case 5
                Tlp_LessAmount.Visible = False
                Tlp_LessPercent.Visible = False
                Tlp_FixedRate.Visible = False
                Tlp_BuyXgetYfree.Visible = False
                Tlp_TraderOfferPercent.Visible = True
                Tlp_DistDiscPercent.Visible = False
                Tlp_SoleDiscPercent.Visible = False
                Txt_TradeOfferPercent.Text = tempDs.Tables(0).DefaultView(0)("TradeOffer_Percent")
            Case 6
                Tlp_LessAmount.Visible = False
                Tlp_LessPercent.Visible = False
                Tlp_FixedRate.Visible = False
                Tlp_BuyXgetYfree.Visible = False
                Tlp_TraderOfferPercent.Visible = False
                Tlp_DistDiscPercent.Visible = True
                Tlp_SoleDiscPercent.Visible = False
                Txt_DistDiscPercent.Text = tempDs.Tables(0).DefaultView(0)("DistDisc_Percent")
            Case 7
                Tlp_LessAmount.Visible = False
                Tlp_LessPercent.Visible = False
                Tlp_FixedRate.Visible = False
                Tlp_BuyXgetYfree.Visible = False
                Tlp_TraderOfferPercent.Visible = False
                Tlp_DistDiscPercent.Visible = False
                Tlp_SoleDiscPercent.Visible = True
                Txt_SoleDiscPercent.Text = tempDs.Tables(0).DefaultView(0)("SoleDisc_Percent")
        End Select

        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        ' Ends in read-only mode, with the overlay covering the entry panel and the edit toolbar
        ' buttons hidden.
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Starts the recursive pass from every top-level node of the given tree.
    ''' </summary>
    Private Sub LetSelectItems(ByVal sNode As TreeView)

        For Each n As TreeNode In sNode.Nodes
            LoopThruSelectedItems(n)
        Next n
    End Sub
    ''' <summary>
    ''' Sets the check box only on nodes whose name starts with "C", comparing the rest of the name
    ''' with each entry of SelectedItems. For example, "C12" against {"5","12"} is unchecked at k=0
    ''' and then checked and stopped at k=1. With no match the last pass leaves it unchecked. A
    ''' Nothing or empty array leaves the node unchanged.
    ''' </summary>
    Private Sub LoopThruSelectedItems(ByVal n As TreeNode)
        If Mid(n.Name, 1, 1) = "C" Then
            If SelectedItems IsNot Nothing Then
                For k = SelectedItems.GetLowerBound(0) To SelectedItems.GetUpperBound(0)
                    If Mid(n.Name, 2) = SelectedItems(k) Then
                        n.Checked = True
                        Exit For
                    Else
                        n.Checked = False

                    End If
                Next k

            End If
        End If


        ' Child nodes are visited whatever the parent's prefix, so matching nodes at any depth are
        ' reached.
        For Each eachnode As TreeNode In n.Nodes
            LoopThruSelectedItems(eachnode)
        Next


    End Sub
    ''' <summary>
    ''' Only "lock" and "unlock" are handled; any other string changes nothing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)

        Select Case Status
            Case "lock"
                ' The read-only state is a blank label named "ROPanel" given FlowLayoutPanel1's
                ' size, location and parent and brought to front, so it covers the entry controls.
                ' dispose_ROPanel removes it on unlock.
                Dim sPanel As New iGreen.Controls.uControls.uLabelX.uLabelX
                sPanel.Size = FlowLayoutPanel1.Size
                sPanel.Location = FlowLayoutPanel1.Location
                sPanel.Parent = FlowLayoutPanel1.Parent
                sPanel.Text = ""
                sPanel.Name = "ROPanel"
                sPanel.BringToFront()

                ' The two id text boxes are locked in both states, because their values come only
                ' from loading or from NextAvailableID.
                LockTextbox(Txt_TransAllowanceId)
                LockTextbox(Txt_DisplayId)

                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_Print.Visible = True
                Tb_Navigation.Visible = True
            ' Tb_Print is not changed when unlocking, so it keeps whatever visibility it had.
            Case "unlock"
                dispose_ROPanel()
                LockTextbox(Txt_TransAllowanceId)
                LockTextbox(Txt_DisplayId)
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_Navigation.Visible = False
        End Select


    End Sub

    Private Sub Tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        Add_TransAllowance()
    End Sub

    Private Sub Add_TransAllowance()
        ' Same rights lookup as in Fill_All, but for the "Add" access type.
        Dim chkHasXs As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        chkHasXs.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        chkHasXs.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = chkHasXs.ExecuteScalar

        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Both the fiscal year and the company must be chosen, because
        ' NextAvailableCustomerDisplayId puts their ids in its filter.
        If Tb_CmbFiscalYear.Text = "" Or Tb_CmbCompany.Text = "" Then
            Exit Sub
        End If
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        End If
        Blank_All()
        dispose_ROPanel()
        SetRecordStatus("unlock")
        ' The internal id is taken over the whole table (empty filter), while the display id below
        ' is numbered per scope.
        Txt_TransAllowanceId.Text = NextAvailableID("transallowance", "transallowance_id", "")
        NextAvailableCustomerDisplayId()
        ' From here on Fill_All leaves the two id boxes alone until AddorEdit is cleared again.
        AddorEdit = "Add"
        Txt_TransName.Focus()
    End Sub

    Private Sub NextAvailableCustomerDisplayId()
        ' Display ids are numbered separately for each combination of fiscal year, company and
        ' this form's voucher type.
        Txt_DisplayId.Text = NextAvailableID("transallowance", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and company_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_id=" & Me.Tag)
    End Sub


    ''' <summary>
    ''' Each click on either date label moves DateCase one step, 0→1→2→3→0, and applies the new
    ''' range. A DateCase outside 0–3 never advances.
    ''' </summary>
    Private Sub Lbl_DtFromTo_Click(sender As Object, e As EventArgs) Handles Lbl_DtFrom.Click, Lbl_DtTo.Click

        If DateCase = 0 Then
            DateCase = 1
            ToggleDateCase()
        ElseIf DateCase = 1 Then
            DateCase = 2
            ToggleDateCase()
        ElseIf DateCase = 2 Then
            DateCase = 3
            ToggleDateCase()
        ElseIf DateCase = 3 Then
            DateCase = 0
            ToggleDateCase()
        End If

    End Sub
    ''' <summary>
    ''' Sets both pickers to a preset range whose end is always the last second of its final day.
    ''' </summary>
    Private Sub ToggleDateCase()
        Select Case DateCase
            Case 0
                Dt_From.Value = Today
                ' Today is at midnight, so adding a day and taking away a second gives the same
                ' day at 23:59:59.
                Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1
                Dt_From.Value = GetFirstDayOfMonth(Today)
                ' The time text is added to the month's last day and the string is converted to a
                ' Date on assignment.
                Dt_To.Value = GetLastDayOfMonth(Today) & " 23:59:59"
            Case 2
                ' Uses the calendar year of the current date, from January 1 through December 31
                ' at 23:59:59.
                Dt_From.Value = New Date(System.DateTime.Now.Year, 1, 1)
                Dt_To.Value = New Date(System.DateTime.Now.Year, 12, 31) & " 23:59:59"
            Case 3
                ' Uses Global_FiscalYearId, not the toolbar's fiscal year combo, and does nothing
                ' when that id isn't numeric.
                If IsNumeric(Global_FiscalYearId) Then
                    Dim Sql_CommandFY As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim Sql_CommandFY2 As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    ' The dates from the database are formatted to text, which drops their time
                    ' part. The end text gets 23:59:59 added and is converted back to a Date on
                    ' assignment.
                    Dt_From.Value = Date.Parse(Sql_CommandFY.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_To.Value = Date.Parse(Sql_CommandFY2.ExecuteScalar).ToString("MMM dd, yyyy") & " 23:59:59"
                End If
        End Select
    End Sub

End Class
