' Edits one configuration value for the table and field selected on the owning Frm_ConfigData
' form, or adds a voucher-type row to a top-level table. Load reads the field's DataType from
' datatypes_vouchertypes and shows one matching editor: a text box, a combo box, a date picker or
' one of several tree views filled from the database. Activated then focuses whichever editor is
' visible. Cmd_Ok reads the value back from the first visible editor in a fixed order, writes it
' into the owner's grid and runs a parameterised UPDATE keyed on the grid's first row. Tree nodes
' are keyed as a one-letter prefix plus a database id, and comma-separated id lists pass between
' grid cells and checked nodes.
Imports MySql.Data.MySqlClient

''' <summary>
''' Dialog whose mode comes from its caption, so the caller must set SourceForm and Text to "Add New
''' " or "Edit " followed by SourceForm.Text before the form loads.
''' </summary>
Public Class Frm_ConfigDataAddEdit
    ''' <summary>
    ''' Owning form; supplies the selected table node in Tvw_COA, the field/value grid, the company
    ''' and fiscal-year combos and the information-schema connection. It is read in Load, Cmd_Ok and
    ''' every DropDown handler, so it must be set before the form is shown.
    ''' </summary>
    Public SourceForm As Frm_ConfigData
    Private sql_Coa As MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' Holds every row of the account table for the tree being built; fill_Tvw_Coa writes it and
    ''' Fill_Node_Level_n_Tvw_Coa reads it through its DefaultView, so its RowFilter is shared state
    ''' across the recursion.
    ''' </summary>
    Private Ds_Coa As DataSet
    Private Da_Coa As MySql.Data.MySqlClient.MySqlDataAdapter
    Private sql_Coa1 As MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' Holds the inner-node rows loaded by the most recent fill_Tvw_CT, fill_Tvw_Coa, fill_Tvw_Cust
    ''' or fill_Tvw_Item call; the matching Fill_Node_Level_1 method filters it, so each fill must
    ''' load it before adding child nodes.
    ''' </summary>
    Private Ds_Coa1 As DataSet
    Private Da_Coa1 As MySql.Data.MySqlClient.MySqlDataAdapter

    ''' <summary>
    ''' Closes the dialog without touching the grid or the database.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Close()
    End Sub


    ''' <summary>
    ''' Gives focus to the first visible editor, checked in a fixed priority order that mostly
    ''' follows the branch order in Cmd_Ok. Load shows one editor, so in practice this focuses the
    ''' editor Load chose; adding a new editor means adding it here and in Cmd_Ok.
    ''' </summary>
    Private Sub Frm_ConfigDataAddEdit_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Txt_Text.Visible = True Then
            Txt_Text.Focus()
        ElseIf Cmb_NUM01.Visible = True Then
            Cmb_NUM01.Focus()
        ElseIf Cmb_WinFormName.Visible = True Then
            Cmb_WinFormName.Focus()
        ElseIf Cmb_WebFormName.Visible = True Then
            Cmb_WebFormName.Focus()
        ElseIf Dt_DateTime.Visible = True Then
            Dt_DateTime.Focus()
        ElseIf Tvw_CSV_VT.Visible = True Then
            Tvw_CSV_VT.Focus()
        ElseIf Tvw_CSV_CT.Visible = True Then
            Tvw_CSV_CT.Focus()
        ElseIf Cmb_NumRecent.Visible = True Then
            Cmb_NumRecent.Focus()
        ElseIf Cmb_CoaType.Visible = True Then
            Cmb_CoaType.Focus()
        ElseIf Cmb_Letterhead.Visible = True Then
            Cmb_Letterhead.Focus()
        ElseIf Cmb_Unit.Visible = True Then
            Cmb_Unit.Focus()
        ElseIf Tvw_VT.Visible = True Then
            Tvw_VT.Focus()
        ElseIf Tvw_CT.Visible = True Then
            Tvw_CT.Focus()
        ElseIf Cmb_Company.Visible = True Then
            Cmb_Company.Focus()
        ElseIf Cmb_FiscalYear.Visible = True Then
            Cmb_FiscalYear.Focus()
        ElseIf Tvw_Coa.Visible = True Then
            Tvw_Coa.Focus()
        ElseIf Tvw_Cust.Visible = True Then
            Tvw_Cust.Focus()
        ElseIf Tvw_Item.Visible = True Then
            Tvw_Item.Focus()
        End If
    End Sub



    ''' <summary>
    ''' Escape closes the form from any control; Load also registers Cmd_Cancel as the CancelButton.
    ''' </summary>
    Private Sub frm_customerTypesAddEdit_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Escape
                Close()
        End Select
    End Sub
    ''' <summary>
    ''' Builds the editor for the current mode. It is also called again from Txt_Find_KeyPress and
    ''' Find_in_Tvw to reload the visible tree with the search text, so every branch re-reads the
    ''' grid and refills its control from scratch.
    ''' </summary>
    Private Sub Frm_customerTypesAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = Cmd_Cancel
        ' The mode is chosen by matching the caption exactly; a caption matching neither case
        ' leaves every editor hidden.
        Select Case Me.Text
            Case "Add New " & SourceForm.Text
                ' Add mode always offers a flat list of voucher types to attach to the selected
                ' top-level table.
                Lbl_FieldName.Text = "vouchertype_id"
                Txt_Find.Visible = True
                ' Leaves room for Txt_Find and a 25-pixel margin inside FlowLayoutPanel1; every
                ' tree branch sizes its tree this way.
                Tvw_VT.Height = FlowLayoutPanel1.Height - 25 - Txt_Find.Height
                Tvw_VT.Visible = True
                ' The search text becomes an SQL filter: "12" gives " Where vouchertype_id=12",
                ' "cash" gives " Where instr(vouchertype_name,'cash')>0", and an empty box
                ' (IsNumeric is False for "") gives no filter, so every voucher type is listed.
                If IsNumeric(Txt_Find.Text) Then
                    fill_Tvw_VT(Tvw_VT, "vouchertype", "vouchertype_id", "vouchertype_name", IIf(Txt_Find.Text.Length > 0, " Where vouchertype_id=" & Txt_Find.Text, ""))
                Else
                    fill_Tvw_VT(Tvw_VT, "vouchertype", "vouchertype_id", "vouchertype_name", IIf(Txt_Find.Text.Length > 0, " Where instr(vouchertype_name,'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""))
                End If

                Tvw_VT.Focus()

            Case "Edit " & SourceForm.Text
                ' Looks up the field's metadata by the parent table node's text and the field name
                ' in column 0 of the grid's current row; the grid holds one field per row, with
                ' the name in cell 0 and the value in cell 1.
                Dim ds As DataSet = MyDataSet("select * from datatypes_vouchertypes where table_name='" & SourceForm.Tvw_COA.SelectedNode.Parent.Text & "' and field_name='" & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "'", "datatypes_vouchertypes")
                ' With no metadata row there is no DataType to choose an editor from, so the user
                ' is told and the dialog closes.
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Field/Column detail not found in [datatypes_vouchertypes]")
                    Close()
                Else
                    ' Shows which field is being edited, taken from the same grid cell used for
                    ' the lookup.
                    Lbl_FieldName.Text = SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value
                    ' DataType picks the editor; an unlisted DataType shows none, and Cmd_Ok then
                    ' finds no visible editor.
                    Select Case ds.Tables(0).Rows(0).Item("DataType")
                        Case "WINFORM_NAME"
                            Cmb_WinFormName.Visible = True
                            ' The combo's text is preset to the stored value; its list is filled
                            ' only when the user opens it, by Cmb_WinFormName_DropDown.
                            Cmb_WinFormName.Text = SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value
                            Cmb_WinFormName.Focus()
                        Case "WEBFORM_NAME"
                            Cmb_WebFormName.Visible = True
                            Cmb_WebFormName.Text = SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value
                            Cmb_WebFormName.Focus()
                        ' A comma-separated list of voucher-type ids edited as a flat tree with
                        ' check boxes; the table, id column and name column come from the metadata
                        ' row.
                        Case "CSV_VOUCHERTYPE"
                            Txt_Find.Visible = True
                            Tvw_CSV_VT.Height = FlowLayoutPanel1.Height - 25 - Txt_Find.Height
                            Tvw_CSV_VT.Visible = True
                            ' fill_Tvw_VT appends its criteria straight after the table name, so
                            ' the filter here starts with " Where".
                            If IsNumeric(Txt_Find.Text) Then
                                fill_Tvw_VT(Tvw_CSV_VT, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), IIf(Txt_Find.Text.Length > 0, " Where " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""))
                            Else
                                fill_Tvw_VT(Tvw_CSV_VT, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), IIf(Txt_Find.Text.Length > 0, " Where instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""))
                            End If
                            ' Checks each node whose id appears in the stored list, so the tree
                            ' opens showing the saved selection.
                            LetSelect_Tvw_VT(Tvw_CSV_VT, SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                        ' A comma-separated list of customer-type ids, shown as non-postable head
                        ' rows with their postable children underneath.
                        Case "CSV_CUSTOMERTYPE"
                            Txt_Find.Visible = True
                            Tvw_CSV_CT.Height = FlowLayoutPanel1.Height - 25 - Txt_Find.Height
                            Tvw_CSV_CT.Visible = True
                            ' ForeignTable_Criteria is appended after a WHERE clause that
                            ' fill_Tvw_CT already starts, so a stored value must either be NULL or
                            ' continue the clause, for example beginning with " and".
                            Dim WhereCriteria As Object = ds.Tables(0).Rows(0).Item("ForeignTable_Criteria")
                            If TypeOf (WhereCriteria) Is DBNull Then
                                WhereCriteria = ""
                            Else
                                ' Placeholders in the stored criteria are replaced with the
                                ' owner's current fiscal year and company, for example
                                ' "?company_id?" becoming "3" when company 3 is selected.
                                WhereCriteria = Replace(WhereCriteria, "?fiscalyear_id?", SourceForm.Cmb_FiscalYear.SelectedValue)
                                WhereCriteria = Replace(WhereCriteria, "?company_id?", SourceForm.Cmb_Company.SelectedValue)
                            End If

                            ' The head query gets only the stored criteria while the child query
                            ' also gets the search text, so every head stays listed and only the
                            ' children narrow to the match.
                            If IsNumeric(Txt_Find.Text) Then
                                fill_Tvw_CT(Tvw_CSV_CT, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""))
                            Else
                                fill_Tvw_CT(Tvw_CSV_CT, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""))
                            End If
                            ' Ticks the stored ids among the "C" child nodes; head nodes carry a
                            ' "T" prefix and are never ticked.
                            LetSelect_Tvw_CT(Tvw_CSV_CT, SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                        ' A comma-separated list of account ids in a voucher type, account type
                        ' and account hierarchy with check boxes.
                        Case "CSV_COA"
                            Txt_Find.Visible = True
                            Tvw_CSV_Coa.Height = FlowLayoutPanel1.Height - 25 - Txt_Find.Height
                            Tvw_CSV_Coa.Visible = True
                            Dim WhereCriteria As Object = ds.Tables(0).Rows(0).Item("ForeignTable_Criteria")
                            If TypeOf (WhereCriteria) Is DBNull Then
                                WhereCriteria = ""
                            Else
                                WhereCriteria = Replace(WhereCriteria, "?fiscalyear_id?", SourceForm.Cmb_FiscalYear.SelectedValue)
                                WhereCriteria = Replace(WhereCriteria, "?company_id?", SourceForm.Cmb_Company.SelectedValue)
                            End If

                            If IsNumeric(Txt_Find.Text) Then
                                ' Unlike the customer-type case, the search filter goes into both
                                ' criteria, so it also limits the voucher types joined in the head
                                ' query.
                                fill_Tvw_Coa(Tvw_CSV_Coa, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""), ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""))
                            Else
                                fill_Tvw_Coa(Tvw_CSV_Coa, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""), ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""))
                            End If
                            ' The same account subtree is built under every voucher-type node, so
                            ' each copy of a stored id is ticked.
                            LetSelect_Tvw_Coa(Tvw_CSV_Coa, SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                        ' A numeric value held as the combo's item index, so a stored 1 selects
                        ' the second item; Cmd_Ok writes SelectedIndex back, keeping the two in
                        ' step.
                        Case "NUM01"
                            Cmb_NUM01.Visible = True
                            Cmb_NUM01.SelectedIndex = SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value
                            Cmb_NUM01.Focus()
                        Case "TEXT"
                            Txt_Text.Visible = True
                            Txt_Text.Text = SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value
                            Txt_Text.Focus()
                        ' A NULL date shows as today; the picker cannot show an empty value.
                        Case "DATETIME"
                            Dt_DateTime.Visible = True
                            Dt_DateTime.Value = IIf(TypeOf (SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value) Is DBNull, Today, SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
                            Dt_DateTime.Focus()
                        ' Free text with the column's existing distinct values offered as
                        ' suggestions by Cmb_NumRecent_DropDown.
                        Case "NUM_RECENT"
                            Cmb_NumRecent.Visible = True
                            Cmb_NumRecent.Text = SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value
                            Cmb_NumRecent.Focus()
                        ' The DropDown handler is called directly so the list is filled before
                        ' ShowComboText looks for the stored value; without it the combo would
                        ' still be empty at that point.
                        Case "NUM_COATYPE"
                            Cmb_CoaType_DropDown(Cmb_CoaType, e)
                            Cmb_CoaType.Visible = True
                            ' Positions the combo on the stored value; the same fill-then-show
                            ' order is used for the company, fiscal-year, letterhead and unit
                            ' cases.
                            ShowComboText(Cmb_CoaType, SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
                            Cmb_CoaType.Focus()
                        Case "NUM_COMPANIES"
                            Cmb_Company_DropDown(Cmb_Company, e)
                            Cmb_Company.Visible = True
                            ShowComboText(Cmb_Company, SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
                            Cmb_Company.Focus()
                        Case "NUM_FISCALYEAR"
                            Cmb_FiscalYear_DropDown(Cmb_FiscalYear, e)
                            Cmb_FiscalYear.Visible = True
                            ShowComboText(Cmb_FiscalYear, SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
                            Cmb_FiscalYear.Focus()
                        Case "NUM_LETTERHEAD"
                            Cmb_Letterhead_DropDown(Cmb_Letterhead, e)
                            Cmb_Letterhead.Visible = True
                            ShowComboText(Cmb_Letterhead, SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
                            Cmb_Letterhead.Focus()
                        Case "NUM_UNIT"
                            Cmb_Unit_DropDown(Cmb_Unit, e)
                            Cmb_Unit.Visible = True
                            ShowComboText(Cmb_Unit, SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
                            Cmb_Unit.Focus()
                        ' A single voucher-type id picked from the flat tree, rather than a
                        ' checked list.
                        Case "NUM_VOUCHERTYPE"
                            Txt_Find.Visible = True
                            Tvw_VT.Height = FlowLayoutPanel1.Height - 25 - Txt_Find.Height
                            Tvw_VT.Visible = True
                            If IsNumeric(Txt_Find.Text) Then
                                fill_Tvw_VT(Tvw_VT, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), IIf(Txt_Find.Text.Length > 0, " Where " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""))
                            Else
                                fill_Tvw_VT(Tvw_VT, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), IIf(Txt_Find.Text.Length > 0, " Where instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""))
                            End If
                            ' fill_Tvw_VT keys nodes as "T" plus the id, so a stored 5 is found as
                            ' "T5" at any depth; if there is no match the tree opens with no
                            ' selection.
                            Dim sNode As TreeNode() = Tvw_VT.Nodes.Find("T" & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value, True)
                            If sNode.Length > 0 Then
                                Tvw_VT.SelectedNode = sNode(0)
                            End If
                            Tvw_VT.Focus()
                        ' A single customer-type id picked from the two-level tree; the value is
                        ' matched against the "C"-keyed child nodes.
                        Case "NUM_CUSTOMERTYPE"
                            Txt_Find.Visible = True
                            Tvw_CT.Height = FlowLayoutPanel1.Height - 25 - Txt_Find.Height
                            Tvw_CT.Visible = True
                            Dim WhereCriteria As Object = ds.Tables(0).Rows(0).Item("ForeignTable_Criteria")
                            If TypeOf (WhereCriteria) Is DBNull Then
                                WhereCriteria = ""
                            Else
                                WhereCriteria = Replace(WhereCriteria, "?fiscalyear_id?", SourceForm.Cmb_FiscalYear.SelectedValue)
                                WhereCriteria = Replace(WhereCriteria, "?company_id?", SourceForm.Cmb_Company.SelectedValue)
                            End If

                            If IsNumeric(Txt_Find.Text) Then
                                fill_Tvw_CT(Tvw_CT, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""))
                            Else
                                fill_Tvw_CT(Tvw_CT, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""))
                            End If
                            ' Only child nodes carry the "C" prefix, so a stored value that is a
                            ' head id finds nothing here.
                            Dim sNode As TreeNode() = Tvw_CT.Nodes.Find("C" & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value, True)
                            If sNode.Length > 0 Then
                                Tvw_CT.SelectedNode = sNode(0)
                            End If
                            Tvw_CT.Focus()

                        ' A single account id picked from the voucher type, account type and
                        ' account hierarchy.
                        Case "NUM_COA"
                            Txt_Find.Visible = True
                            Tvw_Coa.Height = FlowLayoutPanel1.Height - 25 - Txt_Find.Height
                            Tvw_Coa.Visible = True
                            Dim WhereCriteria As Object = ds.Tables(0).Rows(0).Item("ForeignTable_Criteria")
                            If TypeOf (WhereCriteria) Is DBNull Then
                                WhereCriteria = ""
                            Else
                                WhereCriteria = Replace(WhereCriteria, "?fiscalyear_id?", SourceForm.Cmb_FiscalYear.SelectedValue)
                                WhereCriteria = Replace(WhereCriteria, "?company_id?", SourceForm.Cmb_Company.SelectedValue)
                            End If
                            ' The search text is not applied in this case; the full hierarchy is
                            ' always loaded and Enter in Txt_Find highlights matches through
                            ' Find_in_Tvw instead.
                            fill_Tvw_Coa(Tvw_Coa, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria)
                            ' Selects the first "C" node carrying the stored id; copies under
                            ' other voucher-type nodes are left unselected.
                            Dim sNode As TreeNode() = Tvw_Coa.Nodes.Find("C" & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value, True)
                            If sNode.Length > 0 Then
                                Tvw_Coa.SelectedNode = sNode(0)
                            End If
                            Tvw_Coa.Focus()

                        ' A single customer id, grouped under the voucher types found in the
                        ' customer table.
                        Case "NUM_CUSTOMER"
                            Txt_Find.Visible = True
                            Tvw_Cust.Height = FlowLayoutPanel1.Height - 25 - Txt_Find.Height
                            Tvw_Cust.Visible = True
                            Dim WhereCriteria As Object = ds.Tables(0).Rows(0).Item("ForeignTable_Criteria")
                            If TypeOf (WhereCriteria) Is DBNull Then
                                WhereCriteria = ""
                            Else
                                WhereCriteria = Replace(WhereCriteria, "?fiscalyear_id?", SourceForm.Cmb_FiscalYear.SelectedValue)
                                WhereCriteria = Replace(WhereCriteria, "?company_id?", SourceForm.Cmb_Company.SelectedValue)
                            End If

                            If IsNumeric(Txt_Find.Text) Then
                                fill_Tvw_Cust(Tvw_Cust, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""), ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""))
                            Else
                                fill_Tvw_Cust(Tvw_Cust, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""), ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""))
                            End If
                            ' Customers are child nodes keyed "C" plus their id under "T"-keyed
                            ' voucher-type nodes.
                            Dim sNode As TreeNode() = Tvw_Cust.Nodes.Find("C" & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value, True)
                            If sNode.Length > 0 Then
                                Tvw_Cust.SelectedNode = sNode(0)
                            End If
                            Tvw_Cust.Focus()
                        ' A single item id, grouped under voucher types in the same way as
                        ' customers.
                        Case "NUM_ITEM"
                            Txt_Find.Visible = True
                            Tvw_Item.Height = FlowLayoutPanel1.Height - 25 - Txt_Find.Height
                            Tvw_Item.Visible = True
                            Dim WhereCriteria As Object = ds.Tables(0).Rows(0).Item("ForeignTable_Criteria")
                            If TypeOf (WhereCriteria) Is DBNull Then
                                WhereCriteria = ""
                            Else
                                WhereCriteria = Replace(WhereCriteria, "?fiscalyear_id?", SourceForm.Cmb_FiscalYear.SelectedValue)
                                WhereCriteria = Replace(WhereCriteria, "?company_id?", SourceForm.Cmb_Company.SelectedValue)
                            End If

                            If IsNumeric(Txt_Find.Text) Then
                                fill_Tvw_Item(Tvw_Item, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""), ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and " & ds.Tables(0).Rows(0).Item("ForeignField_Id") & "=" & Txt_Find.Text, ""))
                            Else
                                fill_Tvw_Item(Tvw_Item, ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""), ds.Tables(0).Rows(0).Item("ForeignTable"), ds.Tables(0).Rows(0).Item("ForeignField_Id"), ds.Tables(0).Rows(0).Item("ForeignField_Name"), WhereCriteria & IIf(Txt_Find.Text.Length > 0, " and instr(" & ds.Tables(0).Rows(0).Item("ForeignField_Name") & ",'" & MySqlHelper.EscapeString(Txt_Find.Text) & "')>0", ""))
                            End If
                            Dim sNode As TreeNode() = Tvw_Item.Nodes.Find("C" & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value, True)
                            If sNode.Length > 0 Then
                                Tvw_Item.SelectedNode = sNode(0)
                            End If
                            Tvw_Item.Focus()

                    End Select
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Restores check marks from a stored list: it splits the list on commas and walks every node,
    ''' checking those whose id is listed and unchecking the rest.
    ''' </summary>
    Private Sub LetSelect_Tvw_VT(ByVal sNode As System.Windows.Forms.TreeView, ByVal CSV As String)
        ' Split returns at least one element, so an empty list gives one empty entry and leaves
        ' every "T" node unchecked; entries are compared exactly, so "3, 7" would not match id 7
        ' because of the space.
        Dim Csv_Arr As String() = CSV.Split(",")
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelected_Tvw_VT(n, Csv_Arr)
        Next
    End Sub
    ''' <summary>
    ''' Sets one node's check mark from the list and then recurses into its children; only nodes
    ''' keyed with "T" are touched.
    ''' </summary>
    Private Sub LoopThruSelected_Tvw_VT(ByVal n As TreeNode, ByVal Csv_Arr As String())
        If Mid(n.Name, 1, 1) = "T" Then
            If Csv_Arr IsNot Nothing Then
                ' Each non-matching entry clears the mark and a match sets it and stops, so the
                ' result is checked exactly when the id is listed: for list "3,7" and node "T7",
                ' entry "3" clears it and entry "7" sets it.
                For i As Integer = Csv_Arr.GetLowerBound(0) To Csv_Arr.GetUpperBound(0)
                    If Mid(n.Name, 2) = Csv_Arr(i) Then
                        n.Checked = True
                        Exit For
                    Else
                        n.Checked = False
                    End If
                Next
            End If
        End If
        ' fill_Tvw_VT builds no children, but the recursion keeps the walk correct for any nested
        ' nodes.
        For Each c As TreeNode In n.Nodes
            LoopThruSelected_Tvw_VT(c, Csv_Arr)
        Next
    End Sub
    ''' <summary>
    ''' Saves the dialog's result and closes it. In Add mode it inserts a new row; in Edit mode it
    ''' updates both the owner's grid cell and the database column.
    ''' </summary>
    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        Dim _MySqlCmd As MySql.Data.MySqlClient.MySqlCommand = Nothing
        Select Case Me.Text

            Case "Add New " & SourceForm.Text
                ' Add mode acts only when the selected node in the owner's tree is a root, meaning
                ' a table rather than a field; otherwise nothing is inserted and the form just
                ' closes.
                If SourceForm.Tvw_COA.SelectedNode.Parent Is Nothing Then

                    Dim strFields As String = ""
                    ' Reads the table's first column plus any columns whose names start with
                    ' "compan" (except company_visible) from the information schema, in column
                    ' order, using the owner's separate schema connection.
                    Dim Ds As DataSet = MyDataSetWithConn("select * from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & SourceForm.Tvw_COA.SelectedNode.Text & "' and (ORDINAL_POSITION in (1) or column_name like 'compan%') and column_name <> 'company_visible' order by ORDINAL_POSITION", "columns", SourceForm.conn_infoschema)
                    If Ds.Tables(0).Rows.Count > 0 Then
                        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                            ' Builds the column list, such as "id,company_id", without a leading
                            ' comma.
                            strFields &= IIf(Len(strFields) = 0, Ds.Tables(0).Rows(i).Item("column_name"), "," & Ds.Tables(0).Rows(i).Item("column_name"))
                        Next
                    End If
                    ' Without a chosen voucher type the handler returns before the insert and
                    ' before Close, so the dialog stays open.
                    If Tvw_VT.SelectedNode Is Nothing Then Exit Sub
                    ' The values are a new id from NextAvailableID for the first column, the
                    ' owner's company, fiscal year, and the voucher-type id with its "T" prefix
                    ' removed; this lines up only when the column query returns exactly the key
                    ' column and one company column.
                    ExecuteQuery("insert into " & SourceForm.Tvw_COA.SelectedNode.Text & "(" & strFields & ",fiscalyear_id,vouchertype_id) values (" & NextAvailableID(SourceForm.Tvw_COA.SelectedNode.Text, Ds.Tables(0).Rows(0).Item("column_name"), "") & "," & SourceForm.Cmb_Company.SelectedValue & "," & SourceForm.Cmb_FiscalYear.SelectedValue & "," & Mid(Tvw_VT.SelectedNode.Name, 2) & ")")
                End If
            ' Each branch first writes the new value into the grid's current cell 1 and then
            ' builds the same UPDATE, so the owner's grid shows the change without a reload.
            Case "Edit " & SourceForm.Text
                ' Branches are tried in a fixed order and the first visible editor wins; Load
                ' shows one editor, so the order matters only if that changes.
                If Txt_Text.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Txt_Text.Text
                    ' The table comes from the parent node, the column from cell 0 of the current
                    ' row and the key from row 0: with row 0 as ("cust_id", 5) and the current row
                    ' as ("cust_name", "X"), this gives "Update t set cust_name=@value where
                    ' cust_id=@id" with @id 5.
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
                ElseIf Cmb_NUM01.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Cmb_NUM01.SelectedIndex
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    ' Single quotes in the stored value are replaced with backticks before it is
                    ' bound.
                    _MySqlCmd.Parameters.AddWithValue("@value", Replace(SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value, "'", "`"))
                ElseIf Cmb_WinFormName.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Cmb_WinFormName.Text
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", Replace(SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value, "'", "`"))
                ElseIf Cmb_WebFormName.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Cmb_WebFormName.Text
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", Replace(SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value, "'", "`"))
                ElseIf Dt_DateTime.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Dt_DateTime.Value
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    ' The picker's date is passed through MySqlDateTime before it is bound.
                    _MySqlCmd.Parameters.AddWithValue("@value", MySqlDateTime(SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value))
                ElseIf Tvw_CSV_VT.Visible = True Then
                    ' Stores the checked voucher-type ids as a comma-separated list, such as
                    ' "3,7".
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = getSelected_Tvw_VT_CSV(Tvw_CSV_VT)
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Tvw_CSV_CT.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = getSelected_Tvw_CT_CSV(Tvw_CSV_CT)
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
                ElseIf Tvw_CSV_Coa.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = getSelected_Tvw_Coa_CSV(Tvw_CSV_Coa)
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Cmb_NumRecent.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Cmb_NumRecent.Text
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", Replace(SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value, "'", "`"))

                ElseIf Cmb_CoaType.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Cmb_CoaType.SelectedValue
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
                ElseIf Cmb_Letterhead.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Cmb_Letterhead.SelectedValue
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Cmb_Unit.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Cmb_Unit.SelectedValue
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Tvw_VT.Visible = True Then
                    ' Removes the one-letter prefix from the selected node's key, so "T5" is saved
                    ' as "5".
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Mid(Tvw_VT.SelectedNode.Name, 2)
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Tvw_CT.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Mid(Tvw_CT.SelectedNode.Name, 2)
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Cmb_Company.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Cmb_Company.SelectedValue
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Cmb_FiscalYear.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Cmb_FiscalYear.SelectedValue
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Tvw_Coa.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Mid(Tvw_Coa.SelectedNode.Name, 2)
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Tvw_Cust.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Mid(Tvw_Cust.SelectedNode.Name, 2)
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                ElseIf Tvw_Item.Visible = True Then
                    SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Mid(Tvw_Item.SelectedNode.Name, 2)
                    _MySqlCmd = New MySqlCommand("Update " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & " set " & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value & "=@value where " & SourceForm.DataGridView1.Rows(0).Cells(0).Value & "=@id", conn)
                    _MySqlCmd.Parameters.AddWithValue("@value", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value)

                End If
                ' The record key is always row 0, cell 1 of the grid, whichever row is being
                ' edited.
                _MySqlCmd.Parameters.AddWithValue("@id", SourceForm.DataGridView1.Rows(0).Cells(1).Value)
                ' Runs on the shared connection conn; the same connection is used by the
                ' tree-filling queries.
                _MySqlCmd.ExecuteNonQuery()
        End Select
        ' Reached after both modes, so a successful save closes the dialog.
        Close()
    End Sub
    ''' <summary>
    ''' Offers the distinct BaseObject_Name values already stored in the parent table, using the
    ''' same column as both value and display text.
    ''' </summary>
    Private Sub Cmb_WinFormName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_WinFormName.DropDown
        FillComboBox(Cmb_WinFormName, SourceForm.Tvw_COA.SelectedNode.Parent.Text, "distinct " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & ".BaseObject_Name", SourceForm.Tvw_COA.SelectedNode.Parent.Text & ".BaseObject_Name", "", "")
    End Sub

    ''' <summary>
    ''' Offers the distinct WebObject_Name values already stored in the parent table.
    ''' </summary>
    Private Sub Cmb_WEBFormName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_WebFormName.DropDown
        FillComboBox(Cmb_WebFormName, SourceForm.Tvw_COA.SelectedNode.Parent.Text, "distinct " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & ".WebObject_Name", SourceForm.Tvw_COA.SelectedNode.Parent.Text & ".WebObject_Name", "", "")
    End Sub
    ''' <summary>
    ''' Fills a flat list with one node per row of the given table. The criteria is appended
    ''' directly after the table name, so callers pass a full " Where ..." clause or an empty
    ''' string.
    ''' </summary>
    Public Sub fill_Tvw_VT(ByVal tvw As TreeView, ByVal ParentNode_TableName As String, ByVal ParentNode_TableIdField As String, ByVal ParentNode_TableNameField As String, Optional ByVal ParentNode_TableCriteria As String = "", Optional ByVal InnerNode_TableName As String = "", Optional ByVal InnerNode_TableIdField As String = "", Optional ByVal InnerNode_TableNameField As String = "", Optional ByVal InnerNode_TableCriteria As String = "")
        Me.Cursor = Cursors.WaitCursor
        ' Clears the tree first, so repeated calls from the search box replace the list rather
        ' than adding to it.
        tvw.Nodes.Clear()
        Application.DoEvents()
        ' Selects only the id and name columns, so the loop below can read them by position 0 and
        ' 1.
        Dim sql_Coa As New MySql.Data.MySqlClient.MySqlCommand("SELECT " & ParentNode_TableName & "." & ParentNode_TableIdField & "," & ParentNode_TableName & "." & ParentNode_TableNameField & " from " & ParentNode_TableName & " " & ParentNode_TableCriteria, conn)
        Dim Ds_Coa As New DataSet()
        Dim Da_Coa As New MySql.Data.MySqlClient.MySqlDataAdapter()
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, ParentNode_TableName)
        For r As Integer = 0 To Ds_Coa.Tables(0).Rows.Count - 1
            Dim COA_1 As New System.Windows.Forms.TreeNode
            ' A row with id 4 and name "Sales" becomes node key "T4" with text "Sales (4)"; the
            ' "T" prefix is what LetSelect_Tvw_VT and getSelected_Tvw_VT_CSV look for.
            COA_1 = tvw.Nodes.Add("T" & Ds_Coa.Tables(0).Rows(r).Item(0), Ds_Coa.Tables(0).Rows(r).Item(1) & " (" & Ds_Coa.Tables(0).Rows(r).Item(0) & ")")
            Application.DoEvents()
        Next
        Me.Cursor = Cursors.Arrow
        ' The cursor is restored and the tree is left collapsed once every row has been added.
        tvw.CollapseAll()
    End Sub

    ''' <summary>
    ''' Collects the ids of checked top-level "T" nodes into a comma-separated list; nested nodes
    ''' are not visited.
    ''' </summary>
    Private Function getSelected_Tvw_VT_CSV(ByVal sNode As System.Windows.Forms.TreeView) As String
        Dim CSV As String = ""
        For Each n As TreeNode In sNode.Nodes
            If n.Checked And Mid(n.Name, 1, 1) = "T" Then
                CSV &= "," & Mid(n.Name, 2)
            End If
        Next
        ' Drops the leading comma: checked "T3" and "T7" build ",3,7" and return "3,7"; with
        ' nothing checked the result is an empty string.
        CSV = Mid(CSV, 2, Len(CSV))
        Return CSV
    End Function
    ''' <summary>
    ''' Builds a two-level tree: non-postable rows of the parent table become "T" heads and postable
    ''' rows of the inner table become "C" children under their head. In Load both tables are the
    ''' same ForeignTable, so a single table is split by ispostable and linked by head_coaid.
    ''' </summary>
    Public Sub fill_Tvw_CT(ByVal tvw As TreeView, ByVal ParentNode_TableName As String, ByVal ParentNode_TableIdField As String, ByVal ParentNode_TableNameField As String, Optional ByVal ParentNode_TableCriteria As String = "", Optional ByVal InnerNode_TableName As String = "", Optional ByVal InnerNode_TableIdField As String = "", Optional ByVal InnerNode_TableNameField As String = "", Optional ByVal InnerNode_TableCriteria As String = "") 'Customer Type by Customer Types
        Me.Cursor = Cursors.WaitCursor
        tvw.Nodes.Clear()
        ' Children are loaded into Ds_Coa1 before any head is added, because
        ' Fill_Node_Level_1_Tvw_CT filters that dataset for each head; with no inner table name,
        ' no children are built.
        If Len(Trim(InnerNode_TableName)) > 0 Then
            ' The criteria is appended after "where ispostable=1 ", so it must begin with a
            ' conjunction such as " and".
            sql_Coa1 = New MySql.Data.MySqlClient.MySqlCommand("SELECT * FROM " & InnerNode_TableName & " where ispostable=1 " & InnerNode_TableCriteria, conn)
            Ds_Coa1 = New DataSet()
            Da_Coa1 = New MySql.Data.MySqlClient.MySqlDataAdapter()
            Da_Coa1.SelectCommand = sql_Coa1
            Da_Coa1.Fill(Ds_Coa1, InnerNode_TableName)
        End If

        ' Head rows are read with SELECT *, so the id and name columns are looked up by the names
        ' passed in.
        Dim sql_Coa As New MySql.Data.MySqlClient.MySqlCommand("SELECT * from " & ParentNode_TableName & " where ispostable=0 " & ParentNode_TableCriteria, conn)
        Dim Ds_Coa As New DataSet()
        Dim Da_Coa As New MySql.Data.MySqlClient.MySqlDataAdapter()
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, ParentNode_TableName)
        For r As Integer = 0 To Ds_Coa.Tables(0).Rows.Count - 1
            Dim COA_1 As New System.Windows.Forms.TreeNode
            ' A head with id 12 becomes key "T12" with text "name (12)".
            COA_1 = tvw.Nodes.Add("T" & Ds_Coa.Tables(0).Rows(r).Item(ParentNode_TableIdField), Ds_Coa.Tables(0).Rows(r).Item(ParentNode_TableNameField) & " (" & Ds_Coa.Tables(0).Rows(r).Item(ParentNode_TableIdField) & ")")
            Application.DoEvents()
            ' Adds that head's children straight after the head, while Ds_Coa1 still holds all
            ' inner rows.
            If Len(Trim(InnerNode_TableName)) > 0 Then Fill_Node_Level_1_Tvw_CT(COA_1, InnerNode_TableName, InnerNode_TableIdField, InnerNode_TableNameField, InnerNode_TableCriteria)
        Next
        Me.Cursor = Cursors.Arrow
        tvw.CollapseAll()
    End Sub

    ''' <summary>
    ''' Adds as children of one head every postable row whose head_coaid equals the head's id; only
    ''' one level is built.
    ''' </summary>
    Private Sub Fill_Node_Level_1_Tvw_CT(ByVal Node_1 As System.Windows.Forms.TreeNode, Optional ByVal InnerNode_TableName As String = "", Optional ByVal InnerNode_TableIdField As String = "", Optional ByVal InnerNode_TableNameField As String = "", Optional ByVal InnerNode_TableCriteria As String = "")
        ' Head "T12" gives the filter "head_coaid=12"; the filter is replaced for every head, so
        ' the view holds only that head's rows.
        Ds_Coa1.Tables(0).DefaultView.RowFilter = "head_coaid=" & Mid(Node_1.Name, 2)
        For c As Integer = 0 To Ds_Coa1.Tables(0).DefaultView.Count - 1
            Dim COA_2 As New System.Windows.Forms.TreeNode
            COA_2 = Node_1.Nodes.Add("C" & Ds_Coa1.Tables(0).DefaultView(c).Item(InnerNode_TableIdField), Ds_Coa1.Tables(0).DefaultView(c).Item(InnerNode_TableNameField) & " (" & Ds_Coa1.Tables(0).DefaultView(c).Item(InnerNode_TableIdField) & ")")
        Next
    End Sub
    ''' <summary>
    ''' Joins the "C" ids found under every top-level node into one comma-separated list, skipping
    ''' subtrees that give nothing so no empty entries appear.
    ''' </summary>
    Private Function getSelected_Tvw_CT_CSV(ByVal sNode As System.Windows.Forms.TreeView) As String
        Dim CSV As String = ""
        For Each n As TreeNode In sNode.Nodes
            Dim s As String = LoopThruSelectedTVW_CT_CSV(n)
            If s <> "" Then CSV = IIf(CSV = "", s, CSV & "," & s)
        Next
        Return CSV
    End Function
    ''' <summary>
    ''' Returns the node's own id if it is a checked "C" node, followed by ids from its subtree in
    ''' depth-first order; checked "T" heads add nothing.
    ''' </summary>
    Private Function LoopThruSelectedTVW_CT_CSV(ByVal n As TreeNode) As String
        Dim CSV As String = ""
        ' CSV is still empty at this point, so the IIf always picks the bare id without a comma.
        If n.Checked And Mid(n.Name, 1, 1) = "C" Then
            CSV = IIf(CSV = "", Mid(n.Name, 2), CSV & "," & Mid(n.Name, 2))
        End If
        For Each c As TreeNode In n.Nodes
            Dim s As String = LoopThruSelectedTVW_CT_CSV(c)
            If s <> "" Then CSV = IIf(CSV = "", s, CSV & "," & s)
        Next
        Return CSV
    End Function


    ''' <summary>
    ''' Collects checked "C" account ids from the whole tree in depth-first order; an id checked in
    ''' several voucher-type copies appears once for each checked copy.
    ''' </summary>
    Private Function getSelected_Tvw_Coa_CSV(ByVal sNode As System.Windows.Forms.TreeView) As String
        Dim CSV As String = ""
        For Each n As TreeNode In sNode.Nodes
            Dim s As String = LoopThruSelectedTVW_Coa_CSV(n)
            If s <> "" Then CSV = IIf(CSV = "", s, CSV & "," & s)
        Next
        Return CSV
    End Function

    ''' <summary>
    ''' Same walk as LoopThruSelectedTVW_CT_CSV: the node's own id first if checked, then ids from
    ''' its children joined with commas.
    ''' </summary>
    Private Function LoopThruSelectedTVW_Coa_CSV(ByVal n As TreeNode) As String
        Dim CSV As String = ""
        If n.Checked And Mid(n.Name, 1, 1) = "C" Then
            CSV = IIf(CSV = "", Mid(n.Name, 2), CSV & "," & Mid(n.Name, 2))
        End If
        For Each c As TreeNode In n.Nodes
            Dim s As String = LoopThruSelectedTVW_Coa_CSV(c)
            If s <> "" Then CSV = IIf(CSV = "", s, CSV & "," & s)
        Next
        Return CSV
    End Function
    ''' <summary>
    ''' Restores check marks on customer-type children from a stored comma-separated list, in the
    ''' same way as LetSelect_Tvw_VT but for "C" nodes.
    ''' </summary>
    Private Sub LetSelect_Tvw_CT(ByVal sNode As System.Windows.Forms.TreeView, ByVal CSV As String)
        Dim Csv_Arr As String() = CSV.Split(",")
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelected_Tvw_CT(n, Csv_Arr)
        Next
    End Sub
    ''' <summary>
    ''' Checks a "C" node exactly when its id is in the list, leaves "T" heads as they are and
    ''' recurses into every child.
    ''' </summary>
    Private Sub LoopThruSelected_Tvw_CT(ByVal n As TreeNode, ByVal Csv_Arr As String())
        If Mid(n.Name, 1, 1) = "C" Then
            If Csv_Arr IsNot Nothing Then
                For i As Integer = Csv_Arr.GetLowerBound(0) To Csv_Arr.GetUpperBound(0)
                    If Mid(n.Name, 2) = Csv_Arr(i) Then
                        n.Checked = True
                        Exit For
                    Else
                        n.Checked = False
                    End If
                Next
            End If
        End If
        For Each c As TreeNode In n.Nodes
            LoopThruSelected_Tvw_CT(c, Csv_Arr)
        Next
    End Sub
    ''' <summary>
    ''' Restores check marks across the account tree from a stored comma-separated list.
    ''' </summary>
    Private Sub LetSelect_Tvw_Coa(ByVal sNode As System.Windows.Forms.TreeView, ByVal CSV As String)
        Dim Csv_Arr As String() = CSV.Split(",")
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelected_Tvw_Coa(n, Csv_Arr)
        Next
    End Sub
    ''' <summary>
    ''' Handles "C" account nodes at any depth; the "T" voucher-type and account-type nodes are left
    ''' unchanged.
    ''' </summary>
    Private Sub LoopThruSelected_Tvw_Coa(ByVal n As TreeNode, ByVal Csv_Arr As String())
        If Mid(n.Name, 1, 1) = "C" Then
            If Csv_Arr IsNot Nothing Then
                For i As Integer = Csv_Arr.GetLowerBound(0) To Csv_Arr.GetUpperBound(0)
                    If Mid(n.Name, 2) = Csv_Arr(i) Then
                        n.Checked = True
                        Exit For
                    Else
                        n.Checked = False
                    End If
                Next
            End If
        End If
        For Each c As TreeNode In n.Nodes
            LoopThruSelected_Tvw_Coa(c, Csv_Arr)
        Next
    End Sub
    ''' <summary>
    ''' Offers the distinct values already stored in the column being edited, whose name is read
    ''' from cell 0 of the grid's current row.
    ''' </summary>
    Private Sub Cmb_NumRecent_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_NumRecent.DropDown
        FillComboBox(Cmb_NumRecent, SourceForm.Tvw_COA.SelectedNode.Parent.Text, "distinct " & SourceForm.Tvw_COA.SelectedNode.Parent.Text & "." & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value, SourceForm.Tvw_COA.SelectedNode.Parent.Text & "." & SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value, "", "")
    End Sub

    ''' <summary>
    ''' Lists account types by id and name; Load also calls this directly before showing the stored
    ''' value.
    ''' </summary>
    Private Sub Cmb_CoaType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_CoaType.DropDown
        FillComboBox(Cmb_CoaType, "coa_type", "coa_type.coatype_id", "coa_type.coatype_name", "", "-")
    End Sub

    ''' <summary>
    ''' Lists only the letterheads of the company and fiscal year currently selected on the owner.
    ''' </summary>
    Private Sub Cmb_Letterhead_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Letterhead.DropDown
        FillComboBox(Cmb_Letterhead, "letterheads", "letterheads.LetterHead_id", "letterheads.LetterHead_name", " where company_id=" & SourceForm.Cmb_Company.SelectedValue & " and FiscalYear_Id=" & SourceForm.Cmb_FiscalYear.SelectedValue, "-")
    End Sub

    ''' <summary>
    ''' Lists every unit by id and name.
    ''' </summary>
    Private Sub Cmb_Unit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Unit.DropDown
        FillComboBox(Cmb_Unit, "units", "units.unit_id", "units.unit_name", "", "-")
    End Sub
    ''' <summary>
    ''' Lists every company by id and name.
    ''' </summary>
    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "-")
    End Sub
    ''' <summary>
    ''' Lists every fiscal year by id and name.
    ''' </summary>
    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "-")
    End Sub
    ''' <summary>
    ''' Builds a four-level account tree: voucher types used in the parent table ("T"), then every
    ''' account type under each ("T"), then top-level non-postable accounts of that type ("C"), then
    ''' their descendants ("C") found recursively. Two datasets are loaded first: Me.Ds_Coa for the
    ''' recursion and Ds_Coa1 for the top-level accounts.
    ''' </summary>
    Public Sub fill_Tvw_Coa(ByVal tvw As TreeView, ByVal ParentNode_TableName As String, ByVal ParentNode_TableIdField As String, ByVal ParentNode_TableNameField As String, Optional ByVal ParentNode_TableCriteria As String = "", Optional ByVal InnerNode_TableName As String = "", Optional ByVal InnerNode_TableIdField As String = "", Optional ByVal InnerNode_TableNameField As String = "", Optional ByVal InnerNode_TableCriteria As String = "")
        Me.Cursor = Cursors.WaitCursor
        tvw.Nodes.Clear()
        ' Loads every account row matching the criteria into the Ds_Coa field; the criteria
        ' follows "where 1=1 ", so it must start with a conjunction such as " and".
        Me.sql_Coa = New MySql.Data.MySqlClient.MySqlCommand("SELECT * FROM " & InnerNode_TableName & " where 1=1 " & InnerNode_TableCriteria, conn)
        Me.Ds_Coa = New DataSet()
        Me.Da_Coa = New MySql.Data.MySqlClient.MySqlDataAdapter()
        Me.Da_Coa.SelectCommand = Me.sql_Coa
        Me.Da_Coa.Fill(Me.Ds_Coa, InnerNode_TableName)
        If Len(Trim(InnerNode_TableName)) > 0 Then
            ' Loads only the non-postable rows into Ds_Coa1, since the top level of each account
            ' type holds only heads.
            sql_Coa1 = New MySql.Data.MySqlClient.MySqlCommand("SELECT * FROM " & InnerNode_TableName & " where ispostable=0 " & InnerNode_TableCriteria, conn)
            Ds_Coa1 = New DataSet()
            Da_Coa1 = New MySql.Data.MySqlClient.MySqlDataAdapter()
            Da_Coa1.SelectCommand = sql_Coa1
            Da_Coa1.Fill(Ds_Coa1, InnerNode_TableName)
        End If

        ' Lists each voucher type that appears in the parent table once, so the parent table must
        ' have a vouchertype_id column. The local Ds_Coa here hides the field, which keeps the
        ' full account rows needed by the recursion untouched.
        Dim sql_Coa As New MySql.Data.MySqlClient.MySqlCommand("SELECT distinct " & ParentNode_TableName & ".vouchertype_id, vouchertype_name from " & ParentNode_TableName & " inner join vouchertype on " & ParentNode_TableName & ".vouchertype_id=vouchertype.vouchertype_id where 1=1 " & ParentNode_TableCriteria, conn)
        Dim Ds_Coa As New DataSet()
        Dim Da_Coa As New MySql.Data.MySqlClient.MySqlDataAdapter()
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, ParentNode_TableName)
        For r As Integer = 0 To Ds_Coa.Tables(0).Rows.Count - 1
            Dim COA_1 As New System.Windows.Forms.TreeNode
            ' A voucher type with id 2 becomes key "T2" with its name and id as text.
            COA_1 = tvw.Nodes.Add("T" & Ds_Coa.Tables(0).Rows(r).Item(0), Ds_Coa.Tables(0).Rows(r).Item(1) & " (" & Ds_Coa.Tables(0).Rows(r).Item(0) & ")")
            ' The account-type list is read again for each voucher-type row, and every voucher
            ' type gets the same account-type branches.
            Dim ds As DataSet = MyDataSet("select * from coa_type", "coa_type")
            If ds.Tables(0).Rows.Count > 0 Then
                For c As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    Dim COA_2 As New System.Windows.Forms.TreeNode
                    ' Account-type nodes also use the "T" prefix, and their text is the name
                    ' alone, without the id.
                    COA_2 = COA_1.Nodes.Add("T" & ds.Tables(0).Rows(c).Item(0), ds.Tables(0).Rows(c).Item(1))
                    Application.DoEvents()
                    ' Adds the top-level accounts of this account type, and everything below them,
                    ' under the node.
                    If Len(Trim(InnerNode_TableName)) > 0 Then Fill_Node_Level_1_Tvw_Coa(COA_2, InnerNode_TableName, InnerNode_TableIdField, InnerNode_TableNameField, InnerNode_TableCriteria)
                Next
            End If
        Next
        Me.Cursor = Cursors.Arrow
        tvw.CollapseAll()
    End Sub


    ''' <summary>
    ''' Adds the top-level non-postable accounts of one account type and starts the recursive
    ''' descent under each.
    ''' </summary>
    Private Sub Fill_Node_Level_1_Tvw_Coa(ByVal Node_1 As System.Windows.Forms.TreeNode, Optional ByVal InnerNode_TableName As String = "", Optional ByVal InnerNode_TableIdField As String = "", Optional ByVal InnerNode_TableNameField As String = "", Optional ByVal InnerNode_TableCriteria As String = "")
        ' An account-type node "T4" gives "coatype_id=4 and head_coaid=0 ", so only accounts with
        ' no parent are chosen here.
        Ds_Coa1.Tables(0).DefaultView.RowFilter = "coatype_id=" & Mid(Node_1.Name, 2) & " and head_coaid=0 "
        For p As Integer = 0 To Ds_Coa1.Tables(0).DefaultView.Count - 1
            Dim COA_2 As New System.Windows.Forms.TreeNode
            COA_2 = Node_1.Nodes.Add("C" & Ds_Coa1.Tables(0).DefaultView(p).Item(InnerNode_TableIdField), Ds_Coa1.Tables(0).DefaultView(p).Item(InnerNode_TableNameField) & " (" & Ds_Coa1.Tables(0).DefaultView(p).Item(InnerNode_TableIdField) & ")")
            ' Fill_Node_Level_n_Tvw_Coa reads Me.Ds_Coa rather than Ds_Coa1, so resetting its
            ' filter does not disturb this loop's view.
            Fill_Node_Level_n_Tvw_Coa(COA_2, InnerNode_TableCriteria) 'call Recursive Procedure
        Next
    End Sub


    ''' <summary>
    ''' Adds every account whose head_coaid is this node's id and recurses into each non-postable
    ''' one. The recursion ends at postable accounts or accounts with no children, so head_coaid
    ''' links must form no cycle.
    ''' </summary>
    Private Sub Fill_Node_Level_n_Tvw_Coa(ByVal Node_n As System.Windows.Forms.TreeNode, Optional ByVal InnerNode_TableCriteria As String = "")
        ' Shows a message box and stops if it is given no node.
        If IsNothing(Node_n) Then MsgBox("null") : Exit Sub
        ' Node "C15" gives the filter "head_coaid=15 " on the shared DefaultView.
        Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid=" & Mid(Node_n.Name, 2) & " "
        If Ds_Coa.Tables(0).DefaultView.Count > 0 Then
            For p As Integer = 0 To Ds_Coa.Tables(0).DefaultView.Count - 1
                Dim COA_n As New System.Windows.Forms.TreeNode
                COA_n = Node_n.Nodes.Add("C" & Ds_Coa.Tables(0).DefaultView(p).Item("coa_id"), Ds_Coa.Tables(0).DefaultView(p).Item("coa_name") & " (" & Ds_Coa.Tables(0).DefaultView(p).Item("coa_id") & ")")
                Application.DoEvents()
                ' Postable accounts are leaves, so only non-postable ones are searched for
                ' children.
                If Ds_Coa.Tables(0).DefaultView(p).Item("ispostable") = False Then
                    Fill_Node_Level_n_Tvw_Coa(COA_n, InnerNode_TableCriteria) 'Recursive Statement
                    ' The recursive call left the shared view filtered on the child's children, so
                    ' the filter for this node is set again before the loop reads DefaultView(p);
                    ' without this the remaining rows would come from the wrong parent. The loop
                    ' bound was fixed when the loop began, which is why the filter must match it
                    ' again.
                    Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid=" & Mid(Node_n.Name, 2) & " "
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Builds voucher-type heads from the parent table and, under each, every inner-table row
    ''' (customers in Load) with the same vouchertype_id as "C" children.
    ''' </summary>
    Public Sub fill_Tvw_Cust(ByVal tvw As TreeView, ByVal ParentNode_TableName As String, ByVal ParentNode_TableIdField As String, ByVal ParentNode_TableNameField As String, Optional ByVal ParentNode_TableCriteria As String = "", Optional ByVal InnerNode_TableName As String = "", Optional ByVal InnerNode_TableIdField As String = "", Optional ByVal InnerNode_TableNameField As String = "", Optional ByVal InnerNode_TableCriteria As String = "")
        Me.Cursor = Cursors.WaitCursor
        tvw.Nodes.Clear()
        ' Loads all matching inner rows at once; the criteria follows "where 1=1 ", so it must
        ' begin with a conjunction.
        If Len(Trim(InnerNode_TableName)) > 0 Then
            sql_Coa1 = New MySql.Data.MySqlClient.MySqlCommand("SELECT * FROM " & InnerNode_TableName & " where 1=1 " & InnerNode_TableCriteria, conn)
            Ds_Coa1 = New DataSet()
            Da_Coa1 = New MySql.Data.MySqlClient.MySqlDataAdapter()
            Da_Coa1.SelectCommand = sql_Coa1
            Da_Coa1.Fill(Ds_Coa1, InnerNode_TableName)
        End If
        ' The head query joins the parent table to vouchertype, so only voucher types that occur
        ' in it become heads.
        Dim sql_Coa As New MySql.Data.MySqlClient.MySqlCommand("SELECT distinct " & ParentNode_TableName & ".vouchertype_id, vouchertype_name from " & ParentNode_TableName & " inner join vouchertype on " & ParentNode_TableName & ".vouchertype_id=vouchertype.vouchertype_id where 1=1 " & ParentNode_TableCriteria, conn)


        Dim Ds_Coa As New DataSet()
        Dim Da_Coa As New MySql.Data.MySqlClient.MySqlDataAdapter()
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, ParentNode_TableName)
        For r As Integer = 0 To Ds_Coa.Tables(0).Rows.Count - 1
            Dim COA_1 As New System.Windows.Forms.TreeNode
            COA_1 = tvw.Nodes.Add("T" & Ds_Coa.Tables(0).Rows(r).Item(0), Ds_Coa.Tables(0).Rows(r).Item(1) & " (" & Ds_Coa.Tables(0).Rows(r).Item(0) & ")")
            Application.DoEvents()
            ' Children are attached per head from the preloaded Ds_Coa1 rather than by a new query
            ' for each head.
            If Len(Trim(InnerNode_TableName)) > 0 Then Fill_Node_Level_1_Tvw_Cust(COA_1, InnerNode_TableName, InnerNode_TableIdField, InnerNode_TableNameField, InnerNode_TableCriteria)
        Next
        Me.Cursor = Cursors.Arrow
        tvw.CollapseAll()
    End Sub

    ''' <summary>
    ''' Adds under one voucher-type head every preloaded row carrying that vouchertype_id, for
    ''' example filter "vouchertype_id=3" for head "T3".
    ''' </summary>
    Private Sub Fill_Node_Level_1_Tvw_Cust(ByVal Node_1 As System.Windows.Forms.TreeNode, Optional ByVal InnerNode_TableName As String = "", Optional ByVal InnerNode_TableIdField As String = "", Optional ByVal InnerNode_TableNameField As String = "", Optional ByVal InnerNode_TableCriteria As String = "")
        ' The filter is replaced for each head, so the view holds only that head's rows.
        Ds_Coa1.Tables(0).DefaultView.RowFilter = "vouchertype_id=" & Mid(Node_1.Name, 2)
        For c As Integer = 0 To Ds_Coa1.Tables(0).DefaultView.Count - 1
            Dim COA_2 As New System.Windows.Forms.TreeNode
            COA_2 = Node_1.Nodes.Add("C" & Ds_Coa1.Tables(0).DefaultView(c).Item(InnerNode_TableIdField), Ds_Coa1.Tables(0).DefaultView(c).Item(InnerNode_TableNameField) & " (" & Ds_Coa1.Tables(0).DefaultView(c).Item(InnerNode_TableIdField) & ")")
        Next
    End Sub

    ''' <summary>
    ''' Same two-level voucher type and child layout as fill_Tvw_Cust, used for items.
    ''' </summary>
    Public Sub fill_Tvw_Item(ByVal tvw As TreeView, ByVal ParentNode_TableName As String, ByVal ParentNode_TableIdField As String, ByVal ParentNode_TableNameField As String, Optional ByVal ParentNode_TableCriteria As String = "", Optional ByVal InnerNode_TableName As String = "", Optional ByVal InnerNode_TableIdField As String = "", Optional ByVal InnerNode_TableNameField As String = "", Optional ByVal InnerNode_TableCriteria As String = "")
        Me.Cursor = Cursors.WaitCursor
        tvw.Nodes.Clear()
        If Len(Trim(InnerNode_TableName)) > 0 Then
            sql_Coa1 = New MySql.Data.MySqlClient.MySqlCommand("SELECT * FROM " & InnerNode_TableName & " where 1=1 " & InnerNode_TableCriteria, conn)
            Ds_Coa1 = New DataSet()
            Da_Coa1 = New MySql.Data.MySqlClient.MySqlDataAdapter()
            Da_Coa1.SelectCommand = sql_Coa1
            Da_Coa1.Fill(Ds_Coa1, InnerNode_TableName)
        End If
        Dim sql_Coa As New MySql.Data.MySqlClient.MySqlCommand("SELECT distinct " & ParentNode_TableName & ".vouchertype_id, vouchertype_name from " & ParentNode_TableName & " inner join vouchertype on " & ParentNode_TableName & ".vouchertype_id=vouchertype.vouchertype_id where 1=1 " & ParentNode_TableCriteria, conn)
        Dim Ds_Coa As New DataSet()
        Dim Da_Coa As New MySql.Data.MySqlClient.MySqlDataAdapter()
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, ParentNode_TableName)
        For r As Integer = 0 To Ds_Coa.Tables(0).Rows.Count - 1
            Dim COA_1 As New System.Windows.Forms.TreeNode
            COA_1 = tvw.Nodes.Add("T" & Ds_Coa.Tables(0).Rows(r).Item(0), Ds_Coa.Tables(0).Rows(r).Item(1) & " (" & Ds_Coa.Tables(0).Rows(r).Item(0) & ")")
            Application.DoEvents()
            If Len(Trim(InnerNode_TableName)) > 0 Then Fill_Node_Level_1_Tvw_Item(COA_1, InnerNode_TableName, InnerNode_TableIdField, InnerNode_TableNameField, InnerNode_TableCriteria)
        Next
        Me.Cursor = Cursors.Arrow
        tvw.CollapseAll()
    End Sub

    ''' <summary>
    ''' Adds under one voucher-type head every preloaded item row with that vouchertype_id, keyed
    ''' "C" plus the item id.
    ''' </summary>
    Private Sub Fill_Node_Level_1_Tvw_Item(ByVal Node_1 As System.Windows.Forms.TreeNode, Optional ByVal InnerNode_TableName As String = "", Optional ByVal InnerNode_TableIdField As String = "", Optional ByVal InnerNode_TableNameField As String = "", Optional ByVal InnerNode_TableCriteria As String = "")
        Ds_Coa1.Tables(0).DefaultView.RowFilter = "vouchertype_id=" & Mid(Node_1.Name, 2)
        For c As Integer = 0 To Ds_Coa1.Tables(0).DefaultView.Count - 1
            Dim COA_2 As New System.Windows.Forms.TreeNode
            COA_2 = Node_1.Nodes.Add("C" & Ds_Coa1.Tables(0).DefaultView(c).Item(InnerNode_TableIdField), Ds_Coa1.Tables(0).DefaultView(c).Item(InnerNode_TableNameField) & " (" & Ds_Coa1.Tables(0).DefaultView(c).Item(InnerNode_TableIdField) & ")")
        Next
    End Sub

    ''' <summary>
    ''' Enter in the search box either highlights matches in trees whose load ignores or partly
    ''' applies the text, or reloads the form so the text becomes an SQL filter for the other
    ''' editors.
    ''' </summary>
    Private Sub Txt_Find_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Find.KeyPress
        ' Only Enter starts a search; other keys just edit the text.
        If e.KeyChar = vbCr Then
            If Tvw_CSV_VT.Visible = True Then
                Tvw_CSV_VT.CollapseAll()
                Find_in_Tvw(Tvw_CSV_VT, Txt_Find.Text)
            ElseIf Tvw_CSV_CT.Visible = True Then
                Tvw_CSV_CT.CollapseAll()
                Find_in_Tvw(Tvw_CSV_CT, Txt_Find.Text)
            ElseIf Tvw_CSV_Coa.Visible = True Then
                Tvw_CSV_Coa.CollapseAll()
                Find_in_Tvw(Tvw_CSV_Coa, Txt_Find.Text)
            ElseIf Tvw_Coa.Visible = True Then
                Tvw_Coa.CollapseAll()
                Find_in_Tvw(Tvw_Coa, Txt_Find.Text)
            Else
                ' Re-runs Load, which refills the visible tree or list with the search text
                ' applied; stored values are read again from the grid, so edits not yet saved are
                ' replaced.
                Frm_customerTypesAddEdit_Load(SourceForm, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the tree through Load and then colours every node by whether it matches the text.
    ''' </summary>
    Private Sub Find_in_Tvw(ByVal aTreeView As TreeView, ByVal txt As String)
        ' The reload happens before the highlighting, so check marks are reset from the stored
        ' grid value and any ticks made in the dialog are lost.
        Frm_customerTypesAddEdit_Load(SourceForm, Nothing)
        For Each t As TreeNode In aTreeView.Nodes
            Find_in_Tvw_Recursive(aTreeView, t, txt)
        Next
    End Sub

    ''' <summary>
    ''' Colours a node yellow if it matches and white otherwise, then repeats for its whole subtree.
    ''' </summary>
    Private Sub Find_in_Tvw_Recursive(aTreeView As TreeView, n As System.Windows.Forms.TreeNode, txt As String)
        ' A node matches if its text contains the search ignoring case, or its id after the prefix
        ' equals the search exactly: "cash" matches "Cash in Hand (101)", and so does "101".
        If UCase(n.Text).Contains(UCase(txt)) Or Mid(n.Name, 2) = txt Then
            n.BackColor = Color.Yellow
            ' Each match becomes the selected node in turn, so the last match in depth-first order
            ' stays selected.
            aTreeView.SelectedNode = n
        Else
            n.BackColor = Color.White
        End If
        For Each c As TreeNode In n.Nodes
            Find_in_Tvw_Recursive(aTreeView, c, txt)
        Next
    End Sub

End Class
