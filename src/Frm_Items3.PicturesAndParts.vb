' These handlers serve the item screen's side tabs. Setup values are written straight into
' vouchertype_item. Attachments go to an FTP folder, and their names are kept in items_pic.
' Spare-part links and complaint natures are rows keyed by NextAvailableID. Every database step
' uses the shared conn and the item id in Txt_ItemId. The link and complaint methods finish by
' calling Tvw_COA_AfterSelect with a null argument, which reloads the grids, while the delete
' handlers remove the database row first and the grid row after it. The unit-line handlers
' recompute profit and gross weight as the user types.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    ' The Setup tab edits the screen's settings row (vouchertype_item), as Frm_Customers3's edits its own.
    Private Sub Grd_Setup_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt shows the setting's name from cell 0, and the default answer is its current
        ' value from cell 1.
        Dim myvalue As String = InputBox(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "Edit Setup", CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value))
        ' Cancelling InputBox returns an empty string, and VB treats an empty string as equal to
        ' Nothing, so neither a cancel nor a cleared answer is saved.
        If myvalue <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = myvalue
            ' The column name comes from cell 0 and cannot be a parameter, so it is wrapped in
            ' backticks with each backtick doubled; for example, a`b becomes `a``b`. Company,
            ' fiscal year and the form's Tag pick out the settings row.
            Dim cmd As New MySqlCommand("update vouchertype_item set `" & CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            cmd.Parameters.AddWithValue("@value", myvalue)
            cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd.Parameters.AddWithValue("@vouchertype_id", CStr(Me.Tag))
            cmd.ExecuteNonQuery()
        End If
    End Sub

    ' The item's attachments on the FTP server of the settings row (items_pic), as Frm_Customers3
    ' keeps a customer's; a clicked one is shown as Frm_SaleTaxInvoiceAddEdit4 shows its pictures.

    Private Sub Tb_PicsAdd_Click(sender As Object, e As EventArgs) Handles Tb_PicsAdd.Click
        Dim fd As New OpenFileDialog
        fd.ShowDialog()
        ' The file name stays empty when the dialog is cancelled, so a cancel ends here.
        If fd.FileName = "" Then Exit Sub
        Dim fi As New IO.FileInfo(fd.FileName)
        ' The limit is 1,048,576 bytes; a file of exactly that size still passes.
        If fi.Length > (1024 * 1024) Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The stored name is the user id, an underscore, the time down to the millisecond and the
        ' original extension. For user 7 picking a .jpg, that gives 7_ followed by the timestamp
        ' and .jpg, so two uploads by one user clash only if they fall in the same millisecond.
        Dim picFileName As String = CStr(Common.CurrentUser_Id) & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & fi.Extension
        ' The name is appended directly to ftpServer_address with no separator added between them.
        Dim reqFTP As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(ftpServer_address & picFileName), Net.FtpWebRequest)
        reqFTP.Credentials = New Net.NetworkCredential(My.Settings.ItemsCustomersFtp_User, My.Settings.ItemsCustomersFtp_Password)
        reqFTP.Method = Net.WebRequestMethods.Ftp.UploadFile
        ' The whole file is read into memory, which the 1 MB check keeps small.
        Dim b() As Byte = IO.File.ReadAllBytes(fd.FileName)
        Using s As IO.Stream = reqFTP.GetRequestStream()
            s.Write(b, 0, b.Length)
        End Using
        ' GetResponse completes the upload. The items_pic row is written only after it returns, so
        ' an upload that throws leaves no row behind.
        reqFTP.GetResponse().Close()

        Dim mx As Long = NextAvailableID("items_pic", "itempic_id", "")
        Dim cmd As New MySqlCommand("insert into items_pic (itempic_id,item_id,pic_filename,original_filename) values (@itempic_id,@item_id,@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@itempic_id", mx)
        cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(Txt_ItemId.Text))
        cmd.Parameters.AddWithValue("@pic_filename", picFileName)
        cmd.Parameters.AddWithValue("@original_filename", fi.Name)
        cmd.ExecuteNonQuery()
        ' The values go in the order id, stored name and original name, matching the grid's
        ' columns, which the other handlers read by name.
        Grd_Pics.Rows.Add(mx, picFileName, fi.Name)
        MsgBox("Attached Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_PicsDelete_Click(sender As Object, e As EventArgs) Handles Tb_PicsDelete.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The server file is deleted before the database row. If the FTP call throws, both the row
        ' and the grid line remain.
        Dim request As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(ftpServer_address & Grd_Pics.CurrentRow.Cells("pic_filename").Value), Net.FtpWebRequest)
        request.Credentials = New Net.NetworkCredential(My.Settings.ItemsCustomersFtp_User, My.Settings.ItemsCustomersFtp_Password)
        request.Method = Net.WebRequestMethods.Ftp.DeleteFile
        request.GetResponse().Close()
        Dim cmd As New MySqlCommand("delete from items_pic where itempic_id=@itempic_id", conn)
        cmd.Parameters.AddWithValue("@itempic_id", Grd_Pics.CurrentRow.Cells("custpic_id").Value)
        cmd.ExecuteNonQuery()
        ' The grid line is removed only after the database delete has run.
        Grd_Pics.Rows.Remove(Grd_Pics.CurrentRow)
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_PicsDownload_Click(sender As Object, e As EventArgs) Handles Tb_PicsDownload.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim downloader As New Net.WebClient
        downloader.Credentials = New Net.NetworkCredential(My.Settings.ItemsCustomersFtp_User, My.Settings.ItemsCustomersFtp_Password)
        Dim savefile As New SaveFileDialog
        ' The save dialog proposes the original name from the "File Name(s)" column, while the
        ' download itself uses the stored server name.
        savefile.FileName = CStr(Grd_Pics.CurrentRow.Cells("File Name(s)").Value)
        ' Any result other than OK downloads nothing.
        If savefile.ShowDialog() <> DialogResult.OK Then Exit Sub
        downloader.DownloadFile(ftpServer_address & CStr(Grd_Pics.CurrentRow.Cells("pic_filename").Value), savefile.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Grd_Pics_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_Pics.CellClick
        Try
            If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
            ' The temp folder acts as a cache keyed by the stored name, so a file already there is
            ' shown without contacting the server.
            Dim fileName As String = IO.Path.Combine(IO.Path.GetTempPath, CStr(Grd_Pics.CurrentRow.Cells("pic_filename").Value))
            If Not IO.File.Exists(fileName) Then
                Dim myWebClient As New Net.WebClient
                myWebClient.Credentials = New Net.NetworkCredential(My.Settings.ItemsCustomersFtp_User, My.Settings.ItemsCustomersFtp_Password)
                myWebClient.DownloadFile(ftpServer_address & CStr(Grd_Pics.CurrentRow.Cells("pic_filename").Value), fileName)
            End If
            ' A download error or a file that is not an image lands in the Catch, which clears the
            ' preview instead of raising an error.
            Pic_Pics.Image = Image.FromFile(fileName)
        Catch
            Pic_Pics.Image = Nothing
        End Try
    End Sub

    ''' <summary>The picture file of the touch buttons (items.pic_filename, saved with the item).</summary>
    Private Sub Cmd_PicFileName_Click(sender As Object, e As EventArgs) Handles Cmd_PicFileName.Click
        ' Only the chosen path goes into the text box; the file itself is not copied anywhere.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then Txt_PicFileName.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Links this item with another in items_spareparts as the two grids read it: a spare part's row
    ''' holds the part in item_id and the article in sparepart_itemid. The other item is asked by its
    ''' Id (as the tree shows it) among the items of VoucherType_Id; Row is the grid row to change,
    ''' Nothing for a new link.
    ''' </summary>
    Private Sub LinkSparePart(ByVal Caption As String, ByVal VoucherType_Id As Integer, ByVal IsSparePart As Boolean, ByVal Row As DataGridViewRow)
        ' The user types the item's display id, not its item_id. An empty answer or a cancel
        ' leaves without a change.
        Dim Id As String = InputBox(Caption & " Id", Me.Text)
        If Id = "" Then Exit Sub
        ' The match is limited to the given voucher type and to the company and fiscal year
        ' currently selected.
        Dim cmd As New MySqlCommand("select item_id from items where display_id=@display_id and vouchertype_id=@vouchertype_id and companies_id=@companies_id and fiscalyear_id=@fiscalyear_id", conn)
        cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Id))
        cmd.Parameters.AddWithValue("@vouchertype_id", VoucherType_Id)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Dim Other As Object = cmd.ExecuteScalar
        ' ExecuteScalar returns Nothing when no row matches, so the link is neither inserted nor
        ' updated.
        If Other Is Nothing Then MsgBox("Not found", MsgBoxStyle.Critical) : Exit Sub
        ' A new link gets a fresh id. An edit rewrites both item columns of the row whose id is in
        ' cell 0.
        If Row Is Nothing Then
            cmd = New MySqlCommand("insert into items_spareparts (itemspareparts_id,item_id,sparepart_itemid) values (@id,@item_id,@sparepart_itemid)", conn)
            cmd.Parameters.AddWithValue("@id", NextAvailableID("items_spareparts", "itemspareparts_id", ""))
        Else
            cmd = New MySqlCommand("update items_spareparts set item_id=@item_id,sparepart_itemid=@sparepart_itemid where itemspareparts_id=@id", conn)
            cmd.Parameters.AddWithValue("@id", Row.Cells(0).Value)
        End If
        ' IsSparePart sets the direction. With this item 10 and the found item 25, the spare-part
        ' tab stores item_id 25 and sparepart_itemid 10, while the article tab stores item_id 10
        ' and sparepart_itemid 25.
        cmd.Parameters.AddWithValue("@item_id", If(IsSparePart, Other, MyConvertToDecimal(Txt_ItemId.Text)))
        cmd.Parameters.AddWithValue("@sparepart_itemid", If(IsSparePart, MyConvertToDecimal(Txt_ItemId.Text), Other))
        cmd.ExecuteNonQuery()
        ' The grids are reloaded from the database rather than patched by hand.
        Tvw_COA_AfterSelect(Me, Nothing)
    End Sub

    ''' <summary>A nature of complaint of the item (items_natureofcomplain, the list the complaint screen offers for it).</summary>
    Private Sub SaveNatureOfComplain(ByVal Row As DataGridViewRow)
        ' On edit, the current name in cell 1 is offered as the default; on add, the box starts
        ' empty.
        Dim Name As String = InputBox("Nature of Complain", Me.Text, If(Row Is Nothing, "", CStr(Row.Cells(1).Value)))
        ' A blank or whitespace-only answer is ignored.
        If Trim(Name) = "" Then Exit Sub
        Dim cmd As MySqlCommand
        If Row Is Nothing Then
            cmd = New MySqlCommand("insert into items_natureofcomplain (items_natureOfComplain_id,item_id,NatureOfComplain_Name,seq_id) values (@id,@item_id,@name,@seq_id)", conn)
            cmd.Parameters.AddWithValue("@id", NextAvailableID("items_natureofcomplain", "items_natureOfComplain_id", ""))
            cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(Txt_ItemId.Text))
            ' A new entry's seq_id is one past the grid's row count, so with three rows shown it
            ' gets 4.
            cmd.Parameters.AddWithValue("@seq_id", Grd_NatureOfComplain.RowCount + 1)
        Else
            ' An edit only renames the entry; its item and sequence stay as they were.
            cmd = New MySqlCommand("update items_natureofcomplain set NatureOfComplain_Name=@name where items_natureOfComplain_id=@id", conn)
            cmd.Parameters.AddWithValue("@id", Row.Cells(0).Value)
        End If
        cmd.Parameters.AddWithValue("@name", Name)
        cmd.ExecuteNonQuery()
        Tvw_COA_AfterSelect(Me, Nothing)
    End Sub

    ''' <summary>Deletes the current line of the grid, whose first cell holds the row's id in Table.</summary>
    Private Sub DeleteLine(ByVal Grd As DataGridView, ByVal Table As String, ByVal IdColumn As String)
        If Grd.CurrentCellAddress.Y < 0 Then Exit Sub
        Log(Me.Tag, "DELETE " & Table, Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        ' Table and IdColumn are joined into the SQL text, and only the id is passed as a
        ' parameter.
        Dim cmd As New MySqlCommand("delete from " & Table & " where " & IdColumn & "=@id", conn)
        cmd.Parameters.AddWithValue("@id", Grd.CurrentRow.Cells(0).Value)
        cmd.ExecuteNonQuery()
        ' The grid line is removed only after the delete has executed.
        Grd.Rows.Remove(Grd.CurrentRow)
    End Sub

    Private Sub Tb_AddSpareParts_Click(sender As Object, e As EventArgs) Handles Tb_AddSpareParts.Click
        LinkSparePart("Spare Part", SparePart_VouchertypeId, True, Nothing)
    End Sub

    Private Sub Tb_EditSpareParts_Click(sender As Object, e As EventArgs) Handles Tb_EditSpareParts.Click
        ' Edit acts only when a row is current; add passes Nothing to ask for an insert.
        If Grd_SpareParts.CurrentCellAddress.Y >= 0 Then LinkSparePart("Spare Part", SparePart_VouchertypeId, True, Grd_SpareParts.CurrentRow)
    End Sub

    Private Sub Tb_DeleteSpareParts_Click(sender As Object, e As EventArgs) Handles Tb_DeleteSpareParts.Click
        ' Both link grids delete from items_spareparts by itemspareparts_id, so deleting from
        ' either tab removes the single link row shared by both items.
        DeleteLine(Grd_SpareParts, "items_spareparts", "itemspareparts_id")
    End Sub

    Private Sub Tb_AddApplicableInArticle_Click(sender As Object, e As EventArgs) Handles Tb_AddApplicableInArticle.Click
        LinkSparePart("Article", ApplicableInArticle_VouchertypeId, False, Nothing)
    End Sub

    Private Sub Tb_EditApplicableInArticle_Click(sender As Object, e As EventArgs) Handles Tb_EditApplicableInArticle.Click
        If Grd_ApplicableInArticle.CurrentCellAddress.Y >= 0 Then LinkSparePart("Article", ApplicableInArticle_VouchertypeId, False, Grd_ApplicableInArticle.CurrentRow)
    End Sub

    Private Sub Tb_DeleteApplicableInArticle_Click(sender As Object, e As EventArgs) Handles Tb_DeleteApplicableInArticle.Click
        DeleteLine(Grd_ApplicableInArticle, "items_spareparts", "itemspareparts_id")
    End Sub

    Private Sub Tb_AddNatureOfComplainD_Click(sender As Object, e As EventArgs) Handles Tb_AddNatureOfComplainD.Click
        SaveNatureOfComplain(Nothing)
    End Sub

    Private Sub Tb_EditNatureOfComplainD_Click(sender As Object, e As EventArgs) Handles Tb_EditNatureOfComplainD.Click
        If Grd_NatureOfComplain.CurrentCellAddress.Y >= 0 Then SaveNatureOfComplain(Grd_NatureOfComplain.CurrentRow)
    End Sub

    Private Sub Tb_DeleteNatureOfComplainD_Click(sender As Object, e As EventArgs) Handles Tb_DeleteNatureOfComplainD.Click
        DeleteLine(Grd_NatureOfComplain, "items_natureofcomplain", "items_natureOfComplain_id")
    End Sub

    ''' <summary>The item list of the print type (as Tb_Print prints it), of the items the list tab shows.</summary>
    Private Sub Cmd_PrintResult_Click(sender As Object, e As EventArgs) Handles Cmd_PrintResult.Click
        ' An empty list prints nothing.
        If Grd_Results.RowCount = 0 Then Exit Sub
        ' Tb_Print_Click runs first. For print types above 6 the item filter is then skipped.
        Tb_Print_Click(sender, e)
        If PrintType_Id > 6 Then Exit Sub
        ' Each list row's item_id is collected and duplicates are dropped; for example, rows 4, 4
        ' and 9 add " and {items.item_id} in [4,9]" to the formula.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula &= " and {items.item_id} in [" & String.Join(",", Grd_Results.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("item_id").Value)).Distinct) & "]"
    End Sub

    ' The unit lines: a box's text selected on entry; the profit % (locked) from the disc. price
    ' and cost as Fill_All shows it; the gross weight (locked while net and tare show) as net plus
    ' tare; a unit name box pink while empty, as Fill_All marks a missing unit.

    Private Sub Txt_Price_GotFocus(sender As Object, e As EventArgs) Handles Txt_CostPrice1.GotFocus, Txt_CostPrice2.GotFocus, Txt_CostPrice3.GotFocus, Txt_CostPrice4.GotFocus,
            Txt_CostPrice1Find.GotFocus, Txt_CostPrice2Find.GotFocus, Txt_CostPrice3Find.GotFocus, Txt_CostPrice4Find.GotFocus,
            Txt_DiscPrice1.GotFocus, Txt_DiscPrice2.GotFocus, Txt_DiscPrice3.GotFocus, Txt_DiscPrice4.GotFocus,
            Txt_MinPrice1.GotFocus, Txt_MinPrice2.GotFocus, Txt_MinPrice3.GotFocus, Txt_MinPrice4.GotFocus,
            Txt_MinPrice1Find.GotFocus, Txt_MinPrice2Find.GotFocus, Txt_MinPrice3Find.GotFocus, Txt_MinPrice4Find.GotFocus,
            Txt_ReOrderQty1.GotFocus, Txt_ReOrderQty2.GotFocus, Txt_ReOrderQty3.GotFocus, Txt_ReOrderQty4.GotFocus,
            Txt_RetailPrice1.GotFocus, Txt_RetailPrice2.GotFocus, Txt_RetailPrice3.GotFocus, Txt_RetailPrice4.GotFocus, Txt_RetailPrice4Find.GotFocus
        ' Selecting all lets a typed value replace the old one instead of being added to it.
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub Txt_Price_LostFocus(sender As Object, e As EventArgs) Handles Txt_CostPrice1.LostFocus, Txt_CostPrice2.LostFocus, Txt_CostPrice3.LostFocus, Txt_CostPrice4.LostFocus,
            Txt_CostPrice1Find.LostFocus, Txt_CostPrice2Find.LostFocus, Txt_CostPrice3Find.LostFocus, Txt_CostPrice4Find.LostFocus,
            Txt_DiscPrice1.LostFocus, Txt_DiscPrice2.LostFocus, Txt_DiscPrice3.LostFocus, Txt_DiscPrice4.LostFocus
        ' Each triple holds the disc. price, cost and profit of one unit line, on the main and the
        ' Find panels. Only the triple that contains the sender is recomputed.
        For Each Line As TextBox() In {New TextBox() {Txt_DiscPrice1, Txt_CostPrice1, Txt_Profit1}, New TextBox() {Txt_DiscPrice2, Txt_CostPrice2, Txt_Profit2},
                                       New TextBox() {Txt_DiscPrice3, Txt_CostPrice3, Txt_Profit3}, New TextBox() {Txt_DiscPrice4, Txt_CostPrice4, Txt_Profit4},
                                       New TextBox() {Txt_DiscPrice1Find, Txt_CostPrice1Find, Txt_Profit1Find}, New TextBox() {Txt_DiscPrice2Find, Txt_CostPrice2Find, Txt_Profit2Find},
                                       New TextBox() {Txt_DiscPrice3Find, Txt_CostPrice3Find, Txt_Profit3Find}, New TextBox() {Txt_DiscPrice4Find, Txt_CostPrice4Find, Txt_Profit4Find}}
            If Line.Contains(sender) Then
                Dim Disc As Decimal = MyConvertToDecimal(Line(0).Text), Cost As Decimal = MyConvertToDecimal(Line(1).Text)
                ' Profit is the margin on the disc. price: 120 and a cost of 90 give
                ' (120−90)/120×100 = 25. A zero disc. price shows "0" instead of dividing by zero.
                Line(2).Text = If(Disc <> 0, MyConvertToCurrency((Disc - Cost) / Disc * 100), "0")
            End If
        Next
    End Sub

    Private Sub Txt_Weight_TextChanged(sender As Object, e As EventArgs) Handles Txt_WeightNet1.TextChanged, Txt_WeightNet2.TextChanged, Txt_WeightNet3.TextChanged, Txt_WeightNet4.TextChanged,
            Txt_WeightTare1.TextChanged, Txt_WeightTare2.TextChanged, Txt_WeightTare3.TextChanged, Txt_WeightTare4.TextChanged
        ' A value of 0 means net and tare are hidden, so gross is left as the user typed it.
        If WeightTareNet_Visible = 0 Then Exit Sub
        For Each Line As TextBox() In {New TextBox() {Txt_WeightNet1, Txt_WeightTare1, Txt_WeightGross1}, New TextBox() {Txt_WeightNet2, Txt_WeightTare2, Txt_WeightGross2},
                                       New TextBox() {Txt_WeightNet3, Txt_WeightTare3, Txt_WeightGross3}, New TextBox() {Txt_WeightNet4, Txt_WeightTare4, Txt_WeightGross4}}
            ' Gross is net plus tare. For example, net 1.25 and tare 0.3 give 1.55, which is then
            ' formatted by MyConvertToCurrency_X with 4 as its second argument.
            If Line.Contains(sender) Then Line(2).Text = MyConvertToCurrency_X(MyConvertToDecimal(Line(0).Text) + MyConvertToDecimal(Line(1).Text), 4)
        Next
    End Sub

    Private Sub Txt_UoM_TextChanged(sender As Object, e As EventArgs) Handles Txt_UoM1.TextChanged, Txt_UoM2.TextChanged, Txt_UoM3.TextChanged, Txt_UoM4.TextChanged
        ' The box turns pink as soon as its text is emptied and white again once something is
        ' typed.
        CType(sender, TextBox).BackColor = If(CType(sender, TextBox).Text = "", Color.Pink, Color.White)
    End Sub
End Class
