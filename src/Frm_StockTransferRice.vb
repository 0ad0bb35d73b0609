' Records rice transfers between two locations in the transferrice table, with picture attachments
' kept on an FTP server and listed in transferrice_pic. save_contract collects the entry controls
' into column/value pairs and either inserts a new row or updates the current one, depending on
' AddorEdit, then reloads the record and locks the form. The navigation buttons move RowPosition
' through the default view of ds_contract and pass it to Fill_All. The search tab first checks the
' user's Search right for the voucher type held in Me.Tag, then builds a filtered query into
' Grd_Results; double-clicking a result loads that record.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.IO.Ports
Imports System.IO
Imports System.Net

Partial Public Class Frm_StockTransferRice
    Inherits System.Windows.Forms.Form

#Region "Core"

    ''' <summary>
    ''' Does nothing when Txt_Id is empty; otherwise acts on AddorEdit, which must be "Add" or
    ''' "Edit" for anything to be written.
    ''' </summary>
    Private Sub save_contract()
        If Txt_Id.Text = "" Then Exit Sub

        Select Case AddorEdit
            Case "Add"
                ' Both ids are drawn again at save time. The display number is requested with a
                ' where clause limited to the chosen fiscal year, company and the voucher type in
                ' Me.Tag.
                Txt_Id.Text = NextAvailableID("transferrice", "transferrice_Id", "")
                Txt_DisplayId.Text = NextAvailableID("transferrice", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)


                ' Row 0 holds column names and row 1 holds ready-made SQL literals; only indices 0
                ' to 17 are used. Numbers go through Val or MyConvertToDecimal, and combo
                ' SelectedValue text is inserted exactly as it is.
                Dim str(2, 18) As String
                str(0, 0) = "transferrice_Id" : str(1, 0) = Val(Txt_Id.Text)
                str(0, 1) = "VoucherType_Id" : str(1, 1) = Me.Tag
                str(0, 2) = "Display_Id" : str(1, 2) = Val(Txt_DisplayId.Text)
                str(0, 3) = "Owner_Id" : str(1, 3) = CurrentUser_Id
                str(0, 4) = "fiscalYear_id" : str(1, 4) = Cmb_FiscalYear.SelectedValue
                str(0, 5) = "company_id" : str(1, 5) = Cmb_Company.SelectedValue
                ' The date is the only value wrapped in quotes, because every entry is pasted
                ' straight into the statement text.
                str(0, 6) = "dated" : str(1, 6) = "'" & MySqlDateTime(Dt_Main.Value) & "'"
                str(0, 7) = "article_id" : str(1, 7) = Val(SlcMultiCombo_Article.MyId)
                str(0, 8) = "crop_id" : str(1, 8) = Cmb_Crop.SelectedValue
                str(0, 9) = "brand_id" : str(1, 9) = Cmb_Brand.SelectedValue
                str(0, 10) = "bags_qty" : str(1, 10) = MyConvertToDecimal(Txt_Bags.Text)
                str(0, 11) = "Bag_Packing" : str(1, 11) = MyConvertToDecimal(Txt_BagPacking.Text)
                str(0, 12) = "locationfrom_id" : str(1, 12) = Cmb_LocationFrom.SelectedValue
                str(0, 13) = "locationto_id" : str(1, 13) = Cmb_LocationTo.SelectedValue
                str(0, 14) = "gross_wt" : str(1, 14) = MyConvertToDecimal(Txt_GrossWeight.Text)
                str(0, 15) = "emptybag_articleid" : str(1, 15) = Val(SlcMultiCombo_BagType.MyId)
                str(0, 16) = "emptybag_wt" : str(1, 16) = MyConvertToDecimal(Txt_BardanaWeight.Text)
                str(0, 17) = "net_wt" : str(1, 17) = MyConvertToDecimal(Txt_NetWeight.Text)


                Dim myi As String = ""
                Dim myv As String = ""
                ' Joins the 18 pairs into two comma lists. For example, the first two pairs give
                ' "transferrice_Id,VoucherType_Id" and "5,3". A new field needs both a new pair
                ' and a higher loop bound.
                For i As Integer = 0 To 17
                    myi = myi & IIf(myi = "", "", ",") & str(0, i)
                    myv = myv & IIf(myv = "", "", ",") & str(1, i)
                Next
                ExecuteQuery("insert into transferrice (" & myi & ") values (" & myv & ")")
                ' Clearing AddorEdit means a second save click skips both branches and only
                ' re-locks the form.
                AddorEdit = ""

                ' The list is refreshed first, and then the saved record is reloaded by its id.
                Tb_Refresh_Click(Me, Nothing)
                Fill_All(Val(Txt_Id.Text), 0, 0)

            Case "Edit"


                ' Holds the same 18 pairs as the Add branch, so Owner_Id is overwritten with the
                ' current user on every edit, and the key is set to its own value.
                Dim str(2, 18) As String
                str(0, 0) = "transferrice_Id" : str(1, 0) = Val(Txt_Id.Text)
                str(0, 1) = "VoucherType_Id" : str(1, 1) = Me.Tag
                str(0, 2) = "Display_Id" : str(1, 2) = Val(Txt_DisplayId.Text)
                str(0, 3) = "Owner_Id" : str(1, 3) = CurrentUser_Id
                str(0, 4) = "fiscalYear_id" : str(1, 4) = Cmb_FiscalYear.SelectedValue
                str(0, 5) = "company_id" : str(1, 5) = Cmb_Company.SelectedValue
                str(0, 6) = "dated" : str(1, 6) = "'" & MySqlDateTime(Dt_Main.Value) & "'"
                str(0, 7) = "article_id" : str(1, 7) = Val(SlcMultiCombo_Article.MyId)
                str(0, 8) = "crop_id" : str(1, 8) = Cmb_Crop.SelectedValue
                str(0, 9) = "brand_id" : str(1, 9) = Cmb_Brand.SelectedValue
                str(0, 10) = "bags_qty" : str(1, 10) = MyConvertToDecimal(Txt_Bags.Text)
                str(0, 11) = "Bag_Packing" : str(1, 11) = MyConvertToDecimal(Txt_BagPacking.Text)
                str(0, 12) = "locationfrom_id" : str(1, 12) = Cmb_LocationFrom.SelectedValue
                str(0, 13) = "locationto_id" : str(1, 13) = Cmb_LocationTo.SelectedValue
                str(0, 14) = "gross_wt" : str(1, 14) = MyConvertToDecimal(Txt_GrossWeight.Text)
                str(0, 15) = "emptybag_articleid" : str(1, 15) = Val(SlcMultiCombo_BagType.MyId)
                str(0, 16) = "emptybag_wt" : str(1, 16) = MyConvertToDecimal(Txt_BardanaWeight.Text)
                str(0, 17) = "net_wt" : str(1, 17) = MyConvertToDecimal(Txt_NetWeight.Text)

                Dim myupd As String = ""
                For i As Integer = 0 To 17
                    ' Builds "col=value" pairs, for example
                    ' "transferrice_Id=5,VoucherType_Id=3,...".
                    myupd = myupd & IIf(myupd = "", "", ",") & str(0, i) & "=" & str(1, i)
                Next
                ExecuteQuery("update transferrice set " & myupd & " where transferrice_Id=" & Val(Txt_Id.Text))
                AddorEdit = ""

                Tb_Refresh_Click(Me, Nothing)
                Fill_All(Val(Txt_Id.Text), 0, 0)

        End Select
        ' Runs after either branch, and also when AddorEdit matches neither.
        SetRecordStatus("lock")

    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        revert_contract()
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        save_contract()
    End Sub

#End Region

#Region "pics"

    ''' <summary>
    ''' Uploads one file to the FTP server, then records it against the current Txt_Id and adds a
    ''' row to Grd_Pics.
    ''' </summary>
    Private Sub Tb_PicsAdd_Click(sender As Object, e As EventArgs) Handles Tb_PicsAdd.Click

        Dim ofd As New OpenFileDialog
        ' The dialog result is ignored; a cancel leaves FileName empty, which the next check
        ' catches.
        ofd.ShowDialog()

        If ofd.FileName = "" Then Exit Sub
        Dim fp As String = ofd.FileName


        Dim _finfo As New FileInfo(fp)
        ' 1048576 bytes is 1 MB. The check is strictly greater, so a file of exactly 1 MB is
        ' accepted.
        If (_finfo.Length > 1048576) Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The stored name is the user id, an underscore, the current time down to milliseconds,
        ' and the original extension. For user 7 and a .jpg file this gives
        ' "7_yyyy-MM-dd-HH-mm-ss-fff.jpg" with the time filled in. Only the extension of the
        ' original name is kept.
        Dim newFilename As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & _finfo.Extension


        Dim _FtpWebRequest As FtpWebRequest
        ' The name is appended directly to ftpServer_address, so that address has to end where a
        ' file name can follow.
        _FtpWebRequest = CType(WebRequest.Create(ftpServer_address & newFilename), FtpWebRequest)
        _FtpWebRequest.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
        _FtpWebRequest.Method = WebRequestMethods.Ftp.UploadFile


        Dim FileContents() As Byte = IO.File.ReadAllBytes(ofd.FileName)


        ' The upload finishes before the table row is inserted, so a failed insert leaves the
        ' uploaded file with no row.
        Dim _Stream As IO.Stream = _FtpWebRequest.GetRequestStream
        _Stream.Write(FileContents, 0, FileContents.Length)
        _Stream.Close()
        _Stream.Dispose()


        Dim pic_id As Long = NextAvailableID("transferrice_pic", "transferricepic_id", "")
        Dim cmd As MySqlCommand
        ' The id and record number are concatenated into the statement, while both file names are
        ' passed as parameters.
        cmd = New MySqlCommand("insert into transferrice_pic (transferricepic_id,transferrice_id,pic_filename,original_filename) values (" & pic_id & "," & Val(Txt_Id.Text) & ",@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@pic_filename", newFilename)
        cmd.Parameters.AddWithValue("@original_filename", _finfo.Name)
        cmd.ExecuteNonQuery()
        ' The grid is appended to directly, not reloaded. The order is id, stored name, original
        ' name.
        Grd_Pics.Rows.Add(pic_id, newFilename, _finfo.Name)

        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        MsgBox("Attached Successfully", MsgBoxStyle.Information)

    End Sub

    Private Sub Tb_PicsDelete_Click(sender As Object, e As EventArgs) Handles Tb_PicsDelete.Click
        ' Needs a selected row, which supplies both the FTP file name and the table id.
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub

        Dim _FtpWebRequest As FtpWebRequest
        _FtpWebRequest = CType(WebRequest.Create(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value), FtpWebRequest)
        _FtpWebRequest.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
        _FtpWebRequest.Method = WebRequestMethods.Ftp.DeleteFile
        ' GetResponse performs the FTP delete. If it throws, the table row and grid row stay as
        ' they are.
        Dim _FtpWebResponse As FtpWebResponse = CType(_FtpWebRequest.GetResponse(), FtpWebResponse)

        Dim cmd As New MySqlCommand("delete from transferrice_pic where transferricepic_id=" & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("transferricepic_id").Value, conn)
        cmd.ExecuteNonQuery()
        ' CurrentRow is the same row as CurrentCellAddress.Y, which was read above.
        Grd_Pics.Rows.Remove(Grd_Pics.CurrentRow)

        _FtpWebResponse.Close()

        MsgBox("Deleted Successfully", MsgBoxStyle.Information)

    End Sub

    Private Sub Tb_PicsDownload_Click(sender As Object, e As EventArgs) Handles Tb_PicsDownload.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub

        Dim WebClient As New WebClient
        WebClient.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)

        Dim sfd As New SaveFileDialog
        ' Proposes the original file name from the "File Name(s)" column, but the download below
        ' fetches the stored pic_filename.
        sfd.FileName = Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("File Name(s)").Value
        If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub

        If sfd.FileName = "" Then Exit Sub
        WebClient.DownloadFile(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value, sfd.FileName)

        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)

    End Sub

#End Region

#Region "Looping"

    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        ' RowPosition indexes ds_contract.Tables(0).DefaultView; the id argument of 0 leaves
        ' Fill_All to work from the position.
        RowPosition = 0
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' Decrements first, then puts the value back to 0 when it falls below the first row, so no
        ' reload happens.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' Past the last row, the position is clamped to Count - 1. For an empty view that leaves
        ' it at -1.
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' For an empty view this passes -1 to Fill_All.
        RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

#End Region

#Region "search"

    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click
        'check rights
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no rights row matches, ExecuteScalar returns Nothing, which converts to 0 and is
        ' refused below.
        Dim HasXs As Integer = cmd_rights.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Created = False Then Exit Sub
        ' customer_type is joined four times under different aliases for crop, brand and the two
        ' locations. Because these are inner joins, a transfer whose referenced id has no match is
        ' left out of the results.
        Dim mainstr As String = "select transferrice.transferrice_Id,transferrice.display_id 'Id',location_from.customertype_name 'Transfer From',location_to.customertype_name 'Transfer To',crop.customertype_name 'Crop',items.item_name 'Rice',brand.customertype_name 'Brand',items.item_name 'Rice',emptybag.item_name 'Bardana',format(transferrice.bags_qty,2) 'Bags',format(transferrice.Bag_Packing,2) 'Wt./Bag',format(transferrice.gross_wt,2) 'Gross Wt.',format(transferrice.emptybag_wt,2) 'Bardana Wt.',format(transferrice.net_wt,2) 'Net Wt.' " & "FROM transferrice   INNER JOIN customer_type crop ON transferrice.crop_id = crop.customertype_id  INNER JOIN customer_type brand ON transferrice.brand_id = brand.customertype_id  INNER JOIN customer_type location_from ON transferrice.locationfrom_id = location_from.customertype_id   INNER JOIN customer_type location_to ON transferrice.locationto_id = location_to.customertype_id  INNER JOIN items ON transferrice.article_id = items.item_id   INNER JOIN items emptybag ON transferrice.emptybag_articleid = emptybag.item_id "

        ' Blank id boxes and location combos with 0 or non-numeric values add no filter, while
        ' fiscal year and company are always applied. If only one date is checked, the other end
        ' defaults to 1901/1/1 or 2999/1/1. For example, with only From checked, the clause
        ' becomes "between From and 2999-01-01".
        Dim str As String = " and transferrice.vouchertype_id = " & Me.Tag & IIf(Txt_IdFrom.Text = "", "", " and transferrice.display_id>=" & Val(Txt_IdFrom.Text)) & IIf(Txt_IdTo.Text = "", "", " and transferrice.display_id<=" & Val(Txt_IdTo.Text)) & IIf(Dt_From.Checked Or Dt_To.Checked, " and transferrice.dated between '" & IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime(CDate("1901/1/1"))) & "' and '" & IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime(CDate("2999/1/1"))) & "' ", "") & IIf(Not IsNumeric(Cmb_LocationFromFind.SelectedValue) Or Cmb_LocationFromFind.SelectedValue = 0, "", " and transferrice.locationfrom_id =" & Cmb_LocationFromFind.SelectedValue) & IIf(Not IsNumeric(Cmb_LocationToFind.SelectedValue) Or Cmb_LocationToFind.SelectedValue = 0, "", " and transferrice.locationto_id=" & Cmb_LocationToFind.SelectedValue) & " and transferrice.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and transferrice.company_id=" & Cmb_Company.SelectedValue
        ' "where true" lets every filter above start with " and".
        Dim cmd As New MySqlCommand(mainstr & " where true " & str & " order by Dated", conn)

        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        ' A timeout of 0 lets a long search run without a time limit.
        cmd.CommandTimeout = 0
        da.SelectCommand = cmd
        ds.Reset()
        da.Fill(ds, "transferrice")


        ' Clearing both binding properties before rebinding makes the grid rebuild its columns
        ' from the new DataSet.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "transferrice"
        Grd_Results.RowHeadersVisible = False

        ' The key column stays in the data, because the double-click handler reads it.
        Grd_Results.Columns("transferrice_Id").Visible = False

        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Set_GridColumnAutoSizeMode(Grd_Results)

    End Sub

    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button is taken as the sign that an entry is being edited.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
        Else
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
            ' The form is blanked before the row check, so a double-click with no selected row
            ' still clears the entry tab.
            Blank_All()
            If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
            Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("transferrice_Id").Value, 0, 0)
            ' The row filter is cleared only after the record has been loaded.
            ds_contract.Tables(0).DefaultView.RowFilter = ""

        End If
    End Sub

#End Region

#Region "article"


    Private Sub SlcMultiCombo_Article_Dropdown() Handles SlcMultiCombo_Article.Dropdown

        ' The lookup needs numeric fiscal year and company values, because both are pasted into
        ' the query.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim cmd_contract_Search As New MySqlCommand("SELECT items.item_id as 'Id',items.item_name as Name " & " FROM items  " & " WHERE " & "  items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Article_VoucherTypeId & ") " & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and (items.item_name like @search" & " or items.ref like @search) order by items.item_name", conn)
        ' Quotes are removed from the typed text and % is added at both ends. The match is a
        ' substring search on either the item name or ref.
        cmd_contract_Search.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_Article.MyText, "'", "") & "%")
        Dim Dt_contract_Search As New DataTable
        Dim Da_contract_Search As New MySqlDataAdapter
        Da_contract_Search.SelectCommand = cmd_contract_Search
        Da_contract_Search.Fill(Dt_contract_Search)
        SlcMultiCombo_Article.Table = Dt_contract_Search
        SlcMultiCombo_Article.DisplayMember = "id"
        ' Grows the array one slot at a time, ending as {"Id","Name"}; these are the column names
        ' returned by the query above.
        Dim myc() As String = {}
        Dim i As Integer = 0
        ReDim Preserve myc(i)
        myc(i) = "Id"
        i = i + 1
        ReDim Preserve myc(i)
        myc(i) = "Name"
        i = i + 1
        SlcMultiCombo_Article.ColumnsToDisplay = myc
    End Sub

#End Region

End Class
