' Runs the rice purchase entry screen: it browses, adds, edits, saves, deletes, finds and prints
' purchase records, and attaches pictures stored on an FTP server. Tb_Refresh_Click loads every
' purchase of the chosen company and fiscal year into ds_contract, and Fill_All shows one row of
' that set through a DefaultView filter, so a refresh must come before any browsing. The
' column-to-control lists below drive loading, locking and saving alike. Edit mode is tracked by
' AddorEdit and by which toolbar buttons SetRecordStatus shows, and Tb_Save_Click reads AddorEdit
' to choose between insert and update.
Imports MySql.Data.MySqlClient
Imports System.Net

Partial Public Class Frm_PurchaseRice
    Inherits System.Windows.Forms.Form

    ' The purchase's columns and the controls that hold them.
    Private ReadOnly Property TextFields As Object()()
        Get
            ' Each entry pairs a column name (index 0) with its control (index 1); Fill_All,
            ' SetRecordStatus and Tb_Save_Click all walk these lists, so a column added here is
            ' loaded, locked and saved without further changes.
            Return New Object()() {New Object() {"gp_no", Txt_GpNo}, New Object() {"vehicle_no", Txt_VehicleNo}, New Object() {"blt_no", Txt_BltNo}, New Object() {"remarks", Txt_Remarks}}
        End Get
    End Property
    Private ReadOnly Property NumberFields As Object()()
        Get
            ' Order matters on load: setting gross weight, bags, bag weight, article rate or bag
            ' rate fires Update_Weights, which rewrites the six derived boxes. Only values
            ' assigned after the last such trigger (bag_amount and net_amount, after bag_rate)
            ' keep the stored figures; the others end up showing recomputed ones.
            Return New Object()() {New Object() {"freight_amount", Txt_FreightAmount}, New Object() {"commission_amount", Txt_CommissionAmount}, New Object() {"labour_amount", Txt_LabourAmount}, New Object() {"unloading_amount", Txt_UnloadingAmount}, New Object() {"otherservices_amount", Txt_OtherServicesAmount}, New Object() {"bags", Txt_Bags}, New Object() {"bag_packing", Txt_BagPacking}, New Object() {"gross_weight", Txt_GrossWeight}, New Object() {"bag_weight", Txt_BagWeight}, New Object() {"net_weight", Txt_NetWeightKg}, New Object() {"net_weight_mnd", Txt_NetWeightMnd}, New Object() {"article_rate", Txt_ArticleRate}, New Object() {"article_amount", Txt_ArticleAmount}, New Object() {"bag_rate", Txt_BagRate}, New Object() {"bag_amount", Txt_BagAmount}, New Object() {"net_amount", Txt_NetAmount}, New Object() {"weighbridge_charges", Txt_WeighbridgeCharges}, New Object() {"brokery", Txt_Brokery}}
        End Get
    End Property
    Private ReadOnly Property ComboFields As Object()()
        Get
            ' Saved as the combo's SelectedValue converted to a number, and shown through
            ' ShowComboText on load.
            Return New Object()() {New Object() {"freightpaidby_id", Cmb_FreightTerms}, New Object() {"paymentterm_id", Cmb_PaymentTerms}, New Object() {"crop_id", Cmb_CropYear}, New Object() {"location_id", Cmb_Location}, New Object() {"brand_id", Cmb_Brand}}
        End Get
    End Property
    ' Column, picker, and the list (parties or items) it picks from.
    Private ReadOnly Property PartyPickers As Object()()
        Get
            ' Tb_Refresh_Click joins customers once per column here, aliased by the column name,
            ' and produces a "<column>_name" field that Fill_All copies into the picker's MyText.
            Return New Object()() {New Object() {"supplier_id", SlcMultiCombo_Party, Party_VoucherTypeId}, New Object() {"commissionagent_id", SlcMultiCombo_CommissionAgent, CommissionAgent_VoucherTypeId}, New Object() {"labourcontractor_id", SlcMultiCombo_LabourContractor, LabourContractor_VoucherTypeId}, New Object() {"unloadingcontractor_id", SlcMultiCombo_UnloadingContractor, UnloadingContractor_VoucherTypeId}, New Object() {"otherchargescontractor_id", SlcMultiCombo_OtherServicesContractor, OtherServicesCont_VoucherTypeId}}
        End Get
    End Property
    Private ReadOnly Property ItemPickers As Object()()
        Get
            ' Same as the party pickers, but joined to items by item_id.
            Return New Object()() {New Object() {"article_id", SlcMultiCombo_Article, Article_VoucherTypeId}, New Object() {"emptybag_articleid", SlcMultiCombo_BagType, PackingMaterial_VoucherTypeId}}
        End Get
    End Property

    Private Function HasRight(ByVal AccessType As String) As Boolean
        ' The right is looked up by voucher type (the form's Tag), by the user name typed on
        ' Connect_to_Application and by access type name; any result that converts to zero denies,
        ' and the message box is shown here, so callers only need to exit.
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

    ' Net weight = gross - bags x bag weight; maunds of 40 kg; packing = net per bag; the article
    ' at its rate per maund, the bags at theirs; net amount = article + bags.
    Private Sub Update_Weights(ByVal sender As Object, ByVal e As EventArgs) Handles Txt_GrossWeight.TextChanged, Txt_Bags.TextChanged, Txt_BagWeight.TextChanged, Txt_ArticleRate.TextChanged, Txt_BagRate.TextChanged
        ' Example: gross 5000 kg, 100 bags at 0.5 kg each gives 4950 kg net, 123.750 maunds and
        ' 49.50 kg per bag; at a rate of 3000 per maund the article comes to 371250.00, and 100
        ' bags at 20 add 2000.00, for a net amount of 373250.00.
        Dim Bags As Decimal = MyConvertToDecimal(Txt_Bags.Text)
        Dim NetKg As Decimal = MyConvertToDecimal(Txt_GrossWeight.Text) - Bags * MyConvertToDecimal(Txt_BagWeight.Text)
        Txt_NetWeightKg.Text = MyConvertToCurrency_X(NetKg, 2)
        Txt_NetWeightMnd.Text = MyConvertToCurrency_X(NetKg / 40, 3)
        ' IIf evaluates both branches, so the inner IIf swaps a zero bag count for 1 to keep the
        ' division from failing; the outer one then picks 0 as the packing.
        Txt_BagPacking.Text = MyConvertToCurrency_X(IIf(Bags = 0, 0, NetKg / IIf(Bags = 0, 1, Bags)), 2)
        ' The article amount is rounded to 2 places before it is added into the net amount, so the
        ' net matches the two shown figures.
        Dim ArticleAmount As Decimal = Math.Round(NetKg / 40 * MyConvertToDecimal(Txt_ArticleRate.Text), 2)
        Dim BagAmount As Decimal = Bags * MyConvertToDecimal(Txt_BagRate.Text)
        Txt_ArticleAmount.Text = MyConvertToCurrency_X(ArticleAmount, 2)
        Txt_BagAmount.Text = MyConvertToCurrency_X(BagAmount, 2)
        Txt_NetAmount.Text = MyConvertToCurrency_X(ArticleAmount + BagAmount, 2)
    End Sub

    ''' <summary>
    ''' Picks the row to show by purchase id if given, else by display id, else with no filter, and
    ''' then takes RowPosition within that filtered view. The filter stays on ds_contract's view
    ''' after return, so later navigation works over it until it is cleared or the data set is
    ''' rebuilt.
    ''' </summary>
    Private Sub Fill_All(ByVal Purchase_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        ' Needs a company and fiscal year chosen and ds_contract already filled by
        ' Tb_Refresh_Click.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not HasRight("Search") Then Exit Sub
        If Purchase_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "purchaserice_id=" & Purchase_Id
        ElseIf Display_Id > 0 Then
            ds_contract.Tables(0).DefaultView.RowFilter = "display_id=" & Display_Id
        Else
            ds_contract.Tables(0).DefaultView.RowFilter = ""
        End If
        ' No match or a position outside the view blanks the form and returns before locking, so
        ' callers that need the locked state set it themselves.
        If ds_contract.Tables(0).DefaultView.Count = 0 Or RowPosition < 0 Or RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        With ds_contract.Tables(0).DefaultView(RowPosition)
            Txt_Id.Text = .Item("purchaserice_id")
            Txt_DisplayId.Text = .Item("display_id")
            Dt_Main.Value = .Item("dated")
            For Each F In TextFields
                CType(F(1), TextBox).Text = .Item(F(0))
            Next
            For Each F In ComboFields
                ShowComboText(CType(F(1), ComboBox), .Item(F(0)))
            Next
            For Each F In PartyPickers.Concat(ItemPickers)
                ' MyId takes the stored id and MyText the joined "_name" field, so the picker
                ' shows the name without querying again.
                CType(F(1), slcMultiCombo.slcMultiCombo).MyId = .Item(F(0))
                CType(F(1), slcMultiCombo.slcMultiCombo).MyText = .Item(F(0) & "_name")
            Next
            For Each F In NumberFields
                CType(F(1), TextBox).Text = .Item(F(0))
            Next
        End With
        ' The picture grid is rebuilt from the database for the loaded id, with columns in the
        ' order pic id, stored file name, original name, which the picture buttons read by column
        ' name.
        Grd_Pics.RowCount = 0
        Dim pics As DataSet = MyDataSet("select * from purchaserice_pic where purchaserice_id=" & MyConvertToDecimal(Txt_Id.Text) & " order by purchaserice_pic_id", "purchaserice_pic")
        For i = 0 To pics.Tables(0).Rows.Count - 1
            Grd_Pics.Rows.Add(pics.Tables(0).Rows(i).Item("purchaserice_pic_id"), pics.Tables(0).Rows(i).Item("pic_filename"), pics.Tables(0).Rows(i).Item("original_filename"))
        Next
        ' Loading always leaves the record read-only; editing requires Tb_Edit_Click.
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' "lock" makes the record read-only and shows the browsing toolbar; "unlock" opens the fields
    ''' and shows only Save and Revert. Any other value returns without changing anything.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Dim Editable As Boolean
        Select Case Status
            Case "lock" : Editable = False
            Case "unlock" : Editable = True
            Case Else : Exit Sub
        End Select
        ' Both ids stay locked in either mode; they come from NextAvailableID or from the loaded
        ' row.
        LockTextbox(Txt_Id)
        LockTextbox(Txt_DisplayId)
        Dt_Main.Enabled = Editable
        For Each F In TextFields
            If Editable Then UnLockTextbox(F(1)) Else LockTextbox(F(1))
        Next
        For Each F In ComboFields
            CType(F(1), ComboBox).Enabled = Editable
        Next
        For Each F In PartyPickers.Concat(ItemPickers)
            CType(F(1), slcMultiCombo.slcMultiCombo).Enabled = Editable
        Next
        For Each F In NumberFields
            If Editable Then UnLockTextbox(F(1)) Else LockTextbox(F(1))
        Next
        ' The derived boxes are relocked after the loop above unlocked them, since Update_Weights
        ' fills them and typing there would be overwritten.
        For Each Box As TextBox In {Txt_BagPacking, Txt_NetWeightKg, Txt_NetWeightMnd, Txt_ArticleAmount, Txt_BagAmount, Txt_NetAmount}
            LockTextbox(Box)
        Next
        ' Pictures are offered only on a saved record in read-only mode, because uploads attach to
        ' Txt_Id, and only when fileattachment_visible is 1.
        Panel_Pics.Visible = Not Editable And MyConvertToDecimal(Txt_Id.Text) > 0 And fileattachment_visible = 1
        ' Revert's visibility doubles as the "record open for editing" flag that
        ' Grd_Results_DoubleClick checks.
        Tb_Add.Visible = Not Editable : Tb_Delete.Visible = Not Editable : Tb_Edit.Visible = Not Editable : Tb_find.Visible = Not Editable : Tb_Print.Visible = Not Editable
        Tb_Revert.Visible = Editable : Tb_Save.Visible = Editable
        Tb_Navigation.Visible = Not Editable
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        Dim Names As String = ""
        Dim Joins As String = ""
        ' Each column gets its own alias, such as supplier_id_c joined on purchaserice.supplier_id
        ' and read as supplier_id_name. LEFT JOIN keeps purchases whose party is missing, and
        ' ifnull turns their name into an empty string.
        For Each F In PartyPickers
            Names &= ", ifnull(" & F(0) & "_c.customer_name,'') as " & F(0) & "_name"
            Joins &= " LEFT JOIN customers " & F(0) & "_c ON " & F(0) & "_c.customer_id = purchaserice." & F(0)
        Next
        For Each F In ItemPickers
            Names &= ", ifnull(" & F(0) & "_i.item_name,'') as " & F(0) & "_name"
            Joins &= " LEFT JOIN items " & F(0) & "_i ON " & F(0) & "_i.item_id = purchaserice." & F(0)
        Next
        sqlCmd_contract = New MySqlCommand("SELECT purchaserice.*" & Names & " FROM purchaserice" & Joins & " WHERE purchaserice.vouchertype_id=@vouchertype_id and purchaserice.fiscalyear_id=@fiscalyear_id and purchaserice.company_id=@company_id order by purchaserice.display_id", conn)
        sqlCmd_contract.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_contract.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_contract.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_contract = New MySqlDataAdapter(sqlCmd_contract)
        ' A new DataSet replaces the old one, so any RowFilter left by Fill_All is dropped with
        ' it.
        ds_contract = New DataSet
        da_contract.Fill(ds_contract, "purchaserice")
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        ' Both the company and the fiscal year must be chosen, because the display id is numbered
        ' within them.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        Blank_All()
        SetRecordStatus("unlock")
        ' These ids are only previews; Tb_Save_Click draws them again at save time, so the saved
        ' ids may differ from those shown here.
        Txt_Id.Text = NextAvailableID("purchaserice", "purchaserice_id", "")
        Txt_DisplayId.Text = NextAvailableID("purchaserice", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        AddorEdit = "Add"
        Dt_Main.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        ' An empty id means no record is loaded, so there is nothing to edit.
        If Txt_Id.Text = "" Then Exit Sub
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Save.Click
        If Txt_Id.Text = "" Then Exit Sub
        ' Only the supplier and the article are required; any other picker or combo left empty is
        ' saved as 0.
        If MyConvertToDecimal(SlcMultiCombo_Party.MyId) = 0 Or MyConvertToDecimal(SlcMultiCombo_Article.MyId) = 0 Then
            MsgBox("Please select proper value from dropdown list")
            Exit Sub
        End If
        Dim cmd As New MySqlCommand("", conn)
        ' Each parameter is named after its column, so the SET list and the parameters are built
        ' side by side from the same field lists and serve both insert and update.
        Dim SetList As String = "vouchertype_id=@vouchertype_id,fiscalyear_id=@fiscalyear_id,company_id=@company_id,Owner_Id=@Owner_Id,dated=@dated"
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
        cmd.Parameters.AddWithValue("@dated", Dt_Main.Value)
        For Each F In TextFields
            SetList &= "," & F(0) & "=@" & F(0)
            cmd.Parameters.AddWithValue("@" & F(0), CType(F(1), TextBox).Text)
        Next
        For Each F In ComboFields
            SetList &= "," & F(0) & "=@" & F(0)
            cmd.Parameters.AddWithValue("@" & F(0), MyConvertToDecimal(CType(F(1), ComboBox).SelectedValue))
        Next
        For Each F In PartyPickers.Concat(ItemPickers)
            SetList &= "," & F(0) & "=@" & F(0)
            cmd.Parameters.AddWithValue("@" & F(0), MyConvertToDecimal(CType(F(1), slcMultiCombo.slcMultiCombo).MyId))
        Next
        For Each F In NumberFields
            SetList &= "," & F(0) & "=@" & F(0)
            cmd.Parameters.AddWithValue("@" & F(0), MyConvertToDecimal(CType(F(1), TextBox).Text))
        Next
        Select Case AddorEdit
            Case "Add"
                ' On add, the ids are drawn again just before the insert so they reflect rows
                ' saved since Add was pressed.
                Txt_Id.Text = NextAvailableID("purchaserice", "purchaserice_id", "")
                Txt_DisplayId.Text = NextAvailableID("purchaserice", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.CommandText = "insert into purchaserice set purchaserice_id=@id,display_id=@display_id," & SetList
            Case "Edit"
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
                cmd.CommandText = "update purchaserice set " & SetList & " where purchaserice_id=@id"
            ' With no add or edit in progress nothing is written, logged or reloaded.
            Case Else
                Exit Sub
        End Select
        cmd.ExecuteNonQuery()
        Log(Me.Tag, AddorEdit.ToUpper, Txt_DisplayId.Text)
        AddorEdit = ""
        ' Reloading the data set and then the saved id shows the record as stored, locked, with
        ' its joined names.
        Tb_Refresh_Click(Me, e)
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Revert.Click
        ' Edits are discarded by reloading from the database. After an unsaved add, the previewed
        ' id matches no row, so Fill_All blanks the form and returns before locking; the explicit
        ' lock below covers that case.
        Tb_Refresh_Click(Me, e)
        AddorEdit = ""
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        SetRecordStatus("lock")
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "DORNEMEX Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' Attached files are removed from the FTP server one by one before the database rows. A
        ' failing FTP request throws at GetResponse, so the purchase and its picture rows are then
        ' left in place.
        For Each Pic As DataGridViewRow In Grd_Pics.Rows
            Dim _FtpWebRequest As FtpWebRequest = CType(WebRequest.Create(ftpServer_address & Pic.Cells("pic_filename").Value), FtpWebRequest)
            _FtpWebRequest.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
            _FtpWebRequest.Method = WebRequestMethods.Ftp.DeleteFile
            CType(_FtpWebRequest.GetResponse(), FtpWebResponse).Close()
        Next
        ' Two statements in one command share @id, removing the purchase and all of its picture
        ' rows.
        Dim cmd As New MySqlCommand("delete from purchaserice where purchaserice_id=@id; delete from purchaserice_pic where purchaserice_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
        cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        MessageBox.Show("Deleted successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Tb_Refresh_Click(Me, e)
        ' RowPosition is kept, so the record that moved into the deleted slot is shown; if the
        ' deleted row was the last one, the position is past the end and the form is blanked.
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_First.Click
        RowPosition = 0
        ' Passing both ids as 0 clears any filter, so navigation runs over the whole loaded set in
        ' display id order.
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Previous.Click
        ' Stepping below the first row shows a message and clamps the position back to 0 without
        ' reloading.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' Past the end, the position is clamped to the last row and the current record stays on
        ' screen.
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Last.Click
        ' On an empty set this gives -1, which Fill_All treats as out of range and blanks the
        ' form.
        RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "FIND", "")
        ' The typed value is a display id; anything that converts to zero, including a cancelled
        ' box, does nothing.
        Dim Id As Integer = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        If Not Id = 0 Then Fill_All(0, 0, Id)
    End Sub

    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Print.Click
        If Not HasRight("Print") Then Exit Sub
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_PurchaseRice
        ' The report shows only the current purchase, filtered by its id.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{purchaserice.purchaserice_id} = " & MyConvertToDecimal(Txt_Id.Text)
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        ' The base query always limits by voucher type, company and fiscal year; each optional
        ' filter is appended only when its field has a value. All parameters are still added
        ' below, and those not referenced in the SQL have no effect.
        Dim cmd As New MySqlCommand("SELECT purchaserice.purchaserice_id, purchaserice.display_id as Id, DATE_FORMAT(purchaserice.dated,'%M %d, %Y') as Dated, purchaserice.gp_no as 'GP #', purchaserice.vehicle_no as 'Vehicle', customers.customer_name as Supplier, items.item_name as Article, " &
                                    "purchaserice.bags as Bags, purchaserice.net_weight as 'Net Wt. (Kg)', purchaserice.article_rate as Rate, purchaserice.net_amount as 'Net Amount' FROM purchaserice LEFT JOIN customers ON customers.customer_id = purchaserice.supplier_id LEFT JOIN items ON items.item_id = purchaserice.article_id " &
                                    "WHERE purchaserice.vouchertype_id=@vouchertype_id and purchaserice.fiscalyear_id=@fiscalyear_id and purchaserice.company_id=@company_id" &
                                    IIf(Txt_IdFrom.Text = "", "", " and purchaserice.display_id>=@IdFrom") & IIf(Txt_IdTo.Text = "", "", " and purchaserice.display_id<=@IdTo") &
                                    IIf(Dt_From.Checked Or Dt_To.Checked, " and purchaserice.dated between @DtFrom and @DtTo", "") &
                                    IIf(MyConvertToDecimal(SlcMultiCombo_PartyFind.MyId) = 0, "", " and purchaserice.supplier_id=@PartyFind") &
                                    IIf(MyConvertToDecimal(SlcMultiCombo_ArticleFind.MyId) = 0, "", " and purchaserice.article_id=@ArticleFind") & " order by purchaserice.display_id", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@IdFrom", MyConvertToDecimal(Txt_IdFrom.Text))
        cmd.Parameters.AddWithValue("@IdTo", MyConvertToDecimal(Txt_IdTo.Text))
        ' If either date box is checked the range applies, and an unchecked end falls back to a
        ' far past or far future bound, so checking only From gives an open-ended range.
        cmd.Parameters.AddWithValue("@DtFrom", IIf(Dt_From.Checked, Dt_From.Value, CDate("1901/1/1")))
        cmd.Parameters.AddWithValue("@DtTo", IIf(Dt_To.Checked, Dt_To.Value, CDate("2999/1/1")))
        cmd.Parameters.AddWithValue("@PartyFind", MyConvertToDecimal(SlcMultiCombo_PartyFind.MyId))
        cmd.Parameters.AddWithValue("@ArticleFind", MyConvertToDecimal(SlcMultiCombo_ArticleFind.MyId))
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds, "purchaserice")
        Grd_Results.DataSource = ds.Tables(0)
        Grd_Results.RowHeadersVisible = False
        ' The hidden purchaserice_id column is what Grd_Results_DoubleClick passes to Fill_All.
        Grd_Results.Columns("purchaserice_id").Visible = False
        Call Set_GridColumnAutoSizeMode(Grd_Results)
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button means a record is open in add or edit mode, and loading another
        ' would overwrite its unsaved fields.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("purchaserice_id").Value, 0, 0)
        ' Fill_All left the view filtered to this one purchase; clearing the filter lets the
        ' navigation buttons range over all rows again.
        ds_contract.Tables(0).DefaultView.RowFilter = ""
    End Sub

    ' Parties of the lists a picker takes (comma lists for the contractors), whose name holds the typed text.
    Private Sub Fill_PartyPicker(ByVal Picker As slcMultiCombo.slcMultiCombo, ByVal VoucherTypeIds As String)
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Each comma-separated list id is converted to a number and then to a whole number, and a
        ' missing list becomes 0, so only numbers go into the IN clause. For example "12,15" stays
        ' "12,15".
        Dim Ids As String = String.Join(",", (If(VoucherTypeIds, "0") & "").Split(","c).Select(Function(x) CStr(CLng(MyConvertToDecimal(x)))))
        Dim cmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact FROM customers WHERE customers.active=1 and customers.vouchertype_id in (" & Ids & ") and customers.fiscalyear_id=@fiscalyear_id and customers.companies_id=@company_id and customer_name like @SearchText order by customers.customer_name", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@SearchText", "%" & Picker.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        ' The grid lists matching parties by name; DisplayMember is the Id column.
        Picker.Table = dt
        Picker.DisplayMember = "Id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name", "Contact"}
    End Sub

    Private Sub Fill_ItemPicker(ByVal Picker As slcMultiCombo.slcMultiCombo, ByVal VoucherTypeId As Integer)
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Only active, postable items of the given list are offered, matched on the typed text.
        Dim cmd As New MySqlCommand("SELECT items.item_id AS Id, items.item_name AS Name FROM items WHERE items.active=1 and items.ispostable=1 and items.vouchertype_id=@vouchertype_id and items.fiscalyear_id=@fiscalyear_id and items.companies_id=@company_id and item_name like @SearchText order by items.item_name", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", VoucherTypeId)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@SearchText", "%" & Picker.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Picker.Table = dt
        Picker.DisplayMember = "Id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_Party_Dropdown() Handles SlcMultiCombo_Party.Dropdown, SlcMultiCombo_PartyFind.Dropdown
        Fill_PartyPicker(SlcMultiCombo_Party, Party_VoucherTypeId)
        ' The find picker reuses the entry picker's rows, so its list is filtered by the text
        ' typed in the entry picker rather than in the find picker.
        SlcMultiCombo_PartyFind.Table = SlcMultiCombo_Party.Table
    End Sub
    Private Sub SlcMultiCombo_CommissionAgent_Dropdown() Handles SlcMultiCombo_CommissionAgent.Dropdown
        Fill_PartyPicker(SlcMultiCombo_CommissionAgent, CommissionAgent_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_LabourContractor_Dropdown() Handles SlcMultiCombo_LabourContractor.Dropdown
        Fill_PartyPicker(SlcMultiCombo_LabourContractor, LabourContractor_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_UnloadingContractor_Dropdown() Handles SlcMultiCombo_UnloadingContractor.Dropdown
        Fill_PartyPicker(SlcMultiCombo_UnloadingContractor, UnloadingContractor_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_OtherServicesContractor_Dropdown() Handles SlcMultiCombo_OtherServicesContractor.Dropdown
        Fill_PartyPicker(SlcMultiCombo_OtherServicesContractor, OtherServicesCont_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_Article_Dropdown() Handles SlcMultiCombo_Article.Dropdown
        Fill_ItemPicker(SlcMultiCombo_Article, Article_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_ArticleFind_Dropdown() Handles SlcMultiCombo_ArticleFind.Dropdown
        ' The find picker queries with its own typed text, unlike the party find picker.
        Fill_ItemPicker(SlcMultiCombo_ArticleFind, Article_VoucherTypeId)
    End Sub
    Private Sub SlcMultiCombo_BagType_Dropdown() Handles SlcMultiCombo_BagType.Dropdown
        Fill_ItemPicker(SlcMultiCombo_BagType, PackingMaterial_VoucherTypeId)
    End Sub

    ' Pictures of the purchase, on the FTP server of the settings row (as the processing screen keeps its own).
    Private Sub Tb_PicsAdd_Click(sender As Object, e As EventArgs) Handles Tb_PicsAdd.Click
        Dim ofd As New OpenFileDialog
        ofd.ShowDialog()
        ' An empty file name means the dialog was cancelled.
        If ofd.FileName = "" Then Exit Sub
        Dim _finfo As New IO.FileInfo(ofd.FileName)
        ' 1048576 bytes is 1 MB, the largest file accepted.
        If (_finfo.Length > 1048576) Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The stored name is built from the user id and a timestamp to the millisecond, plus the
        ' original extension, so uploads from the same user get distinct names; the original name
        ' is kept in its own column for downloads.
        Dim newFilename As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & _finfo.Extension
        Dim _FtpWebRequest As FtpWebRequest = CType(WebRequest.Create(ftpServer_address & newFilename), FtpWebRequest)
        _FtpWebRequest.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
        _FtpWebRequest.Method = WebRequestMethods.Ftp.UploadFile
        Dim FileContents() As Byte = IO.File.ReadAllBytes(ofd.FileName)
        Dim _Stream As IO.Stream = _FtpWebRequest.GetRequestStream
        _Stream.Write(FileContents, 0, FileContents.Length)
        _Stream.Close()
        ' The database row is written only after the upload stream closes, and it links the file
        ' to the purchase currently shown in Txt_Id.
        Dim pic_id As Long = NextAvailableID("purchaserice_pic", "purchaserice_pic_id", "")
        Dim cmd As New MySqlCommand("insert into purchaserice_pic (purchaserice_pic_id,purchaserice_id,pic_filename,original_filename) values (@id,@purchaserice_id,@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@id", pic_id)
        cmd.Parameters.AddWithValue("@purchaserice_id", MyConvertToDecimal(Txt_Id.Text))
        cmd.Parameters.AddWithValue("@pic_filename", newFilename)
        cmd.Parameters.AddWithValue("@original_filename", _finfo.Name)
        cmd.ExecuteNonQuery()
        Grd_Pics.Rows.Add(pic_id, newFilename, _finfo.Name)
        MsgBox("Attached Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_PicsDelete_Click(sender As Object, e As EventArgs) Handles Tb_PicsDelete.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The file is deleted on the FTP server first; if that throws, the database row and grid
        ' row stay as they were.
        Dim _FtpWebRequest As FtpWebRequest = CType(WebRequest.Create(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value), FtpWebRequest)
        _FtpWebRequest.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
        _FtpWebRequest.Method = WebRequestMethods.Ftp.DeleteFile
        Dim _FtpWebResponse As FtpWebResponse = CType(_FtpWebRequest.GetResponse(), FtpWebResponse)
        Dim cmd As New MySqlCommand("delete from purchaserice_pic where purchaserice_pic_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("purchaserice_pic_id").Value)
        cmd.ExecuteNonQuery()
        ' The grid row is removed directly rather than reloaded, keeping the grid in step with the
        ' deleted database row.
        Grd_Pics.Rows.Remove(Grd_Pics.CurrentRow)
        _FtpWebResponse.Close()
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_PicsDownload_Click(sender As Object, e As EventArgs) Handles Tb_PicsDownload.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim WebClient As New WebClient
        WebClient.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
        Dim sfd As New SaveFileDialog
        ' The save dialog suggests the value from the grid's "File Name(s)" column, while the
        ' download itself uses the stored pic_filename on the server.
        sfd.FileName = Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("File Name(s)").Value
        ' Cancelling the dialog or clearing the name stops before anything is downloaded.
        If sfd.ShowDialog() <> DialogResult.OK Or sfd.FileName = "" Then Exit Sub
        WebClient.DownloadFile(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value, sfd.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub
End Class
