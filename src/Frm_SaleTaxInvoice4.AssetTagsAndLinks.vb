' Runs several side panels of the sale-tax invoice form: it downloads a picture listed in Grd_Pics
' from the pictures FTP location, keeps the asset tags of the selected invoice line, toggles and
' drags the linked-transactions panel, and lists linked master vouchers that still have open
' quantity. Both draggable panels share the dragging, beginX and beginY fields. MouseDown records
' the grab point, MouseMove shifts the panel by the pointer's offset, and MouseUp saves the
' panel's Top and Left in vouchertype_sizelocation for the current user and voucher type (Me.Tag),
' using object id 8 for asset tags and 9 for linked transactions. Asset-tag changes are written to
' saletax_d_assettag first and then mirrored in Grd_AssetTags.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    Private Sub Tb_PicsDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_PicsDownload.Click
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, so nothing is downloaded
        ' without a selected picture row.
        If Grd_Pics.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Dim request As New Net.WebClient
        request.Credentials = New Net.NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
        Dim dlg As New SaveFileDialog
        ' The suggested save name comes from the "File Name(s)" column, but the remote file is
        ' taken from the "pic_filename" column, so the two names can differ.
        dlg.FileName = Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("File Name(s)").Value
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        If dlg.FileName = "" Then Exit Sub
        ' The remote address is ftpServer_address joined directly to pic_filename, so
        ' ftpServer_address must already end with any separator it needs. DownloadFile blocks
        ' until it finishes and throws on failure, so the success message appears only after a
        ' completed download.
        request.DownloadFile(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value, dlg.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub
    Private Sub Lbl_AssetTag_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbl_AssetTag.MouseDown
        ' These drag fields are shared with the linked-transactions panel handlers, so only one
        ' panel can be dragged at a time.
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub
    Private Sub Lbl_AssetTag_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbl_AssetTag.MouseMove
        If dragging = True Then
            ' The panel moves by the pointer's offset from the grab point. For example, grabbing
            ' at (10,5) and moving to (15,8) shifts the panel 5 pixels right and 3 pixels down.
            Panel_AssetTags.Location = New Point(Panel_AssetTags.Location.X + e.X - beginX, Panel_AssetTags.Location.Y + e.Y - beginY)
            Me.Refresh()
        End If
    End Sub
    Private Sub Lbl_AssetTags_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbl_AssetTag.MouseUp
        dragging = False
        Dim ds As DataSet
        ' Looks for a saved position row for this user, this voucher type and object 8, to choose
        ' between an update and an insert. `Left` is quoted because LEFT is a reserved word in
        ' MySQL.
        ds = MyDataSet("select * from vouchertype_sizelocation where object_id=8 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If ds.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update vouchertype_sizelocation set Top=" & Panel_AssetTags.Top & ",`Left`=" & Panel_AssetTags.Left & " where object_id=8 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",8," & Panel_AssetTags.Top & "," & Panel_AssetTags.Left & ") ")
        End If
    End Sub
    Private Sub Tb_AssetTagAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AssetTagAdd.Click
        ' Allows no more tags than the line's quantity. With Qty 3 and three tags already present
        ' it exits; with two tags it adds the third.
        If MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) <= Grd_AssetTags.RowCount Then
            Exit Sub
        End If
        Dim serial As String = ""
        Dim txt_tag As Object
        Dim ds As DataSet

        ' Only Serial_Default 2 generates a serial. Any other value inserts the tag with an empty
        ' serial, which the user can change later through Edit.
        Select Case Serial_Default
            Case 2
                txt_tag = Item_Detail(Me, Item_VoucherTypeId, CType(MyConvertToDecimal(SlcMultiCombo_Customer.MyId), Int64), "", Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value, "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, CType(MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value), Int64), 0)
                ' Finds the highest 4-character sequence after "ref-" among tags of the same item,
                ' voucher type, company and fiscal year whose serial starts with ref. For ref "AB"
                ' and serial "AB-0007", instr gives 1, so the start is 1+2+1=4 and mid returns
                ' "0007". With no match, ifnull yields 0.
                ds = MyDataSet("select ifnull(max( mid(saletax_d_assettag.serial, instr(saletax_d_assettag.serial,'" & MySqlHelper.EscapeString(txt_tag.ref) & "')+length('" & MySqlHelper.EscapeString(txt_tag.ref) & "')+1, 4) ),0) from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join saletax_d_assettag on saletax_d.saletaxd_id=saletax_d_assettag.saletaxd_id where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag & " and saletax_d.item_id=" & MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value) & " and mid(saletax_d_assettag.serial,1, length('" & MySqlHelper.EscapeString(txt_tag.ref) & "')) = '" & MySqlHelper.EscapeString(txt_tag.ref) & "'", "saletax_d_assettag")
                ' The maximum is converted to a number and incremented, then padded to four
                ' digits. "0007" becomes "AB-0008", and no existing tags gives "AB-0001".
                serial = txt_tag.ref & "-" & Format(ds.Tables(0).Rows(0)(0) + 1, "0000")
        End Select
        Dim ID As Long = NextAvailableID("saletax_d_assettag", "saletaxDassetTag_id", "")
        ' seq_id is the tag count before the insert, so the first tag gets 0 and the second gets
        ' 1. The line is linked through its "Trans #" value.
        ExecuteQuery("insert into saletax_d_assettag (saletaxDassetTag_id,saletaxd_id,seq_id,Serial) values (" & ID & "," & MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value) & "," & Grd_AssetTags.RowCount & ",'" & MySqlHelper.EscapeString(serial) & "')")
        ' The new grid row holds the database id and the serial in that order. The delete and edit
        ' handlers rely on the id to reach the row in the database.
        Grd_AssetTags.Rows.Add(ID, serial)

        Grd_AssetTags.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_AssetTags.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub
    Private Sub Tb_AssetTagDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AssetTagDelete.Click
        If Grd_AssetTags.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Deletes by the hidden id column and then removes the grid row. seq_id values of the
        ' remaining tags are not renumbered.
        ExecuteQuery("delete from saletax_d_assettag where saletaxDassetTag_id=" & Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("saletaxDassetTag_id").Value)
        Grd_AssetTags.Rows.Remove(Grd_AssetTags.CurrentRow)

    End Sub
    Private Sub Tb_AssetTagEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AssetTagEdit.Click
        If Grd_AssetTags.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        ' The box is pre-filled with the current tag. An empty entry, which is also what Cancel
        ' returns, leaves the tag unchanged.
        Dim s As String = InputBox("Enter new Asset-Tag", "Edit", Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("serial").Value)
        If s = "" Then Exit Sub
        Dim ds As DataSet
        ' Counts other tags with the same text in this company and fiscal year. The tag's own id
        ' is excluded, so saving an unchanged value is not reported as a duplicate.
        ds = MyDataSet("SELECT count(saletax_d_assettag.Serial)  FROM (saletax_d INNER JOIN saletax_d_assettag ON (saletax_d.saletaxd_id = saletax_d_assettag.saletaxd_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)  where saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & " and saletax_d_assettag.Serial='" & MySqlHelper.EscapeString(s) & "' and saletaxDassetTag_id <> " & Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("saletaxDassetTag_id").Value, "saletax_d_assettag")
        If ds.Tables(0).Rows(0)(0) > 0 Then

            MsgBox("Already found an asset with same tag", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ExecuteQuery("update saletax_d_assettag set serial='" & MySqlHelper.EscapeString(s) & "' where saletaxDassetTag_id=" & Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("saletaxDassetTag_id").Value)
        Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("serial").Value = s

    End Sub
    Private Sub Grd_AssetTags_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_AssetTags.DoubleClick
        ' Double-clicking anywhere in the grid edits the current row through the Edit button's
        ' handler.
        Tb_AssetTagEdit_Click(Me, e)
    End Sub

    Private Sub LinkedTrans_Toggle()
        ' 350 is the expanded height. Any other height counts as collapsed, so the next toggle
        ' expands the panel.
        If Panel_LinkedTrans.Height = 350 Then
            ' The collapsed height ends 3 pixels below the show/hide button, so the button stays
            ' visible and clickable.
            Panel_LinkedTrans.Height = Cmd_LinkedTransShowHide.Height + Cmd_LinkedTransShowHide.Top + 3
            ' LinkedTrans_HiddenShown records the state: 0 for collapsed, 1 for shown.
            LinkedTrans_HiddenShown = 0
        Else
            Panel_LinkedTrans.Height = 350
            LinkedTrans_HiddenShown = 1
        End If
    End Sub
    Private Sub Cmd_LinkedTransShowHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_LinkedTransShowHide.Click
        LinkedTrans_Toggle()
    End Sub

    ''' <summary>
    ''' The panel and its label both start a drag, using the same shared fields as the asset-tag
    ''' panel.
    ''' </summary>
    Private Sub Panel_LinkedTrans_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_LinkedTrans.MouseDown, Lbl_LinkedTrans.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub
    Private Sub Panel_LinkedTrans_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_LinkedTrans.MouseMove, Lbl_LinkedTrans.MouseMove
        If dragging = True Then
            Panel_LinkedTrans.Location = New Point(Panel_LinkedTrans.Location.X + e.X - beginX, Panel_LinkedTrans.Location.Y + e.Y - beginY)
            Me.Refresh()
        End If
    End Sub
    Private Sub Panel_LinkedTrans_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_LinkedTrans.MouseUp, Lbl_LinkedTrans.MouseUp
        dragging = False
        ' Brings the dropped panel to the front so it stays above controls it now overlaps.
        Panel_LinkedTrans.BringToFront()
        Dim ds As DataSet
        ds = MyDataSet("select * from vouchertype_sizelocation where object_id=9 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If ds.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update vouchertype_sizelocation set Top=" & Panel_LinkedTrans.Top & ",`Left`=" & Panel_LinkedTrans.Left & " where object_id=9 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",9," & Panel_LinkedTrans.Top & "," & Panel_LinkedTrans.Left & ") ")
        End If
    End Sub

    ''' <summary>
    ''' Fills Grd with one row per master voucher of the types in MasterLinked_VoucherTypeId for the
    ''' current company and fiscal year that still has open quantity. A line's open quantity is
    ''' abs(Qty) minus the summed abs(qty) of lines of the same item in the crosscheck voucher types
    ''' whose DcD_id points back to it.
    ''' </summary>
    Sub MasterLinked_Detail(ByVal Cust_Id As Integer, ByVal Grd As DataGridView)
        Dim adapter As MySqlDataAdapter
        Dim ds As DataSet
        Dim i As Integer
        Dim qry As String
        Dim cmd As New MySqlCommand
        cmd.CommandTimeout = 0
        ds = New DataSet
        adapter = New MySqlDataAdapter
        ' Clears existing rows so a repeated call replaces the list instead of appending to it.
        Grd.RowCount = 0
        i = 0
        qry = ""
        ' Amount sums each line's open quantity × rate plus its tax share. For open quantity 4,
        ' rate 50 and tax 17%, that is 4×50×17/100 + 4×50 = 34 + 200 = 234.
        qry = "SELECT " & _
                 "saletax_m.saletaxm_Id," & _
                 "saletax_m.display_id," & _
                 "saletax_m.dated," & _
                 "letterheads.Short_Code," & _
                 "saletax_m.customer_Id," & _
                 "customers.customer_name " & _
                 ",sum((((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.item_id=saletax_d_1.item_id and saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))" & _
                 " *rate*tax_percent/100)" & _
                 "+" & _
                 "( " & _
                 "((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.item_id=saletax_d_1.item_id and saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))" & _
                 "*rate )" & _
                 ") as Amount " & _
              ""
        ' The customer filter applies only when MasterLinked_WithCustomer is nonzero and Cust_Id
        ' is positive. Lines whose open quantity is exactly 0 are dropped before grouping, so
        ' fully consumed vouchers vanish. Grouping by saletaxm_Id gives one row per voucher.
        qry += " FROM " & _
                " saletax_d " & _
                " INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
                " INNER Join customers ON (saletax_m.customer_id = customers.customer_id) " & _
                " INNER Join letterheads ON (saletax_m.letterhead_id = letterheads.letterhead_id) " & _
                " where saletax_m.companies_id=" & Common.Company_Id & " and saletax_m.fiscalyear_id=" & Common.FiscalYear_id & "" & _
                " and (saletax_m.VoucherType_Id in (" & MasterLinked_VoucherTypeId & ")) " & _
                IIf(MasterLinked_WithCustomer = 0, "", IIf(Cust_Id > 0, " AND (saletax_m.customer_id = " & Cust_Id & ")", "")) & _
                " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.item_id=saletax_d_1.item_id and saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))<>0 " & _
                " group by saletax_m.saletaxm_Id"
        ' This command replaces the one created earlier. CommandTimeout 0 means the query may run
        ' without a time limit.
        cmd = New MySqlCommand(qry, conn)
        cmd.CommandTimeout = 0
        adapter.SelectCommand = cmd
        ds.Reset()
        ' The table is named "saletax_d", but the loop below reads it as Tables(0), the only table
        ' in the freshly reset DataSet.
        adapter.Fill((ds), "saletax_d")
        For Each row As DataRow In ds.Tables(0).Rows
            Dim j As Integer = 0
            Dim drow As DataGridViewRow = New DataGridViewRow()
            drow.CreateCells(Grd)
            drow.Cells(Grd.Columns("Id").Index).Value = row("saletaxm_id")
            ' "#" shows the letterhead short code and the display number joined by a hyphen, for
            ' example "AB-125".
            drow.Cells(Grd.Columns("#").Index).Value = row("Short_Code") & "-" & row("display_id")
            ' The date is parsed from its string form and shown in the pattern "MMM dd, yyyy".
            drow.Cells(Grd.Columns("Date").Index).Value = Date.Parse(row("Dated")).ToString("MMM dd, yyyy")
            drow.Cells(Grd.Columns("party_id").Index).Value = row("customer_id")
            drow.Cells(Grd.Columns("Party").Index).Value = row("customer_name")
            drow.Cells(Grd.Columns("Amount").Index).Value = MyConvertToCurrency_X(row("amount"), 0)
            Grd.Rows.Add(drow)
        Next
        ' Column sizing and styling run once all rows are added, so the widths fit the final
        ' contents.
        Common.Set_GridColumnAutoSizeMode(Grd)
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub

End Class
