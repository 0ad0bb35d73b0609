' Manages a customer's shipment charges: it builds a three-level tree of shipment types,
' geographic distances and weight slabs from customer_type rows, loads and saves one
' customer_shipmentcharges row for the selected slab, and copies a source customer's whole charge
' set onto the customers ticked in Grd_Results. Node names carry a one-letter level prefix (S, G,
' W) before the id, and ShipmentChargesCommand reads the three ids back from the selected leaf and
' its ancestors. The copy runs through a panel that the apply button opens and that OK or Cancel
' closes, with the result toolbar disabled in between. Small handlers also reset dependent combos
' and toggle API credential fields.
Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

#Region "My declarations"

#End Region

#Region "Combo boxes"

    ''' <summary>
    ''' Clears the territory and sub-territory picks, so no lower choice stays selected after the
    ''' area changes.
    ''' </summary>
    Private Sub Cmb_Area_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles Cmb_Area.SelectedValueChanged


        Cmb_Territory.SelectedIndex = -1
        Cmb_TerritorySub.SelectedIndex = -1


    End Sub



    ''' <summary>
    ''' Same rule one level down: a new territory clears only the sub-territory pick.
    ''' </summary>
    Private Sub Cmb_Territory_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles Cmb_Territory.SelectedValueChanged


        Cmb_TerritorySub.SelectedIndex = -1


    End Sub

    ''' <summary>
    ''' The belt list is reloaded on every drop-down, limited to the company and fiscal year
    ''' selected in the toolbar combos at that moment.
    ''' </summary>
    Private Sub Cmb_Belt_DropDown(sender As Object, e As System.EventArgs) Handles Cmb_Belt.DropDown
        Common.FillComboBox(Cmb_Belt, "salebelts_main", "salebelts_main.BeltId", "salebelts_main.BeltDesc", "where salebelts_main.company_id=" & Tb_CmbCompany.SelectedValue & " and salebelts_main.fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue, "")
    End Sub

#End Region

#Region "ShipmentCharges"

    Public Sub fill_ShipmentCharges()

        ' When ShipmentCharges_Visible is 0 the tree is not cleared or rebuilt, so it keeps
        ' whatever nodes it already had.
        If ShipmentCharges_Visible = 0 Then
            Exit Sub
        End If


        Me.Cursor = Cursors.AppStarting

        Tvw_ShipmentCharges.Nodes.Clear()


        ' Root nodes are the postable customer types of the shipment-type voucher type, ordered by
        ' display_id and keyed "S" plus customertype_id.
        Dim areas_ds As DataSet = Common.MyDataSet("SELECT * FROM customer_type where ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and  VoucherType_Id=" & ShipmentTypes_VoucherType_Id & " order by display_id ", "customer_type")
        Dim RootNode As TreeNode
        For i = 0 To areas_ds.Tables(0).Rows.Count - 1
            RootNode = New TreeNode

            RootNode = Tvw_ShipmentCharges.Nodes.Add("S" & areas_ds.Tables(0).Rows(i).Item("customertype_id"), areas_ds.Tables(0).Rows(i).Item("customertype_name"))
            Fill_Node_ShipmentCharges_Level_1(RootNode)

        Next

        Me.Cursor = Cursors.Arrow

        ' Collapsing after the full build leaves only the shipment-type roots visible.
        Tvw_ShipmentCharges.CollapseAll()


    End Sub

    ''' <summary>
    ''' Adds the same set of postable geographic-distance types under every shipment-type node, each
    ''' keyed "G" plus its id, and fills each one with weight slabs. For example, three shipment
    ''' types and four distances give twelve G nodes.
    ''' </summary>
    Private Sub Fill_Node_ShipmentCharges_Level_1(ByVal Node_1 As TreeNode)

        Me.Cursor = Cursors.AppStarting

        Dim children_ds As DataSet = Common.MyDataSet("SELECT * FROM customer_type where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and ispostable=1 " & " and  VoucherType_Id=" & GeoDist_VoucherType_Id & " order by display_id  ", "customer_type")
        Dim RootNode As TreeNode
        For n = 0 To children_ds.Tables(0).Rows.Count - 1
            RootNode = New TreeNode
            RootNode = Node_1.Nodes.Add("G" & children_ds.Tables(0).Rows(n).Item("customertype_id"), children_ds.Tables(0).Rows(n).Item("customertype_name"))
            Fill_Node_ShipmentCharges_Level_2(RootNode, Node_1)

        Next

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Weight slabs are matched by name. The non-postable weight-slab groups whose name contains
    ''' the shipment type's text (RootNode, not Node_n) are found, and their child types, linked
    ''' through head_coaid, are added as "W" nodes. As a result, every distance under one shipment
    ''' type gets the same slabs. Single quotes in the text are doubled so the SQL literal stays
    ''' intact.
    ''' </summary>
    Private Sub Fill_Node_ShipmentCharges_Level_2(ByVal Node_n As TreeNode, ByVal RootNode As TreeNode)

        Me.Cursor = Cursors.AppStarting

        Dim children2_ds As DataSet = Common.MyDataSet("SELECT * FROM customer_type where head_coaid in ( SELECT customertype_id FROM customer_type where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and ispostable=0 " & " and  VoucherType_Id=" & WeightSlaps_VoucherType_Id & " and instr(customertype_name,'" & Replace(RootNode.Text, "'", "''") & "')>0 " & " order by display_id ) ", "customer_type")
        Dim SecondNode As TreeNode
        For s = 0 To children2_ds.Tables(0).Rows.Count - 1
            SecondNode = New TreeNode
            SecondNode = Node_n.Nodes.Add("W" & children2_ds.Tables(0).Rows(s).Item("customertype_id"), children2_ds.Tables(0).Rows(s).Item("customertype_name"))
        Next

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub Tvw_ShipmentCharges_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_ShipmentCharges.AfterSelect


        ' Only a weight-slab leaf, whose name starts with "W", shows the charge editor; selecting
        ' a shipment-type or distance node hides it.
        Dim WeightSlapsclicked As Boolean = Mid(Tvw_ShipmentCharges.SelectedNode.Name, 1, 1) = "W"

        If WeightSlapsclicked Then
            Tlp_ShipmentCharges.Visible = True
            Dim ShipmentCharges_ds As DataSet = SelectedShipmentChargesDataSet()

            If ShipmentCharges_ds.Tables(0).Rows.Count > 0 Then

                Txt_Shipment_FromWt.Text = ShipmentCharges_ds.Tables(0).Rows(0).Item("WeightFrom")
                Txt_Shipment_ToWt.Text = ShipmentCharges_ds.Tables(0).Rows(0).Item("WeightTo")
                Txt_Shipment_GST.Text = ShipmentCharges_ds.Tables(0).Rows(0).Item("GST")
                Txt_Shipment_FuelSurcharge.Text = ShipmentCharges_ds.Tables(0).Rows(0).Item("FuelSurcharge")
                Txt_Shipment_DeliveryChg.Text = ShipmentCharges_ds.Tables(0).Rows(0).Item("DeliveryChg")
                Txt_Shipment_ReturnChg.Text = ShipmentCharges_ds.Tables(0).Rows(0).Item("ReturnChg")

            Else

                ' With no saved row the boxes show 0, and nothing is written until the delivery
                ' charge box loses focus.
                Txt_Shipment_FromWt.Text = 0
                Txt_Shipment_ToWt.Text = 0
                Txt_Shipment_GST.Text = 0
                Txt_Shipment_FuelSurcharge.Text = 0
                Txt_Shipment_DeliveryChg.Text = 0
                Txt_Shipment_ReturnChg.Text = 0

            End If


        Else


            Tlp_ShipmentCharges.Visible = False


        End If

    End Sub

    ''' <summary>
    ''' Recovers the three ids from the selected node path by dropping the one-letter prefix from
    ''' each name. For example, leaf "W42" under "G7" under "S3" gives weight slab 42, distance 7
    ''' and shipment type 3. The selected node must be a leaf two levels down: on a root or distance
    ''' node, Parent.Parent is Nothing and the call fails.
    ''' </summary>
    Private Function ShipmentChargesCommand(ByVal sql As String) As MySql.Data.MySqlClient.MySqlCommand
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, Common.conn)
        cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
        cmd.Parameters.AddWithValue("@shipmenttype_id", Mid(Tvw_ShipmentCharges.SelectedNode.Parent.Parent.Name, 2))
        cmd.Parameters.AddWithValue("@geodist_id", Mid(Tvw_ShipmentCharges.SelectedNode.Parent.Name, 2))
        cmd.Parameters.AddWithValue("@weightslap_id", Mid(Tvw_ShipmentCharges.SelectedNode.Name, 2))
        Return cmd
    End Function

    ''' <summary>
    ''' Reads the charge rows for the current customer and the selected leaf; callers use only the
    ''' row count or row 0.
    ''' </summary>
    Private Function SelectedShipmentChargesDataSet() As DataSet
        Dim cmd As MySql.Data.MySqlClient.MySqlCommand = ShipmentChargesCommand("select * from customer_shipmentcharges where customer_id=@customer_id and ShipmentType_CustTypeId=@shipmenttype_id and GeoDist_CustTypeId=@geodist_id and WeightSlap_CustTypeId=@weightslap_id")
        Dim ds As New DataSet
        Dim ObjDataAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        ObjDataAdapter.SelectCommand = cmd
        ObjDataAdapter.Fill(ds, "customer_shipmentcharges")
        Return ds
    End Function

    ''' <summary>
    ''' Saves the six boxes as an upsert keyed by customer and the three tree ids: an update when a
    ''' row already exists, otherwise an insert. Only leaving this box triggers the write, so edits
    ''' to the other boxes are stored only when this box next loses focus.
    ''' </summary>
    Private Sub Txt_Shipment_DeliveryChg_LostFocus(sender As Object, e As System.EventArgs) Handles Txt_Shipment_DeliveryChg.LostFocus

        ' Any value other than 1 skips the save.
        If Not ShipmentCharges_Visible = 1 Then
            Exit Sub
        End If

        Dim ShipmentCharges_ds As DataSet = SelectedShipmentChargesDataSet()

        Dim cmd As MySql.Data.MySqlClient.MySqlCommand
        If ShipmentCharges_ds.Tables(0).Rows.Count > 0 Then
            cmd = ShipmentChargesCommand("update customer_shipmentcharges set WeightFrom=@WeightFrom, WeightTo=@WeightTo, DeliveryChg=@DeliveryChg, ReturnChg=@ReturnChg, FuelSurcharge=@FuelSurcharge, GST=@GST where customer_id=@customer_id and ShipmentType_CustTypeId=@shipmenttype_id and GeoDist_CustTypeId=@geodist_id and WeightSlap_CustTypeId=@weightslap_id")
        Else
            cmd = ShipmentChargesCommand("insert into customer_shipmentcharges (customer_id,ShipmentType_CustTypeId,GeoDist_CustTypeId,WeightSlap_CustTypeId,WeightFrom,WeightTo, DeliveryChg, ReturnChg, FuelSurcharge, GST) values (@customer_id,@shipmenttype_id,@geodist_id,@weightslap_id,@WeightFrom,@WeightTo,@DeliveryChg,@ReturnChg,@FuelSurcharge,@GST)")
        End If
        ' The value parameters follow the key parameters, and both statements use the same names,
        ' so one list serves the update and the insert.
        cmd.Parameters.AddWithValue("@WeightFrom", Txt_Shipment_FromWt.Text)
        cmd.Parameters.AddWithValue("@WeightTo", Txt_Shipment_ToWt.Text)
        cmd.Parameters.AddWithValue("@DeliveryChg", Txt_Shipment_DeliveryChg.Text)
        cmd.Parameters.AddWithValue("@ReturnChg", Txt_Shipment_ReturnChg.Text)
        cmd.Parameters.AddWithValue("@FuelSurcharge", Txt_Shipment_FuelSurcharge.Text)
        cmd.Parameters.AddWithValue("@GST", Txt_Shipment_GST.Text)
        cmd.ExecuteNonQuery()


    End Sub

    Private Sub Tb_ActionApplyShipmentCharges_Click(sender As Object, e As System.EventArgs) Handles Tb_ActionApplyShipmentCharges.Click

        ' A second click while the panel is open does nothing.
        If Panel_ShipmentChgApply.Visible = True Then
        Else
            Dim RowIdx As Integer
            RowIdx = -1
            Dim selected As Boolean
            ' Finds the first ticked row. When none is ticked, including when the grid is empty,
            ' the loop leaves RowIdx equal to RowCount, so the panel is not opened.
            For RowIdx = 0 To Grd_Results.RowCount - 1
                selected = Grd_Results.Rows(RowIdx).Cells("Selected").Value
                If selected = True Then
                    Exit For
                End If
            Next
            If RowIdx = -1 Or RowIdx = Grd_Results.RowCount Then
                Exit Sub
            End If


            Panel_ShipmentChgApply.Parent = Tab_mainList
            Panel_ShipmentChgApply.Top = tb_ResultActions.Top - Panel_SMS.Height
            Panel_ShipmentChgApply.Left = Tb_ActionDeleteSelected.Width()
            Panel_ShipmentChgApply.Visible = True
            Panel_ShipmentChgApply.BringToFront()

            ' Blanking the source shipper means OK does nothing until a source is picked, since OK
            ' needs a numeric MyId. The toolbar stays disabled until OK or Cancel closes the
            ' panel.
            SlcMultiCombo_ShipmentSourceShipper.MyId = ""
            SlcMultiCombo_ShipmentSourceShipper.MyText = ""
            tb_ResultActions.Enabled = False
        End If

    End Sub

    Private Sub Tb_PanelShipmentCancel_Click(sender As Object, e As System.EventArgs) Handles Tb_PanelShipmentCancel.Click

        If Panel_ShipmentChgApply.Visible Then
            Panel_ShipmentChgApply.Visible = False
            tb_ResultActions.Enabled = True
        End If

    End Sub

    Private Sub Tb_PanelShipmentOk_Click(sender As Object, e As System.EventArgs) Handles Tb_PanelShipmentOK.Click

        ' Needs a rights row for this form's voucher type (Me.Tag), the signed-in user name and
        ' the access type named 'Print'. With no row, ExecuteScalar gives Nothing, which becomes 0
        ' in the Integer; a null right_id also gives 0. Both cases are refused.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", Common.conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim PrintsAllowed As Integer = cmd.ExecuteScalar
        If PrintsAllowed = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' A blank or non-numeric source id ends the handler silently, leaving the panel open.
        If Not IsNumeric(SlcMultiCombo_ShipmentSourceShipper.MyId) Then
            Exit Sub
        End If

        Dim x As Integer
        Dim selected As Boolean
        For x = 0 To Grd_Results.RowCount - 1
            selected = Grd_Results.Rows(x).Cells("Selected").Value
            ' For each ticked customer other than the source, its charges are wholly replaced:
            ' every row is deleted, then every source row is copied with the customer id swapped.
            ' Skipping the source keeps it from deleting the rows about to be copied. A source
            ' with no rows leaves each target with none.
            If selected = True And CStr(Grd_Results.Rows(x).Cells("customer_id").Value) <> CStr(SlcMultiCombo_ShipmentSourceShipper.MyId) Then
                Common.ExecuteQuery("delete from customer_shipmentcharges where customer_id=" & Grd_Results.Rows(x).Cells("customer_id").Value)
                Common.ExecuteQuery("insert into customer_shipmentcharges (customer_id, ShipmentType_CustTypeId, GeoDist_CustTypeId, WeightSlap_CustTypeId, WeightFrom, WeightTo, DeliveryChg, ReturnChg, FuelSurcharge, GST) select " & Grd_Results.Rows(x).Cells("customer_id").Value & ", ShipmentType_CustTypeId, GeoDist_CustTypeId, WeightSlap_CustTypeId, WeightFrom, WeightTo, DeliveryChg, ReturnChg, FuelSurcharge, GST from customer_shipmentcharges where customer_id=" & SlcMultiCombo_ShipmentSourceShipper.MyId)

            End If

        Next


        ' This message appears even when no row was ticked or copied.
        MessageBox.Show("Done successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)


        ' Reuses the Cancel handler to hide the panel and re-enable the result toolbar.
        Tb_PanelShipmentCancel_Click(sender, e)

    End Sub

    Private Sub Tb_ActionSelectAll_Click(sender As Object, e As System.EventArgs) Handles Tb_ActionSelectAll.Click

        Dim x As Integer
        For x = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(x).Cells("Selected").Value = True
        Next

    End Sub

    Private Sub Tb_ActionSelectNone_Click(sender As Object, e As System.EventArgs) Handles Tb_ActionSelectNone.Click

        Dim x As Integer
        For x = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(x).Cells("Selected").Value = False
        Next

    End Sub

    Private Sub Tb_ActionSelectInverse_Click(sender As Object, e As System.EventArgs) Handles Tb_ActionSelectInverse.Click

        Dim x As Integer
        For x = 0 To Grd_Results.RowCount - 1
            ' CBool treats an unset cell (Nothing) as False, so such a row becomes ticked.
            Grd_Results.Rows(x).Cells("Selected").Value = Not CBool(Grd_Results.Rows(x).Cells("Selected").Value)
        Next

    End Sub

    Private Sub SlcMultiCombo_ShipmentSourceShipper_Dropdown() Handles SlcMultiCombo_ShipmentSourceShipper.Dropdown

        ' The source list needs numeric company and fiscal year picks; otherwise the drop-down
        ' keeps its previous table.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then
            Exit Sub
        End If

        ' Lists active customers of the same company, fiscal year and voucher type (Me.Tag) whose
        ' name contains the typed text. Single quotes are stripped from that text before it is
        ' wrapped in % wildcards.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customers.customer_id as 'Id', customers.customer_name as 'Name' FROM customers WHERE active=1 and companies_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag & " and (customers.customer_name like @customer_name)", Common.conn)
        cmd.Parameters.AddWithValue("@customer_name", "%" & Replace(SlcMultiCombo_ShipmentSourceShipper.MyText, "'", "") & "%")
        Dim ObjTable As New DataTable
        Dim ObjDataAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        ObjDataAdapter.SelectCommand = cmd
        ObjDataAdapter.Fill(ObjTable)
        SlcMultiCombo_ShipmentSourceShipper.Table = ObjTable
        SlcMultiCombo_ShipmentSourceShipper.DisplayMember = "Id"
        SlcMultiCombo_ShipmentSourceShipper.ColumnsToDisplay = {"Id", "Name"}

    End Sub

#End Region

    ''' <summary>
    ''' Each API option acts only when it becomes checked, since CheckedChanged also fires on the
    ''' button being cleared. Manual hides the key and password fields and their labels, and
    ''' Connected shows them again.
    ''' </summary>
    Private Sub Opt_ApiManual_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Opt_ApiManual.CheckedChanged
        If Opt_ApiManual.Checked Then
            Txt_ApiKey.Visible = False
            Txt_ApiPassword.Visible = False
            Lbl_ApiKey.Visible = False
            Lbl_ApiPassword.Visible = False
        End If
    End Sub

    Private Sub Opt_ApiConnected_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Opt_ApiConnected.CheckedChanged
        If Opt_ApiConnected.Checked Then
            Txt_ApiKey.Visible = True
            Txt_ApiPassword.Visible = True
            Lbl_ApiKey.Visible = True
            Lbl_ApiPassword.Visible = True
        End If
    End Sub

End Class
