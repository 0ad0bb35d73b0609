' Configures the items form for the voucher type whose id is held in the form's Tag, using the
' company and fiscal year selected in the two combos. It first checks the current user's rights
' and removes the Setup and Options tabs when the matching right is missing. It then reads the
' vouchertype_item settings row into form-level fields, lays out the fixed grids and shows, hides,
' captions or sizes each optional field from those fields. The steps run in one fixed order, and
' later blocks can override what earlier blocks set. The method ends by calling Blank_All and
' selecting the tab named by StartupTab_Name.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Items2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the voucher-type dependent layout in one pass. If vouchertype_item has no row for the
    ''' selection, it hides Tab_Main and Tb_Main and returns before Blank_All, the startup-tab
    ''' choice and the cursor reset, so those three steps run only on the fully configured path.
    ''' </summary>
    Private Sub Setup_Vouchertype()
        ' Me.Created stays False until the form's window exists, so a call made before then
        ' returns with no queries and no layout changes.
        If Not Me.Created Then Exit Sub
        ' Both SelectedValue values are written straight into the SQL text below, so a non-numeric
        ' value, or Nothing while a combo has no selection, ends the call here. IsNumeric(Nothing)
        ' is False. Or evaluates both sides, and IsNumeric does not throw on either.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub

        Dim Cmd As MySqlCommand
        Dim Da As MySqlDataAdapter
        Dim Ds As DataSet
        Dim Str As String
        Dim i As Integer

        ' HasXs holds the right_id found for the current user, and 0 means no right. The variable
        ' is reused for the Setup check and the Options check.
        Dim HasXs As Integer
        ' Joins rights to vouchertype on module_id and filters by three things: the voucher type
        ' in Tag, the user whose name is in the login text box, and the access type named 'Setup'.
        ' ifnull turns a NULL right_id into 0.
        Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        ' The user name is bound as a parameter. The voucher type id goes into the query text from
        ' Tag.
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no row matches, ExecuteScalar returns Nothing, and the implicit conversion to
        ' Integer turns that into 0. A missing right and a NULL right therefore both count as no
        ' access. When several rows match, only the first row's right_id is used.
        HasXs = Cmd.ExecuteScalar
        ' Without the Setup right, the Setup tab is removed and the parameter grid is not built.
        ' The Options check and everything after it still run.
        If HasXs = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
            GoTo Over_Setup
        End If
        ' Settings rows for this company, fiscal year and voucher type. Only the first row feeds
        ' the Value column. With no row, every value stays blank but the parameter names are still
        ' listed.
        Dim Ds_FormVariables As DataSet = Common.MyDataSet("select * from vouchertype_item where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Tag, "vouchertype_trans")
        Dim Ds_Fields As DataSet
        Dim st_Value As String
        ' Removing all columns first means a repeated call rebuilds the two columns instead of
        ' appending two more each time.
        Grd_Setup.ColumnCount = 0

        ' The two columns are created in the order name, then value, which is the order in which
        ' each Rows.Add call below passes its cells.
        Common.CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
        Common.CreateTextBoxCol(Grd_Setup, "Value", True, 0)



        ' MySQL DESCRIBE returns one row per table column, with the column name in its Field
        ' column. The grid therefore lists every vouchertype_item column, whether or not a
        ' settings row exists.
        Ds_Fields = Common.MyDataSet("DESCRIBE  vouchertype_item", "vouchertype_item")
        For i = 0 To Ds_Fields.Tables(0).Rows.Count - 1
            Dim DrField As DataRow = Ds_Fields.Tables(0).Rows(i)
            st_Value = ""

            If Ds_FormVariables.Tables(0).Rows.Count > 0 Then
                Dim DrVariable As DataRow = Ds_FormVariables.Tables(0).Rows(0)
                ' Looks up the settings value by the column name that DESCRIBE reported. A NULL
                ' value becomes an empty string through DBNull.ToString, so the grid never
                ' receives DBNull.
                st_Value = DrVariable.Item(DrField.Item("Field")).ToString()
            End If
            ' Each grid row pairs one column name with that column's current value as text.
            Grd_Setup.Rows.Add(DrField.Item("Field"), st_Value)

            DrField = Nothing
        Next
        Common.Set_GridColumnAutoSizeMode(Grd_Setup)
        Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Grd_Setup.RowHeadersVisible = False
' This label is reached directly when the Setup right is missing, so the code from here on runs
' for every caller that passes the two entry checks.
Over_Setup:
#Region " Options "
        ' The same rights query as for Setup, but for the access type named 'Options'. Without
        ' that right, only the Options tab is removed and nothing else changes.
        Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Options'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        HasXs = Cmd.ExecuteScalar
        If HasXs = 0 Then
            Tab_Main.TabPages.Remove(Tab_Options)
            GoTo Over_Options
        End If
Over_Options:
#End Region
        ' Reads the same vouchertype_item selection again, this time through an adapter into Ds.
        ' The row count of Ds decides whether the rest of the form gets configured.
        Str = "select * from vouchertype_item where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Tag & ")"
        Cmd = New MySqlCommand(Str, conn)
        Ds = New DataSet
        Da = New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(Ds, "vouchertype_item")

        ' Copies every setting into form-level fields. If more than one row matches, each later
        ' row overwrites the earlier values, so the last row wins. With no rows, the fields keep
        ' whatever they held before this call.
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = Ds.Tables(0).Rows(i)
            Vouchertype_id = dr.Item("vouchertype_id")
            ItemHistory_Visible = dr.Item("ItemHistory_Visible")
            ItemBalance_Visible = dr.Item("ItemBalance_Visible")
            Scheme_Visible = dr.Item("Scheme_Visible")
            OB_visible = dr.Item("OB_visible")
            Valuation_visible = dr.Item("Valuation_visible")
            CategoryVoucherType_Id = dr.Item("CategoryVoucherType_Id")
            ValuationVoucherType_Id = dr.Item("ValuationVoucherType_Id")
            Coa_VouchertypeId = dr.Item("Coa_VouchertypeId")
            LedgerAcc_CoaId = dr.Item("LedgerAcc_CoaId")
            ContraCapitalCoa_Id = dr.Item("ContraCapitalCoa_Id")
            Picture_Enabled = dr.Item("Picture_Enabled")
            Description_Enabled = dr.Item("Description_Enabled")
            Category_Caption = dr.Item("Category_Caption")
            DiscPrice_Caption = dr.Item("DiscPrice_Caption")
            RetailPrice_Caption = dr.Item("RetailPrice_Caption")
            BrandVoucherType_Id = dr.Item("BrandVoucherType_Id")
            OriginVoucherType_Id = dr.Item("OriginVoucherType_Id")
            CurrencyVoucherType_Id = dr.Item("CurrencyVoucherType_Id")
            Brand_Caption = dr.Item("Brand_Caption")
            Origin_Caption = dr.Item("Origin_Caption")
            AutoRefreshAfterDataManipulation = dr.Item("AutoRefreshAfterDataManipulation")
            Weight_Visible = dr.Item("Weight_Visible")
            Barcode_Caption = dr.Item("Barcode_Caption")
            Weight_Caption = dr.Item("Weight_Caption")
            LocationVoucherType_Id = dr.Item("LocationVoucherType_Id")
            Unit_Visible = dr.Item("Unit_Visible")
            Currency_Visible = dr.Item("Currency_Visible")
            Cost_Visible = dr.Item("Cost_Visible")
            Cost_Editable = dr.Item("Cost_Editable")
            PrintType_Id = dr.Item("PrintType_Id")
            Retail_visible = dr.Item("Retail_visible")
            Origin_Visible = dr.Item("Origin_Visible")
            Brand_Visible = dr.Item("Brand_Visible")
            Group1_Visible = dr.Item("Group1_Visible")
            Group1VoucherType_Id = dr.Item("Group1VoucherType_Id")
            Group1_Caption = dr.Item("Group1_Caption")
            Group2_Visible = dr.Item("Group2_Visible")
            Group2VoucherType_Id = dr.Item("Group2VoucherType_Id")
            Group2_Caption = dr.Item("Group2_Caption")
            StartupTab_Name = dr.Item("StartupTab_Name")
            ShowResult_Auto = dr.Item("ShowResult_Auto")
            DoCostingSelected_Visible = dr.Item("DoCostingSelected_Visible")
            PrintSelected_Visible = dr.Item("PrintSelected_Visible")
            Name2_Visible = dr.Item("Name2_Visible")
            Name2_Caption = dr.Item("Name2_Caption")
            Name3_Visible = dr.Item("Name3_Visible")
            Name3_Caption = dr.Item("Name3_Caption")
            MinSelling_Visible = dr.Item("MinSelling_Visible")
            ReorderQty_Visible = dr.Item("ReorderQty_Visible")
            PackingCalledAs_Visible = dr.Item("PackingCalledAs_Visible")
            Receipe_Visible = dr.Item("Receipe_Visible")
            ProcessMapping_visible = dr.Item("ProcessMapping_visible")
            ProcessMapping_ItemVoucherTypeId = dr.Item("ProcessMapping_ItemVoucherTypeId")
            Urdu_Visible = dr.Item("Urdu_Visible")
            ' The database column is Refresh_Action while the field is RefreshAction, so renaming
            ' either one means changing this line as well.
            RefreshAction = dr.Item("Refresh_Action")
            Treeview_visible = dr.Item("Treeview_visible")
            Serialized_Inventory = dr.Item("Serialized_Inventory")
            SerialNumber_Caption = dr.Item("SerialNumber_Caption")
            Attrib1_Caption = dr.Item("Attrib1_Caption")
            Attrib2_Caption = dr.Item("Attrib2_Caption")
            Attrib3_Caption = dr.Item("Attrib3_Caption")
            Attrib4_Caption = dr.Item("Attrib4_Caption")
            Attrib5_Caption = dr.Item("Attrib5_Caption")
            FinancialEntries = dr.Item("FinancialEntries")
            StockEntries = dr.Item("StockEntries")
            ' Clearing dr only drops the loop's reference to the row; the values have already been
            ' copied into the fields.
            dr = Nothing
        Next

        ' With no settings row, Tab_Main and Tb_Main are hidden and the method returns. Blank_All,
        ' the startup tab selection and the cursor reset at the end are all skipped.
        If Ds.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False
            Tb_Main.Visible = False
            Exit Sub
        Else
            Tab_Main.Visible = True
            Tb_Main.Visible = True
        End If

        If Ds.Tables(0).Rows.Count > 0 Then
            ' The opening grid's columns are addressed only by index, 0 to 18. Inserting a column
            ' would shift the meaning of every later index used in this block.
            If OB_visible = 1 Then
                With Grd_ItemsOpening
                    ' Setting ColumnCount creates plain text box columns, and the headers below
                    ' name them. Trans #, location_Id, Unit_Id, Curr_Id, Seq_Id and Edit_Status
                    ' are set hidden.
                    .ColumnCount = 19
                    .RowHeadersVisible = False
                    .Columns(0).HeaderText = "Trans #"
                    .Columns(0).Visible = False
                    .Columns(1).HeaderText = "location_Id"
                    .Columns(1).Visible = False
                    .Columns(2).HeaderText = "Location"
                    .Columns(2).Width = 100
                    ' Columns 3 to 8 take their headers from the serial-number and attribute
                    ' captions loaded above.
                    .Columns(3).HeaderText = SerialNumber_Caption
                    .Columns(4).HeaderText = Attrib1_Caption
                    .Columns(5).HeaderText = Attrib2_Caption
                    .Columns(6).HeaderText = Attrib3_Caption
                    .Columns(7).HeaderText = Attrib4_Caption
                    .Columns(8).HeaderText = Attrib5_Caption
                    ' When serialized inventory is off, all six caption columns are hidden
                    ' whatever their captions are.
                    If Serialized_Inventory = 0 Then
                        .Columns(3).Visible = False
                        .Columns(4).Visible = False
                        .Columns(5).Visible = False
                        .Columns(6).Visible = False
                        .Columns(7).Visible = False
                        .Columns(8).Visible = False
                    Else
                        ' Otherwise a column shows only when its caption is non-empty, and its
                        ' width is a share of Panel_OB's width: 10% for the serial number and 25%
                        ' for each attribute. For example, a panel 805 wide gives 80.5, stored as
                        ' 80 by the Integer rounding, and 201.25, stored as 201.
                        If Len(SerialNumber_Caption) > 0 Then .Columns(3).Width = Panel_OB.Width * 10 / 100 Else .Columns(3).Visible = False
                        If Len(Attrib1_Caption) > 0 Then .Columns(4).Width = Panel_OB.Width * 25 / 100 Else .Columns(4).Visible = False
                        If Len(Attrib2_Caption) > 0 Then .Columns(5).Width = Panel_OB.Width * 25 / 100 Else .Columns(5).Visible = False
                        If Len(Attrib3_Caption) > 0 Then .Columns(6).Width = Panel_OB.Width * 25 / 100 Else .Columns(6).Visible = False
                        If Len(Attrib4_Caption) > 0 Then .Columns(7).Width = Panel_OB.Width * 25 / 100 Else .Columns(7).Visible = False
                        If Len(Attrib5_Caption) > 0 Then .Columns(8).Width = Panel_OB.Width * 25 / 100 Else .Columns(8).Visible = False
                    End If

                    .Columns(9).HeaderText = "Qty(C)"
                    .Columns(9).Width = 70
                    .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(10).HeaderText = "Unit_Id"
                    .Columns(10).Visible = False
                    .Columns(11).HeaderText = "Unit"
                    .Columns(11).Width = 40
                    ' IIf returns an Object, which is converted to Boolean for Visible. Both Unit
                    ' columns, 11 and 16, follow Unit_Visible.
                    .Columns(11).Visible = IIf(Unit_Visible = 1, True, False)
                    .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(12).HeaderText = "Curr_Id"
                    .Columns(12).Visible = False
                    .Columns(13).HeaderText = "Curr"
                    .Columns(13).Width = 40
                    ' The Curr column follows Currency_Visible. Its id column, 12, is set hidden
                    ' above.
                    .Columns(13).Visible = IIf(Currency_Visible = 1, True, False)
                    .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(14).HeaderText = "Rate(C)"
                    .Columns(14).Width = 70
                    .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(15).HeaderText = "Unit_Id"
                    .Columns(15).Visible = False
                    .Columns(16).HeaderText = "Unit"
                    .Columns(16).Width = 40
                    .Columns(16).Visible = IIf(Unit_Visible = 1, True, False)
                    .Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(17).HeaderText = "Seq_Id"
                    .Columns(17).Visible = False
                    .Columns(18).HeaderText = "Edit_Status"
                    .Columns(18).Visible = False
                    ' RowCount 0 clears any rows left over from an earlier call.
                    .RowCount = 0
                End With
            End If
            ' The recipe master and detail grids are laid out only when Receipe_Visible is 1.
            ' Otherwise their tab is disposed further down.
            If Receipe_Visible = 1 Then
                ' Master grid: validity range, quantity and unit per row. The id, Seq_Id and
                ' Edit_Status columns are set hidden, and Unit follows Unit_Visible.
                With Grd_ReceipesM
                    .ColumnCount = 8
                    .RowHeadersVisible = False
                    .Columns(0).HeaderText = "items_receipem_id"
                    .Columns(0).Visible = False
                    .Columns(1).HeaderText = "Valid From"
                    .Columns(1).Width = 230
                    .Columns(2).HeaderText = "Valid Upto"
                    .Columns(2).Width = 230
                    .Columns(3).HeaderText = "Qty"
                    .Columns(3).Width = 55
                    .Columns(4).HeaderText = "Unit_id"
                    .Columns(4).Visible = False
                    .Columns(5).HeaderText = "Unit"
                    .Columns(5).Width = 35
                    .Columns(5).Visible = IIf(Unit_Visible = 1, True, False)
                    .Columns(6).HeaderText = "Seq_Id"
                    .Columns(6).Visible = False
                    .Columns(7).HeaderText = "Edit_Status"
                    .Columns(7).Visible = False
                    .RowCount = 0
                End With
                ' Detail grid column 1 carries the same items_receipem_id header as master column
                ' 0. Column 2 holds the hidden item_id, and column 3 shows the item by name.
                With Grd_ReceipesD
                    .ColumnCount = 9
                    .RowHeadersVisible = False
                    .Columns(0).HeaderText = "items_receiped_id"
                    .Columns(0).Visible = False
                    .Columns(1).HeaderText = "items_receipem_id"
                    .Columns(1).Visible = False
                    .Columns(2).HeaderText = "item_id"
                    .Columns(2).Visible = False
                    .Columns(3).HeaderText = "Item Name"
                    .Columns(3).Width = 230
                    .Columns(4).HeaderText = "Qty"
                    .Columns(4).Width = 55
                    .Columns(5).HeaderText = "Unit_id"
                    .Columns(5).Visible = False
                    .Columns(6).HeaderText = "Unit"
                    .Columns(6).Width = 35
                    .Columns(6).Visible = IIf(Unit_Visible = 1, True, False)
                    .Columns(7).HeaderText = "Seq_Id"
                    .Columns(7).Visible = False
                    .Columns(8).HeaderText = "Edit_Status"
                    .Columns(8).Visible = False
                    .RowCount = 0
                End With

            End If


            ' Unlike the fixed grids, this grid is rebuilt through Common.CreateTextBoxCol after
            ' its columns are cleared. The Width lookup by "Item Name" works only if that helper
            ' names each column after the header text it is given.
            If ProcessMapping_visible = 1 Then
                With Grd_ProcessMapping

                    .RowHeadersVisible = False


                    .ColumnCount = 0
                    Common.CreateTextBoxCol(Grd_ProcessMapping, "ItemsInternalMap_Id", False, 0)
                    Common.CreateTextBoxCol(Grd_ProcessMapping, "source_itemid", False, 0)
                    Common.CreateTextBoxCol(Grd_ProcessMapping, "Item Name", True, 0)
                    .Columns("Item Name").Width = 150
                    Common.CreateTextBoxCol(Grd_ProcessMapping, "ProcessType_id", False, 0)
                    Common.CreateTextBoxCol(Grd_ProcessMapping, "Process Type", True, 0)
                    .RowCount = 0

                End With

            End If
            ' The tree panel is only ever collapsed here. Any value other than 0 leaves
            ' Panel1Collapsed as it already was.
            If Treeview_visible = 0 Then SplitContainer1.Panel1Collapsed = True
            ' Resolves the ledger account id from the settings into its coa row to fill the
            ' combo's id and text. When no coa row has that id, the combo is set to id 0 with
            ' empty text.
            Dim Ds_ch As DataSet = MyDataSet("select * from coa where coa_id=" & LedgerAcc_CoaId, "coa")
            If Ds_ch.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_LedgerAccount.MyId = Ds_ch.Tables(0).Rows(0)("coa_id")
                SlcMultiCombo_LedgerAccount.MyText = Ds_ch.Tables(0).Rows(0)("coa_name")
            Else
                SlcMultiCombo_LedgerAccount.MyId = 0
                SlcMultiCombo_LedgerAccount.MyText = ""
            End If

            ' The same lookup and fallback as above, for the contra capital account.
            Ds_ch = MyDataSet("select * from coa where coa_id=" & ContraCapitalCoa_Id, "coa")
            If Ds_ch.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_ContraCapitalAccount.MyId = Ds_ch.Tables(0).Rows(0)("coa_id")
                SlcMultiCombo_ContraCapitalAccount.MyText = Ds_ch.Tables(0).Rows(0)("coa_name")
            Else
                SlcMultiCombo_ContraCapitalAccount.MyId = 0
                SlcMultiCombo_ContraCapitalAccount.MyText = ""
            End If
            ' The find-panel labels and the entry labels take the same captions from the settings,
            ' so each caption appears in both places.
            Lbl_barcodeFind.Text = Barcode_Caption
            Lbl_ItemsCategoryFind.Text = Category_Caption
            Lbl_BrandFind.Text = Brand_Caption
            Lbl_OriginFind.Text = Origin_Caption
            Lbl_Group1Find.Text = Group1_Caption
            Lbl_Group2Find.Text = Group2_Caption
            Lbl_ItemBarcode.Text = Barcode_Caption
            Lbl_Weight.Text = Weight_Caption
            lbl_category.Text = Category_Caption
            Rtb_Description.Visible = IIf(Description_Enabled = 1, True, False)
            Panel_Picture.Visible = IIf(Picture_Enabled = 1, True, False)
            ' Disposing a TabPage also removes it from Tab_Main, so a disposed tab can no longer
            ' be chosen as the startup tab below.
            If Description_Enabled = 0 And Picture_Enabled = 0 Then Tab_Description.Dispose()
            Lbl_DiscPrice.Text = DiscPrice_Caption
            Lbl_MRP.Text = RetailPrice_Caption
            Lbl_Brand.Text = Brand_Caption
            Lbl_Origin.Text = Origin_Caption
            Lbl_Group1.Text = Group1_Caption
            Lbl_Group2.Text = Group2_Caption
            ' IIf(x = 0, False, True) treats any non-zero value as visible, while the "= 1" tests
            ' elsewhere in this method treat only exactly 1 as on.
            Tb_ActionPrintSelected.Visible = IIf(PrintSelected_Visible = 0, False, True)
            Tb_ActionDoCostingSelected.Visible = IIf(DoCostingSelected_Visible = 0, False, True)
            ' The opening-balance, recipe and process-mapping tabs are disposed when their flags
            ' are 0. The grids on those tabs were laid out above only when the matching flag was
            ' exactly 1.
            If OB_visible = 0 Then Tab_OpeningBalance.Dispose()
            If Receipe_Visible = 0 Then Tab_Receipes.Dispose()
            If ProcessMapping_visible = 0 Then Tab_ProcessMapping.Dispose()
            Lbl_Name2.Text = Name2_Caption
            Lbl_Name3.Text = Name3_Caption
            ' Besides showing or hiding the controls, the row's height is also set, to 30 when
            ' shown and 0 when hidden. GetPositionFromControl returns -1 for a control that is not
            ' in the panel, and the Row >= 0 test keeps RowStyles from being indexed with -1.
            If Urdu_Visible = 1 Then
                Lbl_NameUrdu.Visible = True
                Txt_NameUrdu.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_NameUrdu).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_NameUrdu).Row).Height = 30
            Else
                Lbl_NameUrdu.Visible = False
                Txt_NameUrdu.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_NameUrdu).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_NameUrdu).Row).Height = 0
            End If

            ' The Name2 and Name3 rows get height 26 when shown. The same show-or-hide and resize
            ' pattern repeats for each optional field below.
            If Name2_Visible = 1 Then
                Lbl_Name2.Visible = True
                Txt_Name2.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Name2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Name2).Row).Height = 26
            Else
                Lbl_Name2.Visible = False
                Txt_Name2.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Name2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Name2).Row).Height = 0
            End If
            If Name3_Visible = 1 Then
                Lbl_Name3.Visible = True
                Txt_Name3.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Name3).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Name3).Row).Height = 26
            Else
                Lbl_Name3.Visible = False
                Txt_Name3.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Name3).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Name3).Row).Height = 0

            End If

            ' The label and the text box may sit in different rows of Tlp2, so each control's row
            ' is sized separately.
            If PackingCalledAs_Visible = 1 Then
                Lbl_Packing.Visible = True
                Txt_Packing.Visible = True
                If Tlp2.GetPositionFromControl(Lbl_Packing).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Packing).Row).Height = 26
                If Tlp2.GetPositionFromControl(Txt_Packing).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_Packing).Row).Height = 26
            Else
                Lbl_Packing.Visible = False
                Txt_Packing.Visible = False
                If Tlp2.GetPositionFromControl(Lbl_Packing).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Packing).Row).Height = 0
                If Tlp2.GetPositionFromControl(Txt_Packing).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_Packing).Row).Height = 0

            End If

            ' The valuation label and combo each have their Tlp2 row set to 26 or 0, following the
            ' same pattern as the packing row.
            If Valuation_visible = 1 Then
                lbl_Valuation.Visible = True
                Cmb_Valuation.Visible = True
                If Tlp2.GetPositionFromControl(lbl_Valuation).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(lbl_Valuation).Row).Height = 26
                If Tlp2.GetPositionFromControl(Cmb_Valuation).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_Valuation).Row).Height = 26
            Else
                lbl_Valuation.Visible = False
                Cmb_Valuation.Visible = False
                If Tlp2.GetPositionFromControl(lbl_Valuation).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(lbl_Valuation).Row).Height = 0
                If Tlp2.GetPositionFromControl(Cmb_Valuation).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_Valuation).Row).Height = 0
            End If

            ' Origin, Brand, Group1 and Group2 each switch two places together: the entry row in
            ' Tlp1, and the find row with its check box in Tlp_Result.
            If Origin_Visible = 1 Then
                Lbl_Origin.Visible = True
                Cmb_Origin.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Origin).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Origin).Row).Height = 26
                If Tlp1.GetPositionFromControl(Cmb_Origin).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Origin).Row).Height = 26

                Lbl_OriginFind.Visible = True
                Cmb_OriginFind.Visible = True
                Chk_OriginFind.Visible = True
                If Tlp_Result.GetPositionFromControl(Lbl_OriginFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_OriginFind).Row).Height = 26
                If Tlp_Result.GetPositionFromControl(Cmb_OriginFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_OriginFind).Row).Height = 26

            Else
                Lbl_Origin.Visible = False
                Cmb_Origin.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Origin).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Origin).Row).Height = 0
                If Tlp1.GetPositionFromControl(Cmb_Origin).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Origin).Row).Height = 0

                Lbl_OriginFind.Visible = False
                Cmb_OriginFind.Visible = False
                Chk_OriginFind.Visible = False
                If Tlp_Result.GetPositionFromControl(Lbl_OriginFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_OriginFind).Row).Height = 0
                If Tlp_Result.GetPositionFromControl(Cmb_OriginFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_OriginFind).Row).Height = 0
            End If

            ' Brand follows the same paired pattern as Origin: its entry row and its find row with
            ' check box change together.
            If Brand_Visible = 1 Then
                Lbl_Brand.Visible = True
                Cmb_Brand.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Brand).Row).Height = 26
                If Tlp1.GetPositionFromControl(Cmb_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Brand).Row).Height = 26
                Lbl_BrandFind.Visible = True
                Cmb_BrandFind.Visible = True
                Chk_BrandFind.Visible = True
                If Tlp_Result.GetPositionFromControl(Lbl_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_BrandFind).Row).Height = 26
                If Tlp_Result.GetPositionFromControl(Cmb_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_BrandFind).Row).Height = 26

            Else
                Lbl_Brand.Visible = False
                Cmb_Brand.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Brand).Row).Height = 0
                If Tlp1.GetPositionFromControl(Cmb_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Brand).Row).Height = 0
                Lbl_BrandFind.Visible = False
                Cmb_BrandFind.Visible = False
                Chk_BrandFind.Visible = False

                If Tlp_Result.GetPositionFromControl(Lbl_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_BrandFind).Row).Height = 0
                If Tlp_Result.GetPositionFromControl(Cmb_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_BrandFind).Row).Height = 0
            End If
            ' Group1 and Group2 repeat the pattern with their own flags. Their captions are
            ' assigned earlier regardless of the flags, so a hidden row can still carry a caption.
            If Group1_Visible = 1 Then
                Lbl_Group1.Visible = True
                Cmb_Group1.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Group1).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Group1).Row).Height = 26
                If Tlp1.GetPositionFromControl(Cmb_Group1).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Group1).Row).Height = 26

                Lbl_Group1Find.Visible = True
                Cmb_Group1Find.Visible = True
                Chk_Group1Find.Visible = True
                If Tlp_Result.GetPositionFromControl(Lbl_Group1Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_Group1Find).Row).Height = 26
                If Tlp_Result.GetPositionFromControl(Cmb_Group1Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_Group1Find).Row).Height = 26

            Else
                Lbl_Group1.Visible = False
                Cmb_Group1.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Group1).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Group1).Row).Height = 0
                If Tlp1.GetPositionFromControl(Cmb_Group1).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Group1).Row).Height = 0

                Lbl_Group1Find.Visible = False
                Cmb_Group1Find.Visible = False
                Chk_Group1Find.Visible = False
                If Tlp_Result.GetPositionFromControl(Lbl_Group1Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_Group1Find).Row).Height = 0
                If Tlp_Result.GetPositionFromControl(Cmb_Group1Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_Group1Find).Row).Height = 0
            End If

            If Group2_Visible = 1 Then
                Lbl_Group2.Visible = True
                Cmb_Group2.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Group2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Group2).Row).Height = 26
                If Tlp1.GetPositionFromControl(Cmb_Group2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Group2).Row).Height = 26

                Lbl_Group2Find.Visible = True
                Cmb_Group2Find.Visible = True
                Chk_Group2Find.Visible = True
                If Tlp_Result.GetPositionFromControl(Lbl_Group2Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_Group2Find).Row).Height = 26
                If Tlp_Result.GetPositionFromControl(Cmb_Group2Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_Group2Find).Row).Height = 26

            Else
                Lbl_Group2.Visible = False
                Cmb_Group2.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Group2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Group2).Row).Height = 0
                If Tlp1.GetPositionFromControl(Cmb_Group2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Group2).Row).Height = 0

                Lbl_Group2Find.Visible = False
                Cmb_Group2Find.Visible = False
                Chk_Group2Find.Visible = False
                If Tlp_Result.GetPositionFromControl(Lbl_Group2Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_Group2Find).Row).Height = 0
                If Tlp_Result.GetPositionFromControl(Cmb_Group2Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_Group2Find).Row).Height = 0
            End If

            ' In Tlp3 only the label's row is resized. The currency, price and unit controls are
            ' only shown or hidden here, and the unit and currency blocks further down can change
            ' them again.
            If Retail_visible = 1 Then
                Lbl_MRP.Visible = True
                If Tlp3.GetPositionFromControl(Lbl_MRP).Row >= 0 Then Tlp3.RowStyles(Tlp3.GetPositionFromControl(Lbl_MRP).Row).Height = 26
                Cmb_MRPCurrency.Visible = True
                Txt_MRP.Visible = True
                Cmb_MRPUnit.Visible = True
            Else
                Lbl_MRP.Visible = False
                If Tlp3.GetPositionFromControl(Lbl_MRP).Row >= 0 Then Tlp3.RowStyles(Tlp3.GetPositionFromControl(Lbl_MRP).Row).Height = 0
                Cmb_MRPCurrency.Visible = False
                Txt_MRP.Visible = False
                Cmb_MRPUnit.Visible = False

            End If
            If Cost_Visible = 1 Then
                Lbl_CostBox.Visible = True
                ' These checks use Row > 0, so a label placed in row 0 keeps its height, while its
                ' controls are still shown or hidden.
                If Tlp3.GetPositionFromControl(Lbl_CostBox).Row > 0 Then Tlp3.RowStyles(Tlp3.GetPositionFromControl(Lbl_CostBox).Row).Height = 26
                Cmb_CostBoxCurrency.Visible = True
                Txt_CostBox.Visible = True
                Cmb_CostBoxUnit.Visible = True
            Else
                Lbl_CostBox.Visible = False
                If Tlp3.GetPositionFromControl(Lbl_CostBox).Row > 0 Then Tlp3.RowStyles(Tlp3.GetPositionFromControl(Lbl_CostBox).Row).Height = 0
                Cmb_CostBoxCurrency.Visible = False
                Txt_CostBox.Visible = False
                Cmb_CostBoxUnit.Visible = False
            End If

            ' When the flag is on, the whole Tlp_4 panel is made visible first. When it is off,
            ' the panel is hidden after its row is collapsed.
            If ReorderQty_Visible = 1 Then
                Tlp_4.Visible = True
                Lbl_ReOrderQtyC.Visible = True
                If Tlp_4.GetPositionFromControl(Lbl_ReOrderQtyC).Row > 0 Then Tlp_4.RowStyles(Tlp_4.GetPositionFromControl(Lbl_ReOrderQtyC).Row).Height = 26
                Txt_ReOrderQtyC.Visible = True
                Cmb_ReOrderQtyUnitC.Visible = True
            Else
                Lbl_ReOrderQtyC.Visible = False
                If Tlp_4.GetPositionFromControl(Lbl_ReOrderQtyC).Row > 0 Then Tlp_4.RowStyles(Tlp_4.GetPositionFromControl(Lbl_ReOrderQtyC).Row).Height = 0
                Txt_ReOrderQtyC.Visible = False
                Cmb_ReOrderQtyUnitC.Visible = False
                Tlp_4.Visible = False
            End If
            ' Minimum selling price row in Tlp3, with the same Row > 0 guard as the cost row.
            If MinSelling_Visible = 1 Then
                Lbl_MinSellingCarton.Visible = True
                If Tlp3.GetPositionFromControl(Lbl_MinSellingCarton).Row > 0 Then Tlp3.RowStyles(Tlp3.GetPositionFromControl(Lbl_MinSellingCarton).Row).Height = 26
                Cmb_MinSellingCartonCurrency.Visible = True
                Txt_MinSellingCarton.Visible = True
                Cmb_MinSellingCartonUnit.Visible = True
            Else
                Lbl_MinSellingCarton.Visible = False
                If Tlp3.GetPositionFromControl(Lbl_MinSellingCarton).Row > 0 Then Tlp3.RowStyles(Tlp3.GetPositionFromControl(Lbl_MinSellingCarton).Row).Height = 0
                Cmb_MinSellingCartonCurrency.Visible = False
                Txt_MinSellingCarton.Visible = False
                Cmb_MinSellingCartonUnit.Visible = False
            End If


            ' There is no branch that unlocks these controls. With Cost_Editable other than 0,
            ' they keep whatever state they already had.
            If Cost_Editable = 0 Then
                Common.LockTextbox(Txt_CostBox)
                Cmb_CostBoxCurrency.Enabled = False
                Cmb_CostBoxUnit.Enabled = False
            End If


            ' Only Txt_Weight's row is resized, so a label placed in a different row keeps its
            ' height.
            If Weight_Visible = 1 Then
                Txt_Weight.Visible = True
                Lbl_Weight.Visible = True
                If Tlp2.GetPositionFromControl(Txt_Weight).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_Weight).Row).Height = 26
            Else

                Txt_Weight.Visible = False
                Lbl_Weight.Visible = False
                If Tlp2.GetPositionFromControl(Txt_Weight).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_Weight).Row).Height = 0

            End If
            ' This block runs after the retail and cost blocks, so it decides the final visibility
            ' of Cmb_MRPUnit and Cmb_CostBoxUnit. With Unit_Visible 1, they are shown even if
            ' Retail_visible or Cost_Visible hid them. The unit columns in Tlp3 and Tlp_4 get
            ' width 75 or 0.
            If Unit_Visible = 1 Then
                Cmb_Units.Visible = True
                Lbl_units.Visible = True
                If Tlp2.GetPositionFromControl(Cmb_Units).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_Units).Row).Height = 26
                If Tlp3.GetPositionFromControl(Cmb_MRPUnit).Column >= 0 Then Tlp3.ColumnStyles(Tlp3.GetPositionFromControl(Cmb_MRPUnit).Column).Width = 75
                Cmb_MRPUnit.Visible = True
                Cmb_DiscountedPriceUnit.Visible = True
                Cmb_CostBoxUnit.Visible = True
                If Tlp_4.GetPositionFromControl(Cmb_ReOrderQtyUnitC).Column >= 0 Then Tlp_4.ColumnStyles(Tlp_4.GetPositionFromControl(Cmb_ReOrderQtyUnitC).Column).Width = 75
            Else
                Cmb_Units.Visible = False
                Lbl_units.Visible = False
                If Tlp2.GetPositionFromControl(Cmb_Units).Row > 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_Units).Row).Height = 0
                Cmb_MRPUnit.Visible = False
                Cmb_DiscountedPriceUnit.Visible = False
                Cmb_CostBoxUnit.Visible = False
                If Tlp3.GetPositionFromControl(Cmb_MRPUnit).Column >= 0 Then Tlp3.ColumnStyles(Tlp3.GetPositionFromControl(Cmb_MRPUnit).Column).Width = 0
                If Tlp_4.GetPositionFromControl(Cmb_ReOrderQtyUnitC).Column >= 0 Then Tlp_4.ColumnStyles(Tlp_4.GetPositionFromControl(Cmb_ReOrderQtyUnitC).Column).Width = 0
            End If
            ' In the same way, this block decides the final visibility of Cmb_MRPCurrency and
            ' Cmb_CostBoxCurrency after the retail and cost blocks, and sets the Tlp3 currency
            ' column's width to 75 or 0.
            If Currency_Visible = 1 Then
                If Tlp3.GetPositionFromControl(Cmb_MRPCurrency).Column >= 0 Then Tlp3.ColumnStyles(Tlp3.GetPositionFromControl(Cmb_MRPCurrency).Column).Width = 75
                Cmb_MRPCurrency.Visible = True
                Cmb_DiscountedPriceCurrency.Visible = True
                Cmb_CostBoxCurrency.Visible = True
            Else
                If Tlp3.GetPositionFromControl(Cmb_MRPCurrency).Column >= 0 Then Tlp3.ColumnStyles(Tlp3.GetPositionFromControl(Cmb_MRPCurrency).Column).Width = 0
                Cmb_MRPCurrency.Visible = False
                Cmb_DiscountedPriceCurrency.Visible = False
                Cmb_CostBoxCurrency.Visible = False
            End If
            ' Grd_ItemStockLedger follows ItemHistory_Visible alone. The label is set again by the
            ' next two blocks, so only its final state counts.
            If ItemHistory_Visible = 1 Then
                Lbl_ItemHistory.Visible = True
                Grd_ItemStockLedger.Visible = True
                Lbl_ItemHistory.Text = "Item History"
            Else
                Lbl_ItemHistory.Visible = False
                Grd_ItemStockLedger.Visible = False
            End If

            ' When ItemBalance_Visible is 0, this hides the label even if history is on. The block
            ' below shows it again in that case.
            If ItemBalance_Visible = 1 Then
                Lbl_ItemHistory.Visible = True
                Lbl_ItemHistory.Text = "Item Stock"
            Else
                Lbl_ItemHistory.Visible = False
            End If

            ' Final label state: with both flags 1 the text is "History && Stock", and the doubled
            ' & shows as a single ampersand. With one flag on, the text set above stays, for
            ' example "Item History" when only history is on. With neither on, the label and
            ' button are hidden and Tab_mainStatus is disposed.
            If ItemHistory_Visible = 1 And ItemBalance_Visible = 1 Then
                Lbl_ItemHistory.Text = "History && Stock"
                Lbl_ItemHistory.Visible = True
            ElseIf ItemHistory_Visible = 1 Or ItemBalance_Visible = 1 Then
                Lbl_ItemHistory.Visible = True
            Else
                Lbl_ItemHistory.Visible = False
                Cmd_ShowItemHistory.Visible = False
                Tab_mainStatus.Dispose()
            End If
        End If
        ' Runs only when a settings row exists, after every tab the flags disposed has already
        ' left Tab_Main.
        Blank_All()
        ' Selects the first remaining tab whose text equals StartupTab_Name. With no match, the
        ' current selection is kept.
        For i = 0 To Tab_Main.TabCount - 1
            If Tab_Main.TabPages(i).Text = StartupTab_Name Then
                Tab_Main.SelectedTab = Tab_Main.TabPages(i)
                Exit For

            End If
        Next
        ' The cursor is reset only on this path. The early exits above leave it as it was.
        Cursor.Current = Cursors.Arrow
    End Sub
End Class
