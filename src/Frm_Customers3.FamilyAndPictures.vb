' Handles several detail tabs of the customer form, each writing to MySQL through the shared conn
' connection. Setup values, the ledger account head, picture attachments, opening-balance deletes
' and new jobs are saved as soon as the user acts. Family-member changes are only marked in the
' grid's Edit_Status column and are not written to the database here. Pictures go to an FTP server
' under a generated name, with a customer_pic row linking that name to the original one. Most
' queries are scoped by Me.Tag as the voucher type, together with the values selected in
' Tb_CmbCompany and Tb_CmbFiscalYear.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    Private Sub Grd_Setup_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Setup.DoubleClick
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Return
        ' The prompt is the setting name from column 0, and the default is its current value from
        ' column 1. Cancel or a blank entry gives an empty string, which equals Nothing in a VB
        ' string comparison, so nothing is saved.
        Dim myvalue As String = InputBox(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "Edit Setup", CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value))
        If myvalue <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = myvalue
            ' Column 0 of each setup row names a column of vouchertype_cust. Backticks in that
            ' name are doubled so it stays one quoted identifier, while the value and the key
            ' fields go in as parameters.
            Dim cmd As New MySqlCommand("update VOUCHERTYPE_cust set `" & CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            cmd.Parameters.AddWithValue("@value", myvalue)
            cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
            cmd.Parameters.AddWithValue("@vouchertype_id", CStr(Me.Tag))
            cmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Tb_FamilyMembersAdd_Click(sender As Object, e As EventArgs) Handles Tb_FamilyMembersAdd.Click
        ' The handler returns while the button is hidden, so hiding the button also blocks the
        ' action when the handler is called directly.
        If Tb_FamilyMembersAdd.Visible = False Then Return
        Dim NewValue As String = InputBox("Enter " & Me.Lbl_FamilyMembers.Text & " name", Me.Lbl_FormCaption.Text, "")
        If Not NewValue = Nothing Then
            With Grd_FamilyMembers
                .Rows.Add()
                ' Rows.Add appends the new row, so Rows.Count - 1 is that row. Its Trans # gets a
                ' fraction from Rnd, which lies in the range from 0 up to but not including 1.
                .Rows(.Rows.Count - 1).Cells("Trans #").Value = Rnd()
                .Rows(.Rows.Count - 1).Cells("Family Member Name").Value = NewValue
                .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
            End With
        End If

    End Sub

    Private Sub Tb_FamilyMembersDelete_Click(sender As Object, e As EventArgs) Handles Tb_FamilyMembersDelete.Click

        If Grd_FamilyMembers.CurrentCellAddress.Y < 0 Then Return
        If Tb_FamilyMembersDelete.Visible = False Then Return
        If AddorEdit = "Edit" Then
            ' The status is written to the last column here but found by name elsewhere, so
            ' Edit_Status must stay the last column for both to hit the same cell. In Edit mode
            ' the row is only hidden and flagged, and any AddorEdit value other than Edit or Add
            ' does nothing.
            Grd_FamilyMembers.Rows(Grd_FamilyMembers.CurrentCellAddress.Y).Cells(Grd_FamilyMembers.ColumnCount - 1).Value = Detail_EditStatus.Deleted
            Grd_FamilyMembers.Rows(Grd_FamilyMembers.CurrentCellAddress.Y).Visible = False
        ElseIf AddorEdit = "Add" Then
            Grd_FamilyMembers.Rows.Remove(Me.Grd_FamilyMembers.CurrentRow)
        End If
    End Sub

    Private Sub Tb_FamilyMembersEdit_Click(sender As Object, e As EventArgs) Handles Tb_FamilyMembersEdit.Click
        If Grd_FamilyMembers.CurrentCellAddress.Y < 0 Then Return
        If Tb_FamilyMembersEdit.Visible = False Then Return

        ' The default is the current name from column 1. An empty result leaves the row and its
        ' status unchanged.
        Dim MyEditValue As String = InputBox("Enter " & Me.Lbl_FamilyMembers.Text & " name", Me.Lbl_FormCaption.Text, CStr(Grd_FamilyMembers.Rows(Grd_FamilyMembers.CurrentCellAddress.Y).Cells(1).Value))
        If Not MyEditValue = Nothing Then
            With Grd_FamilyMembers
                .Rows(.CurrentCellAddress.Y).Cells("Family Member Name").Value = MyEditValue
                .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited
            End With
        End If
        ' This runs even after a cancelled prompt. In Add mode it overwrites the status, so a row
        ' that was added and then renamed goes from Inserted to Edited and back to Inserted.
        If AddorEdit = "Add" Then

            Grd_FamilyMembers.Rows(Grd_FamilyMembers.CurrentCellAddress.Y).Cells(Grd_FamilyMembers.ColumnCount - 1).Value = Detail_EditStatus.Inserted
        End If
    End Sub

    Private Sub Txt_CreditLimit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_CreditLimit.KeyPress
        Dim valid As String = "0123456789"
        ' Code 8 is backspace, which is let through so digits can be deleted. Every other
        ' non-digit character, including a decimal point or a minus sign, is swallowed.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If valid.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    Private Sub SlcMultiCombo_LedgerAccHeadCoaId_AfterSelectEvent() Handles SlcMultiCombo_LedgerAccHeadCoaId.AfterSelectEvent
        ' The chosen account is saved at once. The save is skipped unless both the company and the
        ' fiscal year values are numeric.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("update vouchertype_cust set LedgerAccHead_CoaId=@coa_id where vouchertype_id=@vouchertype_id and FiscalYear_Id=@fiscalyear_id and Company_Id=@company_id", conn)
        cmd.Parameters.AddWithValue("@coa_id", CStr(SlcMultiCombo_LedgerAccHeadCoaId.MyId))
        cmd.Parameters.AddWithValue("@vouchertype_id", CStr(Me.Tag))
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub SlcMultiCombo_LedgerAccHeadCoaId_Dropdown() Handles SlcMultiCombo_LedgerAccHeadCoaId.Dropdown
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then Exit Sub
        ' The list is rebuilt on every dropdown. Company and fiscal year are joined into the query
        ' text only after the numeric check above. Only rows with ispostable=0 are listed.
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE vouchertype_id=" & CStr(Coa_VouchertypeId) & " and coa.companies_id=" & Tb_CmbCompany.SelectedValue & " and coa.fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and coa_name like @search and ispostable=0 order by coa_name", conn)
        ' Single quotes are stripped from the search text, which is then wrapped in % for a
        ' contains match. Example: typing cash searches for %cash%.
        cmd.Parameters.AddWithValue("@search", "%" & Replace(CStr(SlcMultiCombo_LedgerAccHeadCoaId.MyText), "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_LedgerAccHeadCoaId.Table = dt
        SlcMultiCombo_LedgerAccHeadCoaId.DisplayMember = "id"
        SlcMultiCombo_LedgerAccHeadCoaId.ColumnsToDisplay = {"Id", "Name"}
    End Sub


    Public Sub LockTextbox(ByVal TextBoxname As Windows.Forms.Control)
        ' LockTextbox and UnLockTextbox set the same white background and black text, so a control
        ' looks the same either way; only Enabled differs.
        TextBoxname.Enabled = False
        TextBoxname.BackColor = Color.White
        TextBoxname.ForeColor = Color.Black
    End Sub

    Public Sub UnLockTextbox(ByVal TextBoxname As Windows.Forms.Control)
        TextBoxname.Enabled = True
        TextBoxname.BackColor = Color.White
        TextBoxname.ForeColor = Color.Black
    End Sub

    Private Sub Tb_PicsAdd_Click(sender As Object, e As EventArgs) Handles Tb_PicsAdd.Click
        Dim fd As New OpenFileDialog
        fd.ShowDialog()
        ' Cancelling the dialog leaves FileName empty, which ends the method here.
        If fd.FileName = "" Then Exit Sub
        Dim file As String = fd.FileName
        Dim fi As New IO.FileInfo(file)
        ' The limit is 1,048,576 bytes, so a file of 1,048,577 bytes is refused.
        If fi.Length > (1024 * 1024) Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        '*****************ftp************************
        Dim picFileName As String = CStr(Common.CurrentUser_Id) & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & fi.Extension

        Dim reqFTP As Net.FtpWebRequest

        ' The file name is appended directly to ftpServer_address, so that address must end with a
        ' path separator.
        reqFTP = DirectCast(Net.WebRequest.Create(ftpServer_address & picFileName), Net.FtpWebRequest)

        reqFTP.Credentials = New Net.NetworkCredential(My.Settings.ItemsCustomersFtp_User, My.Settings.ItemsCustomersFtp_Password)

        reqFTP.Method = Net.WebRequestMethods.Ftp.UploadFile

        Dim b() As Byte = IO.File.ReadAllBytes(fd.FileName)

        ' Finally closes the request stream even if Write throws.
        Dim s As IO.Stream = reqFTP.GetRequestStream()
        Try

            s.Write(b, 0, b.Length)

        Finally
            s.Close()

            s.Dispose()
        End Try

        ' The database row is inserted only after the upload code has run without an exception.
        ' Its id comes from NextAvailableID.
        Dim mx As Long = NextAvailableID("customer_pic", "custpic_id", "")
        Dim cmd As New MySqlCommand("insert into customer_pic (custpic_id,customer_id,pic_filename,original_filename) values (@custpic_id,@customer_id,@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@custpic_id", mx)
        cmd.Parameters.AddWithValue("@customer_id", Txt_CustomerId.Text)
        cmd.Parameters.AddWithValue("@pic_filename", picFileName)
        cmd.Parameters.AddWithValue("@original_filename", fi.Name)
        cmd.ExecuteNonQuery()

        ' The new grid row holds the inserted values in the order id, stored name, original name.
        Grd_Pics.Rows.Add(mx, picFileName, fi.Name)
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        MsgBox("Attached Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Cmb_FreightTerms_DropDown(sender As Object, e As EventArgs) Handles Cmb_FreightTerms.DropDown
        FillComboBox(Cmb_FreightTerms, "freightpaidby", "freightpaidby.freightpaidby_Id", "freightpaidby.freightpaidby_Name", "", "")
    End Sub

    Private Sub Tb_PicsDelete_Click(sender As Object, e As EventArgs) Handles Tb_PicsDelete.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim request As Net.FtpWebRequest

        request = DirectCast(Net.WebRequest.Create(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value), Net.FtpWebRequest)
        request.Credentials = New Net.NetworkCredential(My.Settings.ItemsCustomersFtp_User, My.Settings.ItemsCustomersFtp_Password)
        request.Method = Net.WebRequestMethods.Ftp.DeleteFile

        ' The database row is deleted first. The FTP delete is sent only by GetResponse, and the
        ' grid row is removed only after both steps succeed.
        Dim cmd As New MySqlCommand("delete from customer_pic where custpic_id=@custpic_id", conn)
        cmd.Parameters.AddWithValue("@custpic_id", CStr(Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("custpic_id").Value))
        cmd.ExecuteNonQuery()
        Dim response As Net.FtpWebResponse = DirectCast(request.GetResponse(), Net.FtpWebResponse)
        response.Close()
        Grd_Pics.Rows.Remove(Grd_Pics.CurrentRow)

        MsgBox("Deleted Successfully", MsgBoxStyle.Information)


    End Sub

    Private Sub Tb_PicsDownload_Click(sender As Object, e As EventArgs) Handles Tb_PicsDownload.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim downloader = New System.Net.WebClient()
        downloader.Credentials = New Net.NetworkCredential(My.Settings.ItemsCustomersFtp_User, My.Settings.ItemsCustomersFtp_Password)

        Dim savefile As New SaveFileDialog

        ' The suggested save name is the original file name, while the download itself uses the
        ' stored pic_filename.
        savefile.FileName = CType(Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("File Name(s)").Value, String)
        If savefile.ShowDialog() <> DialogResult.OK Then Exit Sub
        If savefile.FileName = "" Then Exit Sub
        ' DownloadFile blocks until the file is written and throws on a failed transfer, so the
        ' success message only follows a completed download.
        downloader.DownloadFile(ftpServer_address & CType(Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value, String), savefile.FileName)

        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)


    End Sub

    Private Sub Tb_AddCoaOpeningD_Click(sender As Object, e As EventArgs) Handles Tb_AddCoaOpeningD.Click
        ' CDbl throws on non-numeric customer id text, and an id of 0 stops here before the dialog
        ' opens.
        If Tb_AddCoaOpeningD.Visible = False Or CDbl(Txt_CustomerId.Text) = 0 Then Exit Sub
        Dim Obj As New Frm_Customer3_OpeningBal
        Obj.Text = "Add New " & Me.Text & " Opening Balance"
        ' SourceForm gives the dialog a reference to this form. ShowDialog blocks until the dialog
        ' closes, and then it is disposed.
        Obj.SourceForm = Me
        Obj.ShowDialog()
        Obj.Dispose()
        Obj = Nothing
    End Sub

    Private Sub Tb_DeleteCoaOpeningD_Click(sender As Object, e As EventArgs) Handles Tb_DeleteCoaOpeningD.Click
        If Grd_CoaOpening.CurrentCellAddress.Y < 0 Then Return
        If Tb_DeleteCoaOpeningD.Visible = False Then Return

        Dim cmd As New MySqlCommand("delete from customer_opening  where customeropening_Id=@customeropening_id", conn)
        ' Cell 0 holds customeropening_Id. Unlike family members, the delete goes to the database
        ' at once.
        cmd.Parameters.AddWithValue("@customeropening_id", Grd_CoaOpening.Rows(Grd_CoaOpening.CurrentCellAddress.Y).Cells(0).Value)
        cmd.ExecuteNonQuery()
        Grd_CoaOpening.Rows.Remove(Me.Grd_CoaOpening.CurrentRow)

    End Sub

    Private Sub Tb_EditCoaOpeningD_Click(sender As Object, e As EventArgs) Handles Tb_EditCoaOpeningD.Click
        If Grd_CoaOpening.CurrentCellAddress.Y < 0 Or CDbl(Txt_CustomerId.Text) = 0 Then Exit Sub
        If Tb_EditCoaOpeningD.Visible = False Then Return
        ' Only the caption differs from the Add path; no row or id is passed to the dialog.
        Dim Obj As New Frm_Customer3_OpeningBal
        Obj.Text = "Edit " & Me.Text & " Opening Balance"
        Obj.SourceForm = Me
        Obj.ShowDialog()
        Obj.Dispose()
        Obj = Nothing
    End Sub

    Private Sub Grd_CoaOpening_DoubleClick(sender As Object, e As EventArgs) Handles Grd_CoaOpening.DoubleClick
        ' Double-click reuses the Edit handler, including its row and visibility checks.
        Tb_EditCoaOpeningD_Click(Grd_CoaOpening, e)
    End Sub

    Private Sub Cmb_PriceGroup_DropDown(sender As Object, e As EventArgs) Handles Cmb_PriceGroup.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' The price-group list is built from saletax_m rows of PriceGroupVoucherType_Id and is
        ' sorted by ref_no.
        FillComboBox(Cmb_PriceGroup, "saletax_m", "saletax_m.saletaxm_id", "saletax_m.ref_no", " where companies_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and VoucherType_Id=" & PriceGroupVoucherType_Id & " order by saletax_m.ref_no", "")
    End Sub

    Private Sub Cmb_DeliveryRoute_DropDown(sender As Object, e As EventArgs) Handles Cmb_DeliveryRoute.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Only postable customer_type rows of DeliveryRoute_VouchertypeId are listed as delivery
        ' routes.
        FillComboBox(Cmb_DeliveryRoute, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and Company_Id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and VoucherType_Id=" & DeliveryRoute_VouchertypeId & " order by customer_type.customertype_name", "")
    End Sub

    Private Sub Tb_JobsAdd_Click(sender As Object, e As EventArgs) Handles Tb_JobsAdd.Click

        If CDbl(Txt_CustomerId.Text) = 0 Then Return
        ' The next display id is the maximum for this voucher type, company and fiscal year plus
        ' 1, or 1 when none exist. Example: a maximum of 12 gives 13.
        Dim dsMax As DataSet = MyDataSet("select ifnull(max(display_id)+1,1) from customer_jobs where vouchertype_id=" & Me.Tag & " and company_id=" & Me.Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Me.Tb_CmbFiscalYear.SelectedValue, "customer_jobs")
        Dim NewDisplayPrefix As String = Job_Prefix & dsMax.Tables(0).Rows(0).Item(0)
        ' The Display_Prefix column gets Job_Prefix alone, and the number is stored separately in
        ' Display_Id.
        ExecuteQuery("insert into customer_jobs (Customer_Id,Display_Id,VoucherType_Id,FiscalYear_Id,Company_Id,Display_Prefix) values (" & Me.Txt_CustomerId.Text & "," & dsMax.Tables(0).Rows(0).Item(0) & "," & Me.Tag & "," & Me.Tb_CmbFiscalYear.SelectedValue & "," & Me.Tb_CmbCompany.SelectedValue & ",'" & Job_Prefix & "')")
        Dim dsJobParameters As DataSet = MyDataSet("select * from customer_type where company_id=" & Me.Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Me.Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & JobParameters_VoucherTypeId & " and ispostable=1 order by display_id", "customer_type")
        With dsJobParameters.Tables(0)
            Dim aa As Integer = .Rows.Count - 1
            For x As Integer = 0 To aa
                ' One detail row is added for each postable job-parameter type, in display_id
                ' order. Each row finds the new job by its display id through a subselect, so
                ' three parameter types give three detail rows.
                ExecuteQuery("insert into customer_jobs_d (Customer_Job_Id,JobType_Id) values ((select CustomerJob_Id from customer_jobs where display_id=" & dsMax.Tables(0).Rows(0).Item(0) & " and VoucherType_Id=" & Me.Tag & " and FiscalYear_Id=" & Me.Tb_CmbFiscalYear.SelectedValue & " and company_id=" & Me.Tb_CmbCompany.SelectedValue & " )," & .Rows(x).Item("customertype_id") & ")")
            Next
        End With
        Cmd_RefreshJobs_Click(Me, Nothing)
    End Sub

    Private Sub Cmd_RefreshJobs_Click(sender As Object, e As EventArgs) Handles Cmd_RefreshJobs.Click
        ' A click while the caption reads Stop only resets it to &Refresh without loading.
        ' Otherwise the caption shows Stop while fill_treeview_Jobs runs and is then reset.
        If Cmd_RefreshJobs.Text = "Stop" Then
            Cmd_RefreshJobs.Text = "&Refresh"
        Else
            Cmd_RefreshJobs.Text = "Stop"
        End If
        If Cmd_RefreshJobs.Text = "Stop" Then
            fill_treeview_Jobs()
            Cmd_RefreshJobs.Text = "&Refresh"
        End If
    End Sub

End Class
