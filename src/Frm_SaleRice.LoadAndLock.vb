' Loads and shows rice sale records for one voucher type, fiscal year and company, and switches
' the form between a locked viewing state and an editable state. Tb_Refresh_Click must run first:
' it fills ds_contract with the sale headers, and Fill_All filters and indexes that set. Fill_All
' checks the user's Search right, then fills the header, pictures, extra services and article
' lines from the database, and ends with SetRecordStatus("lock"). Blank_All clears the same
' controls when no record can be shown. The close and menu handlers adjust the padding and side
' panel of mdiMain so that the open forms stay laid out together.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleRice
    Inherits Form
#Region "Form Event"

    Private Sub tb_Close_Click(sender As System.Object, e As System.EventArgs) Handles tb_Close.Click
        ' When exactly two forms are open, only one will remain after this one closes, so the side
        ' panel and its 230-pixel left padding are restored first. The close is then logged under
        ' the form's Tag as a voucher type number.
        If My.Application.OpenForms.Count = 2 Then
            Dim pad As New Padding
            pad.Left = 230
            mdiMain.Padding = pad
            mdiMain.Panel1.Visible = True
        End If
        Log(CInt(Me.Tag), "CLOSE", "")
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' The visibility of TableLayoutPanel1 decides the direction of the toggle, while Panel1
        ' and the padding are what change. The caption of every form's button is updated so all of
        ' them show the same next action.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            'Show
            Dim pad As New Padding
            pad.Left = 230
            mdiMain.Padding = pad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            'Hide
            Dim pad As New Padding
            pad.Left = 0
            mdiMain.Padding = pad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only the direct child controls of each form are searched, so a button nested inside a panel
    ''' is not found. After a rename, each matching form is either cascaded or stretched to fill
    ''' mdiMain's display area.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim Frm As Form
        For Each Frm In My.Application.OpenForms
            ' The compare is upper-cased, so mdiMain is skipped whatever the case of its name.
            If UCase(Frm.Name) = "MDIMAIN" Then Continue For
            Dim ctrl As Control
            For Each ctrl In Frm.Controls
                If ctrl.Name = ControlName Then
                    ctrl.Text = NewText
                    If Common.AutoCascadeWindow = 1 Then
                        ' The cascade is repeated once for each form that holds a matching
                        ' control.
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        Frm.Left = 0
                        Frm.Top = 0
                        ' Leaves a 7-pixel margin: a display area of 1000 by 700 gives a form of
                        ' 993 by 693 at the top-left corner.
                        Frm.Width = mdiMain.DisplayRectangle.Width - 7
                        Frm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    ' Stops at the first control with that name, so each form is resized at most
                    ' once.
                    Exit For
                End If
            Next
        Next
    End Sub
#End Region

#Region "Fill Form Data"
    Public Sub Blank_All()
        ' Without a numeric company and fiscal year no record context exists, so nothing is
        ' cleared.
        If Not (IsNumeric(Cmb_Company.SelectedValue) And IsNumeric(Cmb_FiscalYear.SelectedValue)) Then Exit Sub
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""

        Dt_Main.Value = Today
        SlcMultiCombo_Customer.MyId = ""
        SlcMultiCombo_Customer.MyText = ""
        Txt_Bags.Text = 0
        Txt_BardanaWt.Text = 0
        Txt_GrossWt.Text = 0
        Txt_NetWt.Text = 0
        Txt_NetWt_Mnd.Text = 0
        Txt_Brokery.Text = 0
        Cmb_FreightAddLess.SelectedIndex = 0
        Txt_FreightAmount.Text = 0

        '6-XtraPanel Additional Detail
        Grd_Extra.RowCount = 0
        Grd_Items.RowCount = 0
        Grd_PartyHistory.RowCount = 0
        Grd_Pics.RowCount = 0

    End Sub

    Private Sub Fill_All(ByVal Contract_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        ' Same guard as Blank_All; nothing is loaded until a company and a fiscal year are chosen.
        If Not (IsNumeric(Cmb_Company.SelectedValue) And IsNumeric(Cmb_FiscalYear.SelectedValue)) Then Exit Sub
        'Adv Param sms 
        Dim rightsCmd As MySqlCommand
        rightsCmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        rightsCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        rightsCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When the user has no matching rights row, the scalar result is Nothing, which converts
        ' to 0, so a missing row is refused the same way as a zero right_id.
        Dim RetVal As Integer = rightsCmd.ExecuteScalar
        If RetVal = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'End ADV Params check

        If Contract_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "salerice_Id=" & Contract_Id
        ElseIf Display_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_contract.Tables(0).DefaultView.RowFilter = ""
        End If

        If ds_contract.Tables(0).DefaultView.Count = 0 Then
            Blank_All()
            Exit Sub
        End If

        ' RowPosition is a position in the filtered view, not an id. With a Display_Id filter that
        ' matches one sale, only 0 is valid; -1 or 1 blanks the form.
        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        End If

        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        ' Both toolbars are flipped here and flipped back once the header fields are filled, so
        ' their visible state after loading matches the state before.
        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)
        Tb_Main.Visible = Not (Tb_Main.Visible)


        '1- First Fill Main Data
        Dim sqlCmd As New MySqlCommand
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        ' The LEFT JOIN still returns the sale when its customer is missing, with an empty
        ' customer name, and row 0 is read below.
        sqlCmd = New MySqlCommand("SELECT salerice_m.*, IFNULL(customers.customer_name,'') AS customer_name FROM salerice_m LEFT OUTER JOIN customers ON (salerice_m.customer_id = customers.customer_id) WHERE salerice_m.salerice_Id =@salerice_Id", conn)
        sqlCmd.Parameters.AddWithValue("@salerice_Id", ds_contract.Tables(0).DefaultView(RowPosition).Item("salerice_Id"))
        da.SelectCommand = sqlCmd
        ds.Reset()
        da.Fill(ds, "salerice_m")
        Txt_Id.Text = ds.Tables(0).DefaultView(0).Item("salerice_Id")
        ' The owner of the record is kept in RecordOwner_UserId for use elsewhere in the class.
        RecordOwner_UserId = ds.Tables(0).DefaultView(0).Item("Owner_Id")
        Txt_DisplayId.Text = ds.Tables(0).DefaultView(0).Item("display_id")

        Dt_Main.Value = ds.Tables(0).DefaultView(0).Item("dated")

        SlcMultiCombo_Customer.MyId = ds.Tables(0).DefaultView(0).Item("customer_id")
        SlcMultiCombo_Customer.MyText = ds.Tables(0).DefaultView(0).Item("customer_name")

        Txt_Brokery.Text = Common.MyConvertToCurrency_X(ds.Tables(0).DefaultView(0).Item("brokery"), 0)
        ' The stored freight_addless value is used directly as the combo box index, so it must lie
        ' within the combo's item range.
        Cmb_FreightAddLess.SelectedIndex = ds.Tables(0).DefaultView(0).Item("freight_addless")
        Txt_FreightAmount.Text = Common.MyConvertToCurrency_X(ds.Tables(0).DefaultView(0).Item("freight"), 0)

        '-----------------------------------------------
        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)
        Tb_Main.Visible = Not (Tb_Main.Visible)
        '2-Fill Party Balance

        '3-PartyHistory of Selected Item
        Lbl_PartyBalance.Text = 0
        Grd_PartyHistory.RowCount = 0

        '4-10- Fill Detail Grid
        '4- Fill Pics List
        Grd_Pics.RowCount = 0
        Dim ds_pics As DataSet = MyDataSet("SELECT * from salerice_pic  WHERE salerice_id = " & ds_contract.Tables(0).DefaultView(RowPosition).Item("salerice_id") & " ORDER BY salericepic_id", "salerice_pic")
        For roww As Integer = 0 To ds_pics.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds_pics.Tables(0).Rows(roww)
            ' Values are added by position, so the first three columns of Grd_Pics must be the
            ' picture id, the stored file name and the original file name, in that order.
            Grd_Pics.Rows.Add(dr("salericepic_id"), dr("pic_filename"), dr("original_filename"))
            dr = Nothing
        Next
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        '4- Fill Extra Services
        Grd_Extra.RowCount = 0
        Dim ds_Contractservices As DataSet = MyDataSet("SELECT * from salerice_services_d  WHERE salerice_id = " & ds_contract.Tables(0).DefaultView(RowPosition).Item("salerice_id") & " ORDER BY salerice_services_d.seq_id", "salerice_services_d")
        With Grd_Extra
            For roww As Integer = 0 To ds_Contractservices.Tables(0).Rows.Count - 1
                Dim dgvr As New DataGridViewRow
                ' CreateCells gives the row the grid's column layout, so each value below is
                ' placed by column name and does not depend on column order.
                dgvr.CreateCells(Grd_Extra)
                dgvr.Cells(.Columns("d_id").Index).Value = ds_Contractservices.Tables(0).Rows(roww).Item("salerice_services_id")
                dgvr.Cells(.Columns("Extra Services").Index).Value = ds_Contractservices.Tables(0).Rows(roww).Item("service_detail")
                dgvr.Cells(.Columns("Amount").Index).Value = Common.MyConvertToCurrency_X(ds_Contractservices.Tables(0).Rows(roww).Item("net_Amount"), 2)
                dgvr.Cells(.Columns("seq_id").Index).Value = ds_Contractservices.Tables(0).Rows(roww).Item("seq_id")
                ' Rows read from the database are marked Original, which separates them from rows
                ' added or changed later in the grid.
                dgvr.Cells(.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Original
                Grd_Extra.Rows.Add(dgvr)
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        For xcol As Integer = 0 To Grd_Extra.ColumnCount - 1
            Grd_Extra.Columns(xcol).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_Extra.Columns(xcol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next
        ' Sorting is turned off so the rows keep the seq_id order that the query returned.
        For Each xcol As DataGridViewColumn In Grd_Extra.Columns
            xcol.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        '4.2- Fill Inception
        Grd_Items.RowCount = 0
        ' Items are joined with INNER JOIN, so an article line whose item_id has no items row is
        ' not shown. Location, brand and crop all come from customer_type and may be empty.
        Dim ds_Inception As DataSet = MyDataSet("SELECT salerice_articles_d.*, location.customertype_name location_name, items.item_name, brand.customertype_name brand_name, crop.customertype_name crop_name  FROM salerice_articles_d " _
                               & " INNER JOIN items ON salerice_articles_d.item_id = items.item_id " _
                               & " LEFT OUTER JOIN customer_type location ON salerice_articles_d.locationfrom_id = location.customertype_id " _
                               & " LEFT OUTER JOIN customer_type brand ON salerice_articles_d.brand_id = brand.customertype_id " _
                               & " LEFT OUTER JOIN customer_type crop ON salerice_articles_d.crop_id = crop.customertype_id " _
                               & " WHERE salerice_id = " & ds_contract.Tables(0).DefaultView(RowPosition).Item("salerice_id") & " ORDER BY salerice_articles_d.seq_id", "salerice_articles_d")
        With Grd_Items
            For roww As Integer = 0 To ds_Inception.Tables(0).Rows.Count - 1
                Dim dgvr As New DataGridViewRow
                dgvr.CreateCells(Grd_Items)
                dgvr.Cells(.Columns("d_id").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("salerice_articles_id")

                dgvr.Cells(.Columns("linked_salerice_articles_id").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("linked_salerice_articles_id")
                ' A separate query runs for each article line to find the sale voucher that holds
                ' the linked article. When it returns no row, the linked voucher type, Trans. Type
                ' and Trans. # / Detail cells stay empty.
                Dim ds_linked_details As DataSet = MyDataSet("SELECT salerice_articles_d.salerice_articles_id, salerice_m.vouchertype_id, vouchertype.vouchertype_name, salerice_m.display_id  FROM (salerice_m INNER JOIN vouchertype ON (salerice_m.vouchertype_id = vouchertype.vouchertype_id))  INNER JOIN salerice_articles_d ON (salerice_m.salerice_Id = salerice_articles_d.salerice_id) where  salerice_articles_id=" & ds_Inception.Tables(0).Rows(roww).Item("linked_salerice_articles_id"), "salerice_articles_d")
                If ds_linked_details.Tables(0).Rows.Count > 0 Then
                    dgvr.Cells(.Columns("linked_salerice_vouchertype_id").Index).Value = ds_linked_details.Tables(0).Rows(0).Item("vouchertype_id")
                    dgvr.Cells(.Columns("Trans. Type").Index).Value = ds_linked_details.Tables(0).Rows(0).Item("vouchertype_name")
                    dgvr.Cells(.Columns("Trans. # / Detail").Index).Value = ds_linked_details.Tables(0).Rows(0).Item("display_id")

                End If

                dgvr.Cells(.Columns("G.P.No.").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("gp_no")
                dgvr.Cells(.Columns("Vehicle").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("vehicle")
                dgvr.Cells(.Columns("From Location #").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("locationfrom_id")
                dgvr.Cells(.Columns("From Location").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("location_name")

                dgvr.Cells(.Columns("item_id").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("item_id")
                dgvr.Cells(.Columns("Article Name").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("item_name")

                dgvr.Cells(.Columns("crop_id").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("crop_id")
                dgvr.Cells(.Columns("Crop").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("crop_name")

                dgvr.Cells(.Columns("brand_id").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("brand_id")
                dgvr.Cells(.Columns("Brand").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("brand_name")

                dgvr.Cells(.Columns("Bags").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("bags")
                dgvr.Cells(.Columns("Wt.(Kg.) /Bag").Index).Value = Common.MyConvertToCurrency_X(ds_Inception.Tables(0).Rows(roww).Item("bagweight"), 2)
                dgvr.Cells(.Columns("Gross Wt. (Kg.)").Index).Value = Common.MyConvertToCurrency_X(ds_Inception.Tables(0).Rows(roww).Item("gross_weight"), 2)
                dgvr.Cells(.Columns("Bardana Wt. (Kg.)").Index).Value = Common.MyConvertToCurrency_X(ds_Inception.Tables(0).Rows(roww).Item("emptybag_weight"), 2)
                dgvr.Cells(.Columns("Net Weight (Kg.)").Index).Value = Common.MyConvertToCurrency_X(ds_Inception.Tables(0).Rows(roww).Item("net_weight"), 2)
                ' The Mnd column is the net weight in kilograms divided by 40: 2000 kg is shown as
                ' 50.00.
                dgvr.Cells(.Columns("Net Weight (Mnd.)").Index).Value = Common.MyConvertToCurrency_X(ds_Inception.Tables(0).Rows(roww).Item("net_weight") / 40, 2)
                dgvr.Cells(.Columns("Rate/Mnd").Index).Value = Common.MyConvertToCurrency_X(ds_Inception.Tables(0).Rows(roww).Item("article_rate"), 2)
                dgvr.Cells(.Columns("Net Amount").Index).Value = Common.MyConvertToCurrency_X(ds_Inception.Tables(0).Rows(roww).Item("net_Amount"), 2)

                dgvr.Cells(.Columns("seq_id").Index).Value = ds_Inception.Tables(0).Rows(roww).Item("seq_id")
                dgvr.Cells(.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Original
                Grd_Items.Rows.Add(dgvr)
            Next
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        For xcol As Integer = 0 To Grd_Items.ColumnCount - 1
            Grd_Items.Columns(xcol).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Grd_Items.Columns(xcol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Next
        For Each xcol As DataGridViewColumn In Grd_Items.Columns
            xcol.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Totals are recalculated from the grids just filled, and only then is the record locked
        ' for viewing.
        Update_Net()

        SetRecordStatus("lock")
    End Sub
    ''' <summary>
    ''' Only "lock" and "unlock" have an effect; any other value leaves the form unchanged.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"
                LockTextbox(Txt_Id)
                LockTextbox(Txt_DisplayId)

                LockTextbox(Txt_Brokery)
                LockTextbox(Txt_FreightAmount)
                Cmb_FreightAddLess.Enabled = False
                ' Pictures are offered only for a saved record with a positive id, and only when
                ' fileattachment_visible is 1.
                If IsNumeric(Txt_Id.Text) And Val(Txt_Id.Text) > 0 And fileattachment_visible = 1 Then
                    Panel_Pics.Visible = True
                Else
                    Panel_Pics.Visible = False
                End If
                '--------------Ribbon Tab for Edit-----------------
                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_Print.Visible = True
                Tb_Navigation.Visible = True

                '6-XtraPanel Additional Detail
                Tb_Add_Extra.Visible = True
                Tb_Delete_Extra.Visible = True
                Tb_Edit_Extra.Visible = True

                Tb_Add_Items.Visible = True
                Tb_Delete_Items.Visible = True
                ' Editing article lines is offered only to roles 1 and 3; the other line buttons
                ' show for every role.
                If Role_Id = 1 Or Role_Id = 3 Then
                    Tb_Edit_Items.Visible = True
                Else
                    Tb_Edit_Items.Visible = False
                End If

                '------------------------------------------------
                Dim pnlRO As New iGreen.Controls.uControls.uLabelX.uLabelX
                pnlRO.Parent = Tlp_1.Parent
                pnlRO.Size = Tlp_1.Size
                pnlRO.Top = Tlp_1.Top
                pnlRO.Left = Tlp_1.Left
                pnlRO.Text = ""
                pnlRO.Name = "ROPanel"
                pnlRO.BringToFront()
                ' LockTLP changes only TabStop, so in the locked state Tab skips the panel's
                ' fields.
                LockTLP(Tlp_1, False)
                LockTLP(Tlp_Totals, False)
                Flp_Detail.Visible = True
                Tab_mainEntry.Focus()
            Case "unlock"
                ' The overlays are removed before the fields are made tabbable again and the save
                ' and revert buttons are shown.
                dispose_ROPanel()
                LockTLP(Tlp_1, True)
                LockTLP(Tlp_Totals, True)
                LockTextbox(Txt_Id)
                LockTextbox(Txt_DisplayId)
                UnLockTextbox(Txt_Brokery)
                UnLockTextbox(Txt_FreightAmount)
                Cmb_FreightAddLess.Enabled = True
                Panel_Pics.Visible = False
                '--------------Ribbon Tab for Edit-----------------
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_Navigation.Visible = False


                '6-XtraPanel Additional Detail
                Tb_Add_Extra.Visible = False
                Tb_Delete_Extra.Visible = False
                Tb_Edit_Extra.Visible = False


                Tb_Add_Items.Visible = False
                Tb_Delete_Items.Visible = False
                Tb_Edit_Items.Visible = False

                '------------------------------------------------

                Flp_Detail.Visible = False

        End Select


    End Sub
    Private Sub LockTLP(ByVal TlpControl As TableLayoutPanel, ByVal TrueFalse As Boolean)
        For Each ctrl As Control In TlpControl.Controls
            ctrl.TabStop = TrueFalse
        Next
    End Sub
    ''' <summary>
    ''' Disposing a control removes it from the collection being enumerated, so the loop exits after
    ''' each removal and the method calls itself to scan again. Two ROPanel labels lead to three
    ''' calls, the last finding none. Only the direct child controls of Tab_mainEntry are searched.
    ''' </summary>
    Private Sub dispose_ROPanel()
        For Each ctrl As Control In Tab_mainEntry.Controls
            If InStr(ctrl.Name, "ROPanel") > 0 Then
                ctrl.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub

#End Region

#Region "Navigation script"

    Private Sub Tb_Refresh_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Refresh.Click
        If Not (IsNumeric(Cmb_FiscalYear.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue)) Then Exit Sub
        Move_First.Visible = True
        Move_Last.Visible = True
        Move_Next.Visible = True
        Move_Previous.Visible = True

        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)

        ' The list is sorted by display_id ascending, which sets the order of RowPosition in
        ' Fill_All when no filter is used.
        sqlCmd_contract = New MySqlCommand("SELECT salerice_m.* " _
                                  & " FROM salerice_m" _
                                  & " WHERE salerice_m.vouchertype_id = @vouchertype_id" _
                                  & " and salerice_m.fiscalyear_id=@fiscalyear_id" _
                                  & " and salerice_m.company_id=@company_id" _
                                  & " order by salerice_m.display_id ASC", conn)
        sqlCmd_contract.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_contract.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_contract.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)

        da_contract.SelectCommand = sqlCmd_contract
        ' Reset drops the previous tables, so the new salerice_m result is Tables(0), as Fill_All
        ' expects.
        ds_contract.Reset()
        da_contract.Fill(ds_contract, "salerice_m")

        Tb_Navigation.Visible = Not (Tb_Navigation.Visible)

    End Sub

    Private Sub Tb_Add_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Add.Click
        ' Adding a record is handled entirely by Add_contract.
        Add_contract()
    End Sub
#End Region



End Class
