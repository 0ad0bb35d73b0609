' Manages three floating panels on the sales-tax invoice form: picture attachments kept on an FTP
' server and listed in saletaxm_pic, asset tags for the selected invoice line kept in
' saletax_d_assettag, and a collapsible linked-transactions panel. Each panel is dragged by its
' label through MouseDown, MouseMove and MouseUp handlers that share the dragging, beginX and
' beginY fields, so a move only shifts a panel after a MouseDown has set them. On MouseUp the
' panel's Top and Left are stored in vouchertype_sizelocation per user and voucher type, under
' object id 7, 8 or 9, by updating an existing row or inserting a new one.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net
Imports System.Drawing.Color
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires on every key release on the form; when SaveDirect_Id is 1, Tab or Enter switches the
    ''' form to Edit mode and saves through save_saletax, passing the key event along.
    ''' </summary>
    Private Sub Frm_SaleTaxInvoice3_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        If (e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter) And SaveDirect_Id = 1 Then
            AddorEdit = "Edit"
            save_saletax(True, False, e)
        End If
    End Sub

#Region "Pics"

    Private Sub Lbl_Pics_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbl_Pics.MouseDown
        ' Records the pointer position inside the label at the start of a drag; MouseMove
        ' subtracts it so the grabbed point stays under the pointer.
        dragging = True
        beginX = e.X
        beginY = e.Y

    End Sub

    Private Sub Lbl_Pics_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbl_Pics.MouseMove
        If dragging = True Then
            ' The label moves with the panel, so e.X stays relative to the grab point; e.g. panel
            ' X 100, beginX 10, pointer at e.X 25 gives a new X of 100 + 25 - 10 = 115.
            Panel_Pics.Location = New Point(Panel_Pics.Location.X + e.X - beginX, Panel_Pics.Location.Y + e.Y - beginY)
            Me.Refresh()
        End If
    End Sub

    Private Sub Lbl_Pics_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbl_Pics.MouseUp
        dragging = False

        ' Checks for a saved position for object 7 for this voucher type (Me.Tag) and for the user
        ' whose name is in the login form's Txt_Id box.
        Dim DS As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=7 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If DS.Tables(0).Rows.Count > 0 Then
            ' A row exists, so it is overwritten; Left is backquoted because LEFT is a reserved
            ' word in MySQL.
            ExecuteQuery("update vouchertype_sizelocation set Top=" & Panel_Pics.Top & ",`Left`=" & Panel_Pics.Left & " where object_id=7 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ' No row yet, so one is inserted, with the user id resolved by the same subquery on
            ' users.
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",7," & Panel_Pics.Top & "," & Panel_Pics.Left & ") ")
        End If

    End Sub

    ''' <summary>
    ''' Attaches a picture: pick a file, reject it if over 1 MB, upload it by FTP under a generated
    ''' name, then record the stored and original names in saletaxm_pic and in the grid.
    ''' </summary>
    Private Sub Tb_PicsAdd_Click(sender As Object, e As EventArgs) Handles Tb_PicsAdd.Click
        Dim O As New OpenFileDialog
        O.ShowDialog()
        ' Cancelling the dialog leaves FileName empty, which ends the handler.
        If O.FileName = "" Then Exit Sub
        Dim fileName As String = O.FileName
        Dim inFile As FileInfo
        Dim request As FtpWebRequest
        Dim requestStream As Stream

        inFile = New FileInfo(fileName)
        ' 1048576 bytes is 1 MB; a file of exactly that size is still accepted.
        If inFile.Length > 1048576 Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The stored name is the user id, an underscore, a timestamp down to milliseconds and the
        ' original extension, so two uploads by one user only share a name if made in the same
        ' millisecond.
        Dim NewFileName As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & inFile.Extension

        request = DirectCast(WebRequest.Create(ftpServer_address & NewFileName), FtpWebRequest)
        request.Credentials = New NetworkCredential(My.Settings.InvoicePicturesFtp_User, My.Settings.InvoicePicturesFtp_Password)
        request.Method = WebRequestMethods.Ftp.UploadFile

        '-- Copy the contents of the file to the request stream.
        Dim fileContents As Byte() = IO.File.ReadAllBytes(O.FileName)

        ' The bytes reach the server as they are written to this stream; the Finally closes the
        ' stream even when Write throws.
        requestStream = request.GetRequestStream()
        Try
            requestStream.Write(fileContents, 0, fileContents.Length)
        Finally
            requestStream.Close()
            requestStream.Dispose()
        End Try

        ' The database row is written only after the upload code has run without an exception, and
        ' it is tied to the invoice id in Txt_Id.
        Dim Pictureman_id As Long = NextAvailableID("saletaxm_pic", "saletaxmpic_id", "")
        Dim MyCmd As New MySqlCommand("insert into saletaxm_pic (saletaxmpic_id,saletaxm_id,pic_filename,original_filename) values (" & Pictureman_id & "," & MyConvertToDecimal(Txt_Id.Text) & ",'" & MySqlHelper.EscapeString(NewFileName) & "','" & MySqlHelper.EscapeString(inFile.Name) & "')", conn)
        MyCmd.ExecuteNonQuery()
        ' Columns go in the order id, stored name, original name; delete and download read the
        ' stored name from pic_filename and the original from File Name(s).
        Grd_Pics.Rows.Add(Pictureman_id, NewFileName, inFile.Name)
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        MsgBox("Attached Successfully", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Deletes the file on the FTP server first; if GetResponse throws, the database row and grid
    ''' row are left as they are.
    ''' </summary>
    Private Sub Tb_PicsDelete_Click(sender As Object, e As EventArgs) Handles Tb_PicsDelete.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub

        ' The row's pic_filename cell holds the generated name used at upload, which is the file's
        ' name on the server.
        Dim request As FtpWebRequest = WebRequest.Create(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value)
        request.Credentials = New NetworkCredential(My.Settings.InvoicePicturesFtp_User, My.Settings.InvoicePicturesFtp_Password)
        request.Method = WebRequestMethods.Ftp.DeleteFile
        Dim response As FtpWebResponse = request.GetResponse()
        Try
            '-- delete the file in database

            Dim MyCmd As New MySqlCommand("delete from saletaxm_pic where saletaxmpic_id=" & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("custpic_id").Value, conn)
            ' Removes the picture's database row, then its grid row; the Finally closes the FTP
            ' response even if this fails.
            MyCmd.ExecuteNonQuery()

            Grd_Pics.Rows.Remove(Grd_Pics.CurrentRow)
        Finally
            response.Close()
        End Try
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)


    End Sub

    ''' <summary>
    ''' Downloads the selected picture: the save dialog is prefilled with the original file name,
    ''' while the file fetched is the stored name on the FTP server.
    ''' </summary>
    Private Sub Tb_PicsDownload_Click(sender As Object, e As EventArgs) Handles Tb_PicsDownload.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim request As New WebClient()
        request.Credentials = New NetworkCredential(My.Settings.InvoicePicturesFtp_User, My.Settings.InvoicePicturesFtp_Password)

        Dim S As New SaveFileDialog
        S.FileName = Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("File Name(s)").Value
        ' Closing or cancelling the dialog ends the handler without downloading.
        If S.ShowDialog() <> DialogResult.OK Then Exit Sub
        If S.FileName = "" Then Exit Sub
        request.DownloadFile(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value, S.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)


    End Sub
#End Region

    ''' <summary>
    ''' Starts dragging the asset-tag panel, using the same shared drag fields as the pictures
    ''' panel.
    ''' </summary>
    Private Sub Lbl_AssetTag_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbl_AssetTag.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y

    End Sub

    Private Sub Lbl_AssetTag_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbl_AssetTag.MouseMove
        If dragging = True Then
            ' Same offset arithmetic as the pictures panel, applied to Panel_AssetTags.
            Panel_AssetTags.Location = New Point(Panel_AssetTags.Location.X + e.X - beginX, Panel_AssetTags.Location.Y + e.Y - beginY)
            Me.Refresh()
        End If
    End Sub

    Private Sub Lbl_AssetTags_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbl_AssetTag.MouseUp
        dragging = False
        ' Same update-or-insert of the saved position, under object id 8.
        Dim DS As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=8 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If DS.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update vouchertype_sizelocation set Top=" & Panel_AssetTags.Top & ",`Left`=" & Panel_AssetTags.Left & " where object_id=8 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",8," & Panel_AssetTags.Top & "," & Panel_AssetTags.Left & ") ")
        End If
    End Sub

    ''' <summary>
    ''' Adds one asset tag to the invoice line selected in Grd_SaleTax, stores it, and appends it to
    ''' Grd_AssetTags.
    ''' </summary>
    Private Sub Tb_AssetTagAdd_Click(sender As Object, e As EventArgs) Handles Tb_AssetTagAdd.Click
        ' Stops once the line already has as many tags as its quantity; e.g. Qty 3 with 3 tags in
        ' the grid exits, while Qty 3 with 2 tags adds a third.
        If MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) <= Grd_AssetTags.RowCount Then Exit Sub

        Dim Last_AssetTagno As String = ""

        ' Serial_Default picks how the tag text is made; for 0 and 1 nothing is assigned, so the
        ' tag is saved with an empty serial.
        Select Case Serial_Default
            Case 0
            Case 1


            Case 2
                ' Item_Detail is called for the current line's item and rate unit; only its ref is
                ' used, as the tag prefix.
                Dim serial = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "", MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value), "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value), 0)
                Dim serialRef As String = MySqlHelper.EscapeString(serial.ref)
                ' Takes the four characters after ref plus its dash from every tag that starts
                ' with ref for the same fiscal year, company, voucher type and item, and returns
                ' the highest, or 0 when there are none; zero padding to four digits makes text
                ' order match number order.
                Dim D As DataSet = MyDataSet("select ifnull(max( mid(saletax_d_assettag.serial, instr(saletax_d_assettag.serial,'" & serialRef & "')+length('" & serialRef & "')+1, 4) ),0) from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join saletax_d_assettag on saletax_d.saletaxd_id=saletax_d_assettag.saletaxd_id where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag & " and saletax_d.item_id=" & MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value) & " and mid(saletax_d_assettag.serial,1, length('" & serialRef & "')) = '" & serialRef & "'", "saletax_d_assettag")
                ' E.g. ref AB with highest suffix 0007 gives AB-0008; with no earlier tags it
                ' gives AB-0001.
                Last_AssetTagno = serial.ref & "-" & Format(D.Tables(0).Rows(0).Item(0) + 1, "0000")

        End Select


        Dim saletaxdassetTagid As Long = NextAvailableID("saletax_d_assettag", "saletaxDassetTag_id", "")
        ' seq_id is the grid's row count before the add, so the first tag of a line gets 0;
        ' saletaxd_id comes from the line's Trans # cell.
        ExecuteQuery("insert into saletax_d_assettag (saletaxDassetTag_id,saletaxd_id,seq_id,Serial) values (" & saletaxdassetTagid & "," & MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value) & "," & Grd_AssetTags.RowCount & ",'" & MySqlHelper.EscapeString(Last_AssetTagno) & "')")

        Grd_AssetTags.Rows.Add(saletaxdassetTagid, Last_AssetTagno)
        Grd_AssetTags.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_AssetTags.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter


    End Sub

    Private Sub Tb_AssetTagDelete_Click(sender As Object, e As EventArgs) Handles Tb_AssetTagDelete.Click
        ' Does nothing when no tag row is selected.
        If Grd_AssetTags.CurrentCellAddress.Y < 0 Then Exit Sub

        ' Deletes the database row before the grid row, keyed by the row's saletaxDassetTag_id
        ' cell.
        ExecuteQuery("delete from saletax_d_assettag where saletaxDassetTag_id=" & Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("saletaxDassetTag_id").Value)
        Grd_AssetTags.Rows.Remove(Grd_AssetTags.CurrentRow)
    End Sub

    Private Sub Tb_AssetTagEdit_Click(sender As Object, e As EventArgs) Handles Tb_AssetTagEdit.Click
        If Grd_AssetTags.CurrentCellAddress.Y < 0 Then Exit Sub

        ' The prompt is prefilled with the current tag; Cancel returns an empty string, as does
        ' clearing the box, and both leave the tag unchanged.
        Dim NewAssetTag As String = InputBox("Enter new Asset-Tag", "Edit", Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("serial").Value)
        If NewAssetTag = "" Then Exit Sub

        ' Counts other tags with the same text in the same fiscal year and company, leaving out
        ' this tag's own row, so confirming an unchanged value is not reported as a duplicate.
        Dim DS As DataSet = MyDataSet("SELECT count(saletax_d_assettag.Serial)  FROM (saletax_d INNER JOIN saletax_d_assettag ON (saletax_d.saletaxd_id = saletax_d_assettag.saletaxd_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)  where saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & " and saletax_d_assettag.Serial='" & MySqlHelper.EscapeString(NewAssetTag) & "' and saletaxDassetTag_id <> " & Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("saletaxDassetTag_id").Value, "saletax_d_assettag")

        If DS.Tables(0).Rows(0).Item(0) > 0 Then
            MsgBox("Already found an asset with same tag", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The database is changed before the grid, so the grid shows the new tag only after the
        ' update has run.
        ExecuteQuery("update saletax_d_assettag set serial='" & MySqlHelper.EscapeString(NewAssetTag) & "' where saletaxDassetTag_id=" & Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("saletaxDassetTag_id").Value)
        Grd_AssetTags.Rows(Grd_AssetTags.CurrentCellAddress.Y).Cells("serial").Value = NewAssetTag

    End Sub

    Private Sub Grd_AssetTags_DoubleClick(sender As Object, e As EventArgs) Handles Grd_AssetTags.DoubleClick
        ' Double-clicking the tag grid opens the same edit prompt as the Edit button.
        Tb_AssetTagEdit_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Toggles the panel between 350 pixels high and collapsed to 3 pixels below the show/hide
    ''' button; any height other than 350 expands it, and LinkedTrans_HiddenShown records 1 for
    ''' shown and 0 for hidden.
    ''' </summary>
    Private Sub LinkedTrans_Toggle()
        If Panel_LinkedTrans.Height = 350 Then
            Panel_LinkedTrans.Height = Cmd_LinkedTransShowHide.Height + Cmd_LinkedTransShowHide.Top + 3
            LinkedTrans_HiddenShown = 0
        Else
            Panel_LinkedTrans.Height = 350
            LinkedTrans_HiddenShown = 1
        End If
    End Sub

    Private Sub Cmd_LinkedTransShowHide_Click(sender As Object, e As EventArgs) Handles Cmd_LinkedTransShowHide.Click
        LinkedTrans_Toggle()
    End Sub

    ''' <summary>
    ''' Handles both the panel and its label, so the panel can be dragged from either one.
    ''' </summary>
    Private Sub Panel_LinkedTrans_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel_LinkedTrans.MouseDown, Lbl_LinkedTrans.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    Private Sub Panel_LinkedTrans_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel_LinkedTrans.MouseMove, Lbl_LinkedTrans.MouseMove
        If dragging = True Then
            Panel_LinkedTrans.Location = New Point(Panel_LinkedTrans.Location.X + e.X - beginX, Panel_LinkedTrans.Location.Y + e.Y - beginY)
            Me.Refresh()
        End If
    End Sub

    Private Sub Panel_LinkedTrans_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel_LinkedTrans.MouseUp, Lbl_LinkedTrans.MouseUp
        dragging = False
        ' Brought to the front when dropped so it is drawn above the other panels.
        Panel_LinkedTrans.BringToFront()

        ' Same update-or-insert of the saved position, under object id 9, with commands run
        ' directly on conn.
        Dim DS As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=9 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If DS.Tables(0).Rows.Count > 0 Then
            Dim MyCmd As New MySqlCommand("update vouchertype_sizelocation set Top=" & Panel_LinkedTrans.Top & ",`Left`=" & Panel_LinkedTrans.Left & " where object_id=9 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", conn)
            MyCmd.ExecuteNonQuery()
        Else
            Dim MyCmd As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",9," & Panel_LinkedTrans.Top & "," & Panel_LinkedTrans.Left & ") ", conn)
            MyCmd.ExecuteNonQuery()
        End If

    End Sub

End Class
