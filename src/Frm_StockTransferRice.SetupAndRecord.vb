' Loads, shows and edits rice stock-transfer records for one voucher type (the form's Tag) within
' a chosen company and fiscal year. On Shown the Open right is checked, the company and year
' combos are filled, Setup_VoucherType reads that company's settings from
' vouchertype_transferrice, and Tb_Refresh_Click loads every matching transfer into ds_contract.
' Fill_All then shows one record by filtering ds_contract's default view, so a refresh must have
' filled it first. SetRecordStatus switches between browse ("lock") and edit ("unlock"), and
' AddorEdit records which kind of edit was started. Each toolbar action checks its own right
' through HasRight.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_StockTransferRice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to "Add" or "Edit" when editing starts, and cleared by revert_contract.
    ''' </summary>
    Dim AddorEdit As String = ""
    ''' <summary>
    ''' Fill_All has a parameter with the same name, so inside that method this field is hidden.
    ''' </summary>
    Dim RowPosition As Long
    ''' <summary>
    ''' Command, adapter and dataset for the record list. Tb_Refresh_Click rebuilds the command and
    ''' refills the dataset each time it runs.
    ''' </summary>
    Dim sqlCmd_contract As New MySqlCommand
    Dim ds_contract As New DataSet
    Dim da_contract As New MySqlDataAdapter
    ''' <summary>
    ''' These settings come from the company's vouchertype_transferrice row in Setup_VoucherType.
    ''' Until that runs they keep their initial empty or zero values.
    ''' </summary>
    Dim ftpServer_address As String = ""
    Dim fileattachment_visible As Integer
    Dim Crop_VoucherTypeId, Brand_VoucherTypeId, Location_VoucherTypeId, PrintType_Id As Integer

    ''' <summary>
    ''' A right counts only when the query returns a nonzero right_id. Otherwise the message is
    ''' shown here, so callers just exit.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessType)
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        ' The form fills the MDI parent's display area, less 7 pixels on each side.
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_StockTransferRice_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If Not Me.Created Then Exit Sub
        ' Pending window messages are processed so the form paints before the database queries
        ' run.
        Application.DoEvents()
        If Not HasRight("Open") Then
            ' Without the Open right the form is disposed before anything is logged or loaded.
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' A bounded user is locked to their own year or company. Everyone else starts on the
        ' global default.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If
        ' This must come after both combos are filled, because Setup_VoucherType exits unless both
        ' hold numeric values.
        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)
        Blank_All()
        SetRecordStatus("lock")
        Dt_From.Value = Today
        ' End of today: midnight tomorrow less one second, e.g. 23:59:59 today.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
    End Sub

    Private Sub Setup_VoucherType()
        ' Company and year are pasted into the settings query text, so nothing is set up until
        ' both are numeric.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim dsSettings As DataSet = MyDataSet("select * from vouchertype_transferrice where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_transferrice")
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            ' Without the Setup right the Setup tab is removed. Otherwise it lists each column
            ' that DESCRIBE returns, paired with its value from the first settings row, or empty
            ' when there is no settings row.
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim dsFields As DataSet = MyDataSet("DESCRIBE  vouchertype_transferrice", "vouchertype_transferrice")
            For c As Integer = 0 To dsFields.Tables(0).Rows.Count - 1
                Dim Vl As String = ""
                If dsSettings.Tables(0).Rows.Count > 0 Then Vl = dsSettings.Tables(0).Rows(0).Item(dsFields.Tables(0).Rows(c)("Field"))
                Grd_Setup.Rows.Add(dsFields.Tables(0).Rows(c)("Field"), Vl)
            Next
            Call Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If
        ' Fill_All adds picture rows in this column order: a hidden pic id, a hidden stored file
        ' name, then the visible original name.
        With Grd_Pics
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Pics, "transferricepic_id", False, 0)
            CreateTextBoxCol(Grd_Pics, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Pics, "File Name(s)", True, 0)
        End With
        ' If there are several settings rows the last one wins. If there are none, every field
        ' keeps its previous value.
        For i = 0 To dsSettings.Tables(0).Rows.Count - 1
            With dsSettings.Tables(0).Rows(i)
                fileattachment_visible = .Item("fileattachment_visible")
                ftpServer_address = .Item("ftpServer_address")
                Article_VoucherTypeId = .Item("Article_VoucherTypeId")
                PackingMaterial_VoucherTypeId = .Item("PackingMaterial_VoucherTypeId")
                Crop_VoucherTypeId = .Item("Crop_VoucherTypeId")
                Brand_VoucherTypeId = .Item("Brand_VoucherTypeId")
                Location_VoucherTypeId = .Item("Location_VoucherTypeId")
                PrintType_Id = .Item("PrintType_Id")
            End With
        Next
        ' The text ends with "vouchertype_id=", and each list call appends its own voucher type
        ' id.
        Dim ListWhere As String = " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id="
        FillComboBox(Cmb_Crop, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", ListWhere & Crop_VoucherTypeId, "")
        FillComboBox(Cmb_Brand, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", ListWhere & Brand_VoucherTypeId, "")
        FillComboBox(Cmb_LocationFrom, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", ListWhere & Location_VoucherTypeId, "")
        FillComboBox(Cmb_LocationTo, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", ListWhere & Location_VoucherTypeId, "")
        FillComboBox(Cmb_LocationFromFind, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", ListWhere & Location_VoucherTypeId, "-ALL-")
        FillComboBox(Cmb_LocationToFind, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", ListWhere & Location_VoucherTypeId, "-ALL-")
        ' The find lists start on their last item. On an empty list this is -1, which leaves
        ' nothing selected.
        Cmb_LocationFromFind.SelectedIndex = Cmb_LocationFromFind.Items.Count - 1
        Cmb_LocationToFind.SelectedIndex = Cmb_LocationToFind.Items.Count - 1
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb_Close.Click
        ' When this is one of only two open forms, the 230-pixel padding and the side panel are
        ' restored before this form closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowMenu.Click
        Dim p As New Padding
        ' A padding of 230 leaves room for the side panel, and 0 lets forms use the full width.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            p.Left = 0
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = False
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
    End Sub

    Public Sub Blank_All()
        ' If company or year is not numeric, the old values stay on screen.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_Main.Value = Today
        SlcMultiCombo_Article.MyId = "" : SlcMultiCombo_Article.MyText = ""
        SlcMultiCombo_BagType.MyId = "" : SlcMultiCombo_BagType.MyText = ""
        Cmb_Crop.SelectedIndex = -1
        Cmb_Brand.SelectedIndex = -1
        Cmb_LocationFrom.SelectedIndex = -1
        Cmb_LocationTo.SelectedIndex = -1
        ' Each of these assignments fires the weight TextChanged handlers, which recompute gross
        ' and net. The later explicit zeros make every box end up at "0".
        Txt_Bags.Text = "0"
        Txt_BagPacking.Text = "0"
        Txt_GrossWeight.Text = "0"
        Txt_BardanaWeight.Text = "0"
        Txt_NetWeight.Text = "0"
        Grd_Pics.RowCount = 0
    End Sub

    Private Sub Fill_All(ByVal Transfer_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not HasRight("Search") Then Exit Sub
        ' Transfer_Id takes precedence over Display_Id. When both are 0 the filter is cleared, so
        ' RowPosition indexes the whole list. For example, Fill_All(0, 0, 15) shows the first row
        ' whose display_id is 15.
        If Transfer_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "transferrice_Id=" & Transfer_Id
        ElseIf Display_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "display_id='" & Display_Id & "'"
        Else
            ds_contract.Tables(0).DefaultView.RowFilter = ""
        End If
        ' A filter that matches no row, or a position outside the filtered view, blanks the form
        ' instead of reading a row.
        If ds_contract.Tables(0).DefaultView.Count = 0 Or RowPosition < 0 Or RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        With ds_contract.Tables(0).DefaultView(RowPosition)
            Txt_Id.Text = .Item("transferrice_Id")
            Txt_DisplayId.Text = .Item("display_id")
            Dt_Main.Value = .Item("dated")
            SlcMultiCombo_Article.MyId = .Item("article_id")
            SlcMultiCombo_Article.MyText = .Item("Article")
            SlcMultiCombo_BagType.MyId = .Item("emptybag_articleid")
            SlcMultiCombo_BagType.MyText = .Item("BagType")
            ShowComboText(Cmb_Crop, .Item("crop_id"))
            ShowComboText(Cmb_Brand, .Item("brand_id"))
            ShowComboText(Cmb_LocationFrom, .Item("locationfrom_id"))
            ShowComboText(Cmb_LocationTo, .Item("locationto_id"))
            ' Setting bags and packing recomputes gross, and setting the bag weight recomputes
            ' net. The stored gross_wt and net_wt are assigned after those, so the saved figures
            ' are what stays on screen.
            Txt_Bags.Text = .Item("bags_qty")
            Txt_BagPacking.Text = .Item("Bag_Packing")
            Txt_GrossWeight.Text = .Item("gross_wt")
            Txt_BardanaWeight.Text = .Item("emptybag_wt")
            Txt_NetWeight.Text = .Item("net_wt")
        End With
        Grd_Pics.RowCount = 0
        ' Pictures are looked up by the id just shown. They are listed in id order, and the grid
        ' is cleared first so earlier rows do not remain.
        Dim pics As DataSet = MyDataSet("select * from transferrice_pic where transferrice_id=" & MyConvertToDecimal(Txt_Id.Text) & " order by transferricepic_id", "transferrice_pic")
        For i = 0 To pics.Tables(0).Rows.Count - 1
            Grd_Pics.Rows.Add(pics.Tables(0).Rows(i).Item("transferricepic_id"), pics.Tables(0).Rows(i).Item("pic_filename"), pics.Tables(0).Rows(i).Item("original_filename"))
        Next
        SetRecordStatus("lock")
    End Sub

    Private Sub SetRecordStatus(ByVal Status As String)
        Dim Editable As Boolean
        ' Any status other than "lock" or "unlock" leaves the form unchanged.
        Select Case Status
            Case "lock" : Editable = False
            Case "unlock" : Editable = True
            Case Else : Exit Sub
        End Select
        ' The ids and the computed gross and net weights stay locked in both modes. Only bags,
        ' packing and bag weight can be typed into.
        LockTextbox(Txt_Id)
        LockTextbox(Txt_DisplayId)
        LockTextbox(Txt_GrossWeight)
        LockTextbox(Txt_NetWeight)
        Dt_Main.Enabled = Editable
        SlcMultiCombo_Article.Enabled = Editable
        SlcMultiCombo_BagType.Enabled = Editable
        For Each Cmb As ComboBox In {Cmb_Crop, Cmb_Brand, Cmb_LocationFrom, Cmb_LocationTo}
            Cmb.Enabled = Editable
        Next
        For Each Box As TextBox In {Txt_Bags, Txt_BagPacking, Txt_BardanaWeight}
            If Editable Then UnLockTextbox(Box) Else LockTextbox(Box)
        Next
        ' Attachments appear only in browse mode, for a saved record (id above 0), and only when
        ' the settings enable them.
        Panel_Pics.Visible = Not Editable And MyConvertToDecimal(Txt_Id.Text) > 0 And fileattachment_visible = 1
        Tb_Add.Visible = Not Editable : Tb_Delete.Visible = Not Editable : Tb_Edit.Visible = Not Editable : Tb_find.Visible = Not Editable : Tb_Print.Visible = Not Editable
        Tb_Revert.Visible = Editable : Tb_Save.Visible = Editable
        Tb_Navigation.Visible = Not Editable
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        ' LEFT JOINs keep transfers whose article or bag item is missing, with an empty name for
        ' it. Rows are ordered by transfer id, so position 0 is the lowest id.
        sqlCmd_contract = New MySqlCommand("SELECT transferrice.*, ifnull(articles.item_name,'') as Article, ifnull(bags.item_name,'') as BagType FROM transferrice LEFT JOIN items articles ON articles.item_id = transferrice.article_id LEFT JOIN items bags ON bags.item_id = transferrice.emptybag_articleid " &
                                           "WHERE transferrice.vouchertype_id=@vouchertype_id and transferrice.fiscalyear_id=@fiscalyear_id and transferrice.company_id=@company_id order by transferrice.transferrice_Id", conn)
        sqlCmd_contract.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_contract.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_contract.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_contract.SelectCommand = sqlCmd_contract
        ' Reset drops the old table, together with its row filter, before the fresh rows are
        ' filled.
        ds_contract.Reset()
        da_contract.Fill(ds_contract, "transferrice")
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        ' The right is checked before the selection, so a user without it gets the message even
        ' with empty combos.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        Blank_All()
        SetRecordStatus("unlock")
        ' transferrice_Id is numbered across the whole table, while display_id is numbered
        ' separately for each fiscal year, company and voucher type.
        Txt_Id.Text = NextAvailableID("transferrice", "transferrice_Id", "")
        Txt_DisplayId.Text = NextAvailableID("transferrice", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        AddorEdit = "Add"
        Dt_Main.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        ' Editing needs a record on screen. A blanked form has an empty id.
        If Txt_Id.Text = "" Then Exit Sub
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "DORNEMEX Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim cmd As New MySqlCommand("delete from transferrice where transferrice_Id=@id", conn)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
        cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        MessageBox.Show("Deleted successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The list is reloaded before showing a record so the deleted row is gone. If RowPosition
        ' is past the new end, Fill_All blanks the form.
        Tb_Refresh_Click(Me, e)
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub revert_contract()
        ' After a reload the record with the current id is shown again. After an abandoned Add
        ' that id is not in the list, so the filter matches nothing and the form is blanked.
        Tb_Refresh_Click(Me, Nothing)
        AddorEdit = ""
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        ' Locking again covers the cases where Fill_All exits early, such as no Search right or no
        ' numeric company or year.
        SetRecordStatus("lock")
    End Sub

    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Print.Click
        If Not HasRight("Print") Then Exit Sub
        ' A blank form has id 0, so nothing is printed.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_StockTransferRice
        ' The report's selection formula limits it to this one transfer id.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{transferrice.transferrice_Id} = " & MyConvertToDecimal(Txt_Id.Text)
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
End Class
