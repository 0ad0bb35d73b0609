' Adds or edits one loading line of a rice processing voucher owned by SourceForm. Each save
' writes the line into SourceForm.Grd_Loading and straight into the processrice_loading table. On
' load the form reads its own caption to pick add or edit mode, fills its fields from the grid's
' current row when editing, and then refreshes two grids. One grid shows processing output
' balances and the other shows rice stock balances; a stored procedure builds each into a per-user
' temp table. Double-clicking an output row copies its details and sets the bag limit that Ok
' enforces, and TextChanged handlers keep the gross, bardana, net and maund figures in step.
Imports MySql.Data.MySqlClient
''' <summary>
''' The caller must set SourceForm and a caption of "Add New " or "Edit " followed by
''' SourceForm.Lbl_HeadingLoading.Text before showing the form, because Load and Ok use the caption
''' to choose their branch.
''' </summary>
Public Class Frm_ProcessingRiceLoadingAddEdit
    Dim AddorEdit As String
    ''' <summary>
    ''' The owning voucher form. Load, Ok, the dropdown and both refreshes read its grid, ids,
    ''' combos and heading, so it must be set before Load runs.
    ''' </summary>
    Public SourceForm As Frm_ProcessingRice
    Dim UnitQtyEqualTo As Decimal = 1
    Dim UnitRateEqualTo As Decimal = 1

    ''' <summary>
    ''' Closing disposes the form, so each add or edit needs a fresh instance.
    ''' </summary>
    Private Sub Frm_ProcessingRiceloadingAddEdit_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_ProcessingRiceInputAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The voucher type ids in SourceForm.LinkWith_VoucherTypeId are spliced into an SQL IN
        ' list, so the value must be a comma-separated list of numeric ids.
        FillComboBox(Cmb_LinkWith, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", _
                    " where  vouchertype_id in (" & SourceForm.LinkWith_VoucherTypeId & ")", "")


        ' These figures are filled by the TextChanged handlers below or copied from an output row
        ' rather than typed freely.
        LockTextbox(Txt_WeightPerBag)
        LockTextbox(Txt_GrossWeight)
        LockTextbox(Txt_BardanaWeight)
        LockTextbox(Txt_NetWeight)
        LockTextbox(Txt_NetWeightMnd)

        ' A caption matching neither pattern skips both branches and leaves the fields untouched.
        If Me.Text = "Add New " & SourceForm.Lbl_HeadingLoading.Text Then
            If Cmb_LinkWith.Items.Count > 0 Then
                Cmb_LinkWith.SelectedIndex = 0
            Else
                Cmb_LinkWith.SelectedIndex = -1
            End If

            SlcMultiCombo_LinkedWith.MyId = ""
            SlcMultiCombo_LinkedWith.MyText = ""
            ' A Tag of 0 means no location or item has been chosen. Ok refuses to save while
            ' either Tag is 0, so in add mode the user must double-click an output row first.
            Txt_Location.Tag = 0
            Txt_Location.Text = 0
            Txt_GP_No.Text = ""
            Txt_Vehicle.Text = ""
            Txt_Item.Text = ""
            Txt_Item.Tag = 0

            Txt_Brand.Tag = 0
            Txt_Brand.Text = ""

            Txt_WeightPerBag.Text = 0
            Txt_Bags.Text = 0
            Txt_GrossWeight.Text = 0
            Txt_BardanaWeight.Text = 0
            Txt_NetWeight.Text = 0
            Txt_NetWeightMnd.Text = 0
        ElseIf Me.Text = "Edit " & SourceForm.Lbl_HeadingLoading.Text Then
            With SourceForm
                If Cmb_LinkWith.Items.Count > 0 Then
                    Cmb_LinkWith.SelectedIndex = 0
                Else
                    Cmb_LinkWith.SelectedIndex = -1
                End If

                ' Every value is read from the row under Grd_Loading's current cell, so the caller
                ' must leave that cell on the line being edited.
                ShowComboText(Cmb_LinkWith, .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("linked_salerice_vouchertype_id").Value)
                SlcMultiCombo_LinkedWith.MyId = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("linked_salerice_articles_id").Value
                SlcMultiCombo_LinkedWith.MyText = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Trans. # / Detail").Value

                Txt_Location.Tag = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("From Location #").Value
                Txt_Location.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("From Location").Value

                Txt_Item.Tag = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("item_id").Value
                Txt_Item.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Item Name").Value

                Txt_GP_No.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("G.P.No.").Value
                Txt_Vehicle.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Vehicle").Value

                Txt_Crop.Tag = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("crop_id").Value
                Txt_Crop.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Crop").Value

                ' Setting bags fires Txt_Bags_TextChanged, which recomputes gross from bags and
                ' whatever weight per bag is shown at that moment. The saved gross assigned a few
                ' lines later replaces that result.
                Txt_Bags.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Bag").Value
                Txt_Bags.Tag = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Bag").Value
                Txt_WeightPerBag.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Wt.(Kg.) /Bag").Value

                Txt_Brand.Tag = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("brand_id").Value
                Txt_Brand.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Brand").Value

                ' Setting gross fires TxtGrossWt_TextChanged before the per-bag bardana Tag is set
                ' on the next line. The Bardana text assignment after it fires the handler again,
                ' this time with the Tag in place.
                Txt_GrossWeight.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Gross Wt. (Kg.)").Value
                ' The per-bag bardana weight is the saved bardana divided by the saved bags. For
                ' example, 20 kg over 100 bags gives 0.2, which the handler later multiplies by
                ' the current bag count.
                Txt_BardanaWeight.Tag = MyConvertToDecimal(CStr(.Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Bardana Wt. (Kg.)").Value / .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Bag").Value))
                Txt_BardanaWeight.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Bardana Wt. (Kg.)").Value

                ' Net weight and maunds are restored from the saved row after the handlers have
                ' run, so the form opens showing exactly what was stored.
                Txt_NetWeight.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Net Wt. (Kg.)").Value
                Txt_NetWeightMnd.Text = .Grd_Loading.Rows(.Grd_Loading.CurrentCellAddress.Y).Cells("Net Wt. (Mnd.)").Value

            End With
        End If

        ' Both grids are loaded on open. The stock grid must hold data for a double-click on an
        ' output row to find a matching stock row.
        Cmd_RefreshOutput_Click(Me, e)
        Cmd_RefreshStock_Click(Me, e)
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Missing item or location, or non-numeric bags, gross or bardana, makes Ok return
        ' silently with no message.
        If Txt_Item.Tag = 0 Or Txt_Location.Tag = 0 Or Not IsNumeric(Txt_Bags.Text) _
                Or Not IsNumeric(Txt_GrossWeight.Text) _
                     Or Not IsNumeric(Txt_BardanaWeight.Text) Then Exit Sub


        ' The bag limit comes from Tag: the line's saved bags in edit mode, else set when an output
        ' row is double-clicked.
        If MyConvertToDecimal(Txt_Bags.Text) > MyConvertToDecimal(Txt_Bags.Tag) Then
            MsgBox("Enter bags are more than present balance")
            Txt_Bags.SelectAll()
            Txt_Bags.Focus()
            Exit Sub
        End If

        ' Both branches update the grid row and the database at once, then dispose the form.
        ' Cancel therefore cannot undo a save.
        With SourceForm
            Select Case Me.Text
                Case "Add New " & SourceForm.Lbl_HeadingLoading.Text
                    With .Grd_Loading
                        ' The new row is appended last, so Rows.Count - 1 addresses it throughout
                        ' this block.
                        .Rows.Add()
                        ' d_id is the id the insert below writes, which edit and delete look for.
                        .Rows(.Rows.Count - 1).Cells("d_id").Value = NextAvailableID("processrice_loading", "processriceloading_id", "")

                        .Rows(.Rows.Count - 1).Cells("linked_salerice_vouchertype_id").Value = Cmb_LinkWith.SelectedValue
                        .Rows(.Rows.Count - 1).Cells("Trans. Type").Value = Cmb_LinkWith.Text
                        .Rows(.Rows.Count - 1).Cells("linked_salerice_articles_id").Value = SlcMultiCombo_LinkedWith.MyId
                        .Rows(.Rows.Count - 1).Cells("Trans. # / Detail").Value = SlcMultiCombo_LinkedWith.MyText

                        .Rows(.Rows.Count - 1).Cells("From Location #").Value = Txt_Location.Tag
                        .Rows(.Rows.Count - 1).Cells("From Location").Value = Txt_Location.Text

                        .Rows(.Rows.Count - 1).Cells("item_id").Value = Txt_Item.Tag
                        .Rows(.Rows.Count - 1).Cells("Item Name").Value = Txt_Item.Text
                        .Rows(.Rows.Count - 1).Cells("crop_id").Value = Txt_Crop.Tag
                        .Rows(.Rows.Count - 1).Cells("Crop").Value = Txt_Crop.Text

                        .Rows(.Rows.Count - 1).Cells("G.P.No.").Value = Txt_GP_No.Text
                        .Rows(.Rows.Count - 1).Cells("Vehicle").Value = Txt_Vehicle.Text
                        .Rows(.Rows.Count - 1).Cells("Bag").Value = MyConvertToCurrency_X(CDec(Txt_Bags.Text), 2)
                        .Rows(.Rows.Count - 1).Cells("Wt.(Kg.) /Bag").Value = MyConvertToCurrency_X(CDec(Txt_WeightPerBag.Text), 2)
                        .Rows(.Rows.Count - 1).Cells("brand_id").Value = Txt_Brand.Tag
                        .Rows(.Rows.Count - 1).Cells("Brand").Value = Txt_Brand.Text

                        .Rows(.Rows.Count - 1).Cells("Gross Wt. (Kg.)").Value = MyConvertToCurrency_X(CDec(Txt_GrossWeight.Text), 2)
                        .Rows(.Rows.Count - 1).Cells("Bardana Wt. (Kg.)").Value = MyConvertToCurrency_X(CDec(Txt_BardanaWeight.Text), 2)
                        .Rows(.Rows.Count - 1).Cells("Net Wt. (Kg.)").Value = MyConvertToCurrency_X(CDec(Txt_NetWeight.Text), 2)
                        .Rows(.Rows.Count - 1).Cells("Net Wt. (Mnd.)").Value = MyConvertToCurrency_X(CDec(Txt_NetWeightMnd.Text), 2)
                        .Rows(.Rows.Count - 1).Cells("seq_id").Value = 0
                        .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Detail_EditStatus.Inserted

                        ' Text values are escaped with MySqlHelper.EscapeString and wrapped in
                        ' quotes. Ids and amounts are spliced in as numbers, with Val turning an
                        ' empty link id into 0. seq_id receives the new row's index in the grid.
                        ExecuteQuery("insert into processrice_loading (processriceloading_id,processrice_id,linked_vouchertype_id,linked_salerice_articles_id,locationto_id,item_id,crop_id,brand_id,gp_no,vehicle,bags,bagweight,gross_weight,emptybag_weight,net_weight,seq_id) values (" & .Rows(.Rows.Count - 1).Cells("d_id").Value & "," & Val(SourceForm.Txt_Id.Text) & "," & Val(.Rows(.Rows.Count - 1).Cells("linked_salerice_vouchertype_id").Value) & "," & Val(.Rows(.Rows.Count - 1).Cells("linked_salerice_articles_id").Value) & "," & .Rows(.Rows.Count - 1).Cells("From Location #").Value & "," & .Rows(.Rows.Count - 1).Cells("item_id").Value & "," & .Rows(.Rows.Count - 1).Cells("crop_id").Value & "," & .Rows(.Rows.Count - 1).Cells("brand_id").Value & ",'" & MySqlHelper.EscapeString(CStr(.Rows(.Rows.Count - 1).Cells("G.P.No.").Value)) & "'" & ",'" & MySqlHelper.EscapeString(CStr(.Rows(.Rows.Count - 1).Cells("Vehicle").Value)) & "'" & "," & MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Bag").Value) & "," & MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Wt.(Kg.) /Bag").Value) & "," & MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Gross Wt. (Kg.)").Value) & "," & MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Bardana Wt. (Kg.)").Value) & "," & MyConvertToDecimal(.Rows(.Rows.Count - 1).Cells("Net Wt. (Kg.)").Value) & "," & .Rows.Count - 1 & ")")
                    End With
                Case "Edit " & SourceForm.Lbl_HeadingLoading.Text
                    With .Grd_Loading
                        ' Edit rewrites every cell of the current row, including the link,
                        ' location and item, from the form's fields.
                        .Rows(.CurrentCellAddress.Y).Cells("linked_salerice_vouchertype_id").Value = Cmb_LinkWith.SelectedValue
                        .Rows(.CurrentCellAddress.Y).Cells("Trans. Type").Value = Cmb_LinkWith.Text
                        .Rows(.CurrentCellAddress.Y).Cells("linked_salerice_articles_id").Value = SlcMultiCombo_LinkedWith.MyId
                        .Rows(.CurrentCellAddress.Y).Cells("Trans. # / Detail").Value = SlcMultiCombo_LinkedWith.MyText

                        .Rows(.CurrentCellAddress.Y).Cells("From Location #").Value = Txt_Location.Tag
                        .Rows(.CurrentCellAddress.Y).Cells("From Location").Value = Txt_Location.Text
                        .Rows(.CurrentCellAddress.Y).Cells("item_id").Value = Txt_Item.Tag
                        .Rows(.CurrentCellAddress.Y).Cells("Item Name").Value = Txt_Item.Text
                        .Rows(.CurrentCellAddress.Y).Cells("crop_id").Value = Txt_Crop.Tag
                        .Rows(.CurrentCellAddress.Y).Cells("Crop").Value = Txt_Crop.Text

                        .Rows(.CurrentCellAddress.Y).Cells("G.P.No.").Value = Txt_GP_No.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Vehicle").Value = Txt_Vehicle.Text

                        .Rows(.CurrentCellAddress.Y).Cells("Bag").Value = MyConvertToCurrency_X(CDec(Txt_Bags.Text), 2)
                        .Rows(.CurrentCellAddress.Y).Cells("Wt.(Kg.) /Bag").Value = MyConvertToCurrency_X(CDec(Txt_WeightPerBag.Text), 2)
                        .Rows(.CurrentCellAddress.Y).Cells("brand_id").Value = Txt_Brand.Tag
                        .Rows(.CurrentCellAddress.Y).Cells("Brand").Value = Txt_Brand.Text
                        .Rows(.CurrentCellAddress.Y).Cells("Gross Wt. (Kg.)").Value = MyConvertToCurrency_X(CDec(Txt_GrossWeight.Text), 2)
                        .Rows(.CurrentCellAddress.Y).Cells("Bardana Wt. (Kg.)").Value = MyConvertToCurrency_X(CDec(Txt_BardanaWeight.Text), 2)
                        .Rows(.CurrentCellAddress.Y).Cells("Net Wt. (Kg.)").Value = MyConvertToCurrency_X(CDec(Txt_NetWeight.Text), 2)
                        .Rows(.CurrentCellAddress.Y).Cells("Net Wt. (Mnd.)").Value = MyConvertToCurrency_X(CDec(Txt_NetWeightMnd.Text), 2)
                        .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                        ' The update is keyed on the row's d_id. It also rewrites seq_id with the
                        ' row's current index, so the stored order follows the grid position at
                        ' the time of editing.
                        ExecuteQuery("update processrice_loading set  linked_vouchertype_id=" & Val(.Rows(.CurrentCellAddress.Y).Cells("linked_salerice_vouchertype_id").Value) & ",linked_salerice_articles_id=" & Val(.Rows(.CurrentCellAddress.Y).Cells("linked_salerice_articles_id").Value) & ",locationto_id=" & .Rows(.CurrentCellAddress.Y).Cells("From Location #").Value & ",item_id=" & .Rows(.CurrentCellAddress.Y).Cells("item_id").Value & ",brand_id=" & .Rows(.CurrentCellAddress.Y).Cells("brand_id").Value & ",crop_id=" & .Rows(.CurrentCellAddress.Y).Cells("crop_id").Value & ",gp_no='" & MySqlHelper.EscapeString(CStr(.Rows(.CurrentCellAddress.Y).Cells("G.P.No.").Value)) & "'" & ",vehicle='" & MySqlHelper.EscapeString(CStr(.Rows(.CurrentCellAddress.Y).Cells("Vehicle").Value)) & "'" & ",bags=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Bag").Value) & ",bagweight=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Wt.(Kg.) /Bag").Value) & ",gross_weight=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Gross Wt. (Kg.)").Value) & ",emptybag_weight=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Bardana Wt. (Kg.)").Value) & ",net_weight=" & MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Net Wt. (Kg.)").Value) & ",seq_id=" & .CurrentCellAddress.Y & " where processriceloading_id=" & .Rows(.CurrentCellAddress.Y).Cells("d_id").Value)
                    End With

            End Select

            Me.Dispose()
        End With

    End Sub


    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub



    ''' <summary>
    ''' Only digits, the decimal point, the minus sign and backspace (character code 8) get through;
    ''' any other key press is marked handled and dropped.
    ''' </summary>
    Private Sub Txt_qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
            Txt_GrossWeight.KeyPress, Txt_Bags.KeyPress

        Dim AllowedChars As String = "0123456789.-"
        If Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        If AllowedChars.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub


    Private Sub Cmb_LinkWith_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LinkWith.SelectedValueChanged
    End Sub

    Private Sub SlcMultiCombo_LinkedWith_AfterSelectEvent() Handles SlcMultiCombo_LinkedWith.AfterSelectEvent
    End Sub

    ''' <summary>
    ''' Called each time the linked-line dropdown opens, so the list reflects balances as of that
    ''' moment.
    ''' </summary>
    Private Sub SlcMultiCombo_LinkedWith_Dropdown() Handles SlcMultiCombo_LinkedWith.Dropdown
        ' The fiscal year and company values are spliced into the SQL, so the method does nothing
        ' while either combo lacks a numeric value.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then Exit Sub
        ' Lists sale article lines of the selected voucher types for SourceForm's fiscal year,
        ' company and customer; a customer Id that Val cannot read becomes 0. A line's balance is
        ' its ordered gross minus the gross already linked to it in salerice_articles_d and in
        ' processrice_loading, matched on both article id and voucher type. For example, 10000
        ' ordered less 3000 and 2000 loaded leaves 5000, and only lines with a positive balance
        ' appear.
        Dim CmdLinkedWith As New MySqlCommand("SELECT Ordered.salerice_articles_id Id, concat(salerice_m.Display_Id,'/',location.customertype_name,'/',items.item_name,'/',brand.customertype_name) Detail ,format(Ordered.gross_weight-(select ifnull(sum(gross_weight),0) from salerice_articles_d Loaded where Ordered.salerice_articles_id =Loaded.linked_salerice_articles_id and salerice_m.vouchertype_id =Loaded.linked_vouchertype_id )-(select ifnull(sum(gross_weight),0) from processrice_loading Loaded where Ordered.salerice_articles_id =Loaded.linked_salerice_articles_id and salerice_m.vouchertype_id =Loaded.linked_vouchertype_id ) ,2) as `Bal. Weight`  FROM salerice_articles_d Ordered  inner join salerice_m on ordered.salerice_id=salerice_m.salerice_id  inner join items on ordered.item_id=items.item_id  inner join customer_type location on ordered.locationfrom_id=location.customertype_id inner join customer_type brand on ordered.brand_id=brand.customertype_id WHERE   salerice_m.vouchertype_Id in (" & Cmb_LinkWith.SelectedValue & ") " & " and salerice_m.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and salerice_m.company_id=" & SourceForm.Cmb_Company.SelectedValue & " and salerice_m.customer_id=" & Val(SourceForm.SlcMultiCombo_Customer.MyId) & " and Ordered.gross_weight" & "-(select ifnull(sum(gross_weight),0) from salerice_articles_d Loaded where Ordered.salerice_articles_id =Loaded.linked_salerice_articles_id and salerice_m.vouchertype_id =Loaded.linked_vouchertype_id ) " & "-(select ifnull(sum(gross_weight),0) from processrice_loading Loaded where Ordered.salerice_articles_id =Loaded.linked_salerice_articles_id and salerice_m.vouchertype_id =Loaded.linked_vouchertype_id ) " & ">0 " & "", conn)
        Dim DtLinkedWith As New DataTable
        Dim AdpLinkedWith As New MySqlDataAdapter
        AdpLinkedWith.SelectCommand = CmdLinkedWith
        AdpLinkedWith.Fill(DtLinkedWith)
        SlcMultiCombo_LinkedWith.Table = DtLinkedWith

        SlcMultiCombo_LinkedWith.DisplayMember = "id"

        ' ReDim Preserve grows the array by one slot per step, giving Id, Detail and Bal. Weight.
        ' These names match the query's column aliases.
        Dim Columnnames() As String = {}
        Dim Gheisa_ As Integer = 0
        ReDim Preserve Columnnames(Gheisa_) : Columnnames(Gheisa_) = "Id" : Gheisa_ += 1
        ReDim Preserve Columnnames(Gheisa_) : Columnnames(Gheisa_) = "Detail" : Gheisa_ += 1
        ReDim Preserve Columnnames(Gheisa_) : Columnnames(Gheisa_) = "Bal. Weight" : Gheisa_ += 1
        SlcMultiCombo_LinkedWith.ColumnsToDisplay = Columnnames
    End Sub

    ''' <summary>
    ''' Gross weight is bags times weight per bag, for example 100 × 50 = 5000. Writing gross then
    ''' fires TxtGrossWt_TextChanged, which updates the bardana and net figures.
    ''' </summary>
    Private Sub Txt_Bags_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            Txt_Bags.TextChanged, Txt_WeightPerBag.TextChanged
        Txt_GrossWeight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Bags.Text) * MyConvertToDecimal(Txt_WeightPerBag.Text), 2)
    End Sub

    ''' <summary>
    ''' Writing Txt_BardanaWeight.Text re-enters this handler, which computes the same figures again
    ''' from the same inputs.
    ''' </summary>
    Private Sub TxtGrossWt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            Txt_GrossWeight.TextChanged, Txt_BardanaWeight.TextChanged
        ' Bardana is the per-bag Tag times the bag count. For example, 0.2 × 100 = 20, so a gross
        ' of 5000 leaves a net of 4980.
        Txt_BardanaWeight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_BardanaWeight.Tag) * MyConvertToDecimal(Txt_Bags.Text), 2)
        Txt_NetWeight.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_GrossWeight.Text) - MyConvertToDecimal(Txt_BardanaWeight.Tag) * MyConvertToDecimal(Txt_Bags.Text), 2)
        ' Maunds are net kilograms divided by 40, as in both balance queries; for example, 4980 kg
        ' gives 124.5.
        Txt_NetWeightMnd.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_NetWeight.Text) / 40, 2)
    End Sub


#Region "Output"
    ''' <summary>
    ''' The stored procedure computes the output balances of this processing voucher into
    ''' tmp_stkriceoutputbalance. The select below then reads back only the current user's rows.
    ''' </summary>
    Private Sub Cmd_RefreshOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_RefreshOutput.Click
        Dim cmd = New MySqlCommand("proc_stkRiceOutputBal", conn)
        cmd.CommandType = CommandType.StoredProcedure
        ' Both parameters are sent as Int16, so the voucher id and user id must fit that range.
        Dim p_processrice_Id = cmd.Parameters.Add("v_processrice_Id", MySqlDbType.Int16)
        Dim p_user_id = cmd.Parameters.Add("v_user_id", MySqlDbType.Int16)
        p_processrice_Id.Value = Val(SourceForm.Txt_Id.Text)
        p_user_id.Value = CurrentUser_Id

        cmd.ExecuteNonQuery()

        ' Rows without a brand still appear because of the left join, and ifnull shows their brand
        ' as an empty string. format(...,2) returns text, so the grid's weight and bag cells hold
        ' formatted strings rather than numbers.
        Dim RiceBalance_ds As DataSet = MyDataSet("SELECT tmp_stkriceoutputbalance.Id, " & _
            "tmp_stkriceoutputbalance.location_id, " & _
            "locations.customertype_name Location, " & _
            "tmp_stkriceoutputbalance.article_id, " & _
            "items.item_name Item, " & _
            "tmp_stkriceoutputbalance.crop_id, " & _
            "crops.customertype_name Crop, " & _
            "tmp_stkriceoutputbalance.brand_id, " & _
            "ifnull(brands.customertype_name,'') Brand, " & _
            "format(tmp_stkriceoutputbalance.bag_packing,2) `Weight/Bag (Kg.)`, " & _
            "format(tmp_stkriceoutputbalance.bags_qty,2) `Bags`, " & _
            "format(tmp_stkriceoutputbalance.gross_wt,2) `Gross Wt. (Kg.)`, " & _
            "format(tmp_stkriceoutputbalance.emptybag_wt,2) `Bardana Wt. (Kg.)`, " & _
            "format(tmp_stkriceoutputbalance.net_wt,2) `Net Wt. (Kg.)`, " & _
            "format(tmp_stkriceoutputbalance.net_wt/40,2) `Net Wt. (Mnd.)` " & _
            "FROM (((tmp_stkriceoutputbalance " & _
            "INNER JOIN customer_type crops ON (tmp_stkriceoutputbalance.crop_id = crops.customertype_id)) " & _
            "INNER JOIN customer_type locations ON (tmp_stkriceoutputbalance.location_id = locations.customertype_id)) " & _
            "INNER JOIN items ON (tmp_stkriceoutputbalance.article_id = items.item_id)) " & _
            "LEFT OUTER JOIN customer_type brands ON (tmp_stkriceoutputbalance.brand_id = brands.customertype_id) " & _
            "where bags_qty>0 and user_id=" & CurrentUser_Id _
                    , "tmp_stkriceoutputbalance")


        ' Clearing DataSource and DataMember before rebinding makes the grid rebuild its columns
        ' from the new data set.
        Grd_Output.DataSource = Nothing
        Grd_Output.DataMember = Nothing
        Grd_Output.DataSource = RiceBalance_ds
        Grd_Output.DataMember = "tmp_stkriceoutputbalance"

        Grd_Output.RowHeadersVisible = False
        ' The id columns are hidden but kept, because the double-click handler matches and copies
        ' them.
        Grd_Output.Columns("Id").Visible = False
        Grd_Output.Columns("location_id").Visible = False
        Grd_Output.Columns("brand_id").Visible = False
        Grd_Output.Columns("article_id").Visible = False
        Grd_Output.Columns("crop_id").Visible = False

        'DataGridView Properties()
        Grd_Output.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Output.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Common.Set_GridColumnAutoSizeMode(Grd_Output)
    End Sub


    ''' <summary>
    ''' Copies the clicked output row into the form only if the stock grid holds a row for the same
    ''' location, item, brand, crop and weight per bag with at least as many bags.
    ''' </summary>
    Private Sub Grd_Output_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Output.DoubleClick
        With Grd_Output.Rows(Grd_Output.CurrentCellAddress.Y)
            For ctr_ As Integer = 0 To Grd_Stock.RowCount - 1
                ' Weight per bag is compared as formatted text, which works because both queries
                ' format it with two decimals.
                If .Cells("location_id").Value = Grd_Stock.Rows(ctr_).Cells("location_id").Value And _
                        .Cells("article_id").Value = Grd_Stock.Rows(ctr_).Cells("article_id").Value And _
                        .Cells("brand_id").Value = Grd_Stock.Rows(ctr_).Cells("brand_id").Value And _
                        .Cells("crop_id").Value = Grd_Stock.Rows(ctr_).Cells("crop_id").Value And _
                        .Cells("Weight/Bag (Kg.)").Value = Grd_Stock.Rows(ctr_).Cells("Weight/Bag (Kg.)").Value And _
                        MyConvertToDecimal(.Cells("Bags").Value) <= MyConvertToDecimal(Grd_Stock.Rows(ctr_).Cells("Bags").Value) Then
                    ' If several stock rows match, each match writes the same values from the same
                    ' output row.
                    Txt_Location.Tag = .Cells("location_id").Value
                    Txt_Location.Text = .Cells("Location").Value
                    Txt_Item.Tag = .Cells("article_id").Value
                    Txt_Item.Text = .Cells("Item").Value
                    Txt_Brand.Tag = .Cells("brand_id").Value
                    Txt_Brand.Text = .Cells("Brand").Value
                    Txt_Crop.Tag = .Cells("crop_id").Value
                    Txt_Crop.Text = .Cells("Crop").Value

                    Txt_Bags.Text = .Cells("Bags").Value
                    ' The output row's bags become the upper limit that Ok checks against.
                    Txt_Bags.Tag = .Cells("Bags").Value
                    Txt_WeightPerBag.Text = .Cells("Weight/Bag (Kg.)").Value
                    Txt_GrossWeight.Text = .Cells("Gross Wt. (Kg.)").Value
                    ' The per-bag bardana weight is the row's bardana divided by its bags; the
                    ' TextChanged handler then scales it by any new bag count.
                    Txt_BardanaWeight.Tag = MyConvertToDecimal(.Cells("Bardana Wt. (Kg.)").Value) / MyConvertToDecimal(.Cells("Bags").Value)
                    Txt_BardanaWeight.Text = .Cells("Bardana Wt. (Kg.)").Value
                    Txt_NetWeight.Text = .Cells("Net Wt. (Kg.)").Value
                    Txt_NetWeightMnd.Text = .Cells("Net Wt. (Mnd.)").Value
                End If

            Next

        End With

    End Sub
#End Region

#Region "Stock"
    ''' <summary>
    ''' The stored procedure builds the current user's stock balances into tmp_stkricebalance for
    ''' SourceForm's company and fiscal year.
    ''' </summary>
    Private Sub Cmd_RefreshStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_RefreshStock.Click
        Dim cmd = New MySqlCommand("proc_stkRiceBal", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim p_user_id = cmd.Parameters.Add("v_user_id", MySqlDbType.Int16)
        Dim p_company_Id = cmd.Parameters.Add("v_company_id", MySqlDbType.Int16)
        Dim p_fiscalyear_Id = cmd.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int16)
        Dim p_location_Id = cmd.Parameters.Add("v_location_id", MySqlDbType.Int16)
        Dim p_item_Id = cmd.Parameters.Add("v_item_id", MySqlDbType.Int16)
        Dim p_crop_Id = cmd.Parameters.Add("v_crop_id", MySqlDbType.Int16)
        Dim p_brand_Id = cmd.Parameters.Add("v_brand_id", MySqlDbType.Int16)

        p_user_id.Value = CurrentUser_Id
        ' Company and fiscal year come from SourceForm's combos and are sent as Int16 values.
        p_company_Id.Value = SourceForm.Cmb_Company.SelectedValue
        p_fiscalyear_Id.Value = SourceForm.Cmb_FiscalYear.SelectedValue
        p_location_Id.Value = 0
        p_item_Id.Value = 0
        p_crop_Id.Value = 0
        p_brand_Id.Value = 0

        cmd.ExecuteNonQuery()

        ' The column names match the output query, so the double-click handler can compare the two
        ' grids column by column. Unlike the output query, a missing brand here is not wrapped in
        ' ifnull.
        Dim RiceBalance_ds As DataSet = MyDataSet("SELECT tmp_stkricebalance.Id, " & _
            "tmp_stkricebalance.location_id, " & _
            "locations.customertype_name Location, " & _
            "tmp_stkricebalance.article_id, " & _
            "items.item_name Item, " & _
            "tmp_stkricebalance.crop_id, " & _
            "crops.customertype_name Crop, " & _
            "tmp_stkricebalance.brand_id, " & _
            "brands.customertype_name Brand, " & _
            "format(tmp_stkricebalance.bag_packing,2) `Weight/Bag (Kg.)`, " & _
            "format(tmp_stkricebalance.bags_qty,2) `Bags`, " & _
            "format(tmp_stkricebalance.gross_wt,2) `Gross Wt. (Kg.)`, " & _
            "format(tmp_stkricebalance.emptybag_wt,2) `Bardana Wt. (Kg.)`, " & _
            "format(tmp_stkricebalance.net_wt,2) `Net Wt. (Kg.)`, " & _
            "format(tmp_stkricebalance.net_wt/40,2) `Net Wt. (Mnd.)` " & _
            "FROM (((tmp_stkricebalance " & _
            "INNER JOIN customer_type crops ON (tmp_stkricebalance.crop_id = crops.customertype_id)) " & _
            "INNER JOIN customer_type locations ON (tmp_stkricebalance.location_id = locations.customertype_id)) " & _
            "INNER JOIN items ON (tmp_stkricebalance.article_id = items.item_id)) " & _
            "LEFT OUTER JOIN customer_type brands ON (tmp_stkricebalance.brand_id = brands.customertype_id) " & _
            "where bags_qty>0 and user_id=" & CurrentUser_Id _
                    , "tmp_stkricebalance")

        ' The grid is cleared and rebound the same way as the output grid, so repeated refreshes
        ' always rebuild its columns.
        Grd_Stock.DataSource = Nothing
        Grd_Stock.DataMember = Nothing
        Grd_Stock.DataSource = RiceBalance_ds
        Grd_Stock.DataMember = "tmp_stkricebalance"

        Grd_Stock.RowHeadersVisible = False
        Grd_Stock.Columns("Id").Visible = False
        Grd_Stock.Columns("location_id").Visible = False
        Grd_Stock.Columns("brand_id").Visible = False
        Grd_Stock.Columns("article_id").Visible = False
        Grd_Stock.Columns("crop_id").Visible = False

        'DataGridView Properties()
        Grd_Stock.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Stock.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Common.Set_GridColumnAutoSizeMode(Grd_Stock)
    End Sub
#End Region

End Class
