' Prints item lists and barcode price tags for the items form, and handles its search filters,
' stock-balance view and result selection. Printing first checks the user's Print right, then
' picks a report by PrintType_Id. For list reports it builds a Crystal selection formula on the
' shared Frm_PrintPreview viewer. For sticker reports PrintBarcode fills temp_items, which the
' report reads: it calls GenerateBarcodes128 to write the barcode JPG that it then loads back from
' the temp folder. The search and stock handlers share form state such as ShowResult_Auto, Me.Tag
' and the item text boxes.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Looks up the Print right for the current user and the voucher type held in Me.Tag. If the
    ''' user has no matching rights row, ExecuteScalar returns Nothing, which becomes 0 in
    ''' HasRights, so the user sees a message and nothing is printed.
    ''' </summary>
    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Print.Click

        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = ?VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=?UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmd.Parameters.AddWithValue("?VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("?UserName", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmd.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim rptDoc As Object = Nothing
        ' Cases 1 to 6 restrict the list to this voucher type, fiscal year and company. Cases 3, 4
        ' and 5 also keep only postable items. Cases 7 and 8 first fill temp_items for sticker
        ' reports. Any other PrintType_Id leaves rptDoc as Nothing, and the preview opens with no
        ' report.
        Select Case PrintType_Id
            Case 1
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{items.VoucherType_Id} = " & _
            Common.MyConvertToDecimal(Vouchertype_id) & " AND {items.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and {items.companies_id} = " & Cmb_Companies.SelectedValue
                rptDoc = New Dsr_ItemsList()

            Case 2
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{items.VoucherType_Id} = " & _
Common.MyConvertToDecimal(Vouchertype_id) & " AND {items.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and {items.companies_id} = " & Cmb_Companies.SelectedValue
                rptDoc = New Dsr_ItemsListWithOB_()

            Case 3
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{items.VoucherType_Id} = " & _
Common.MyConvertToDecimal(Vouchertype_id) & " AND {items.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and {items.companies_id} = " & Cmb_Companies.SelectedValue
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " and {items.ispostable}=1 "

                rptDoc = New Dsr_ItemsListUnGrouped()

            Case 4
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{items.VoucherType_Id} = " & _
                                Common.MyConvertToDecimal(Vouchertype_id) & " AND {items.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and {items.companies_id} = " & Cmb_Companies.SelectedValue
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " AND {ITEMS.ISPOSTABLE}=1"
                rptDoc = New Dsr_ItemsListGrouped()

            Case 5
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{items.VoucherType_Id} = " & _
                                Common.MyConvertToDecimal(Vouchertype_id) & " AND {items.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and {items.companies_id} = " & Cmb_Companies.SelectedValue
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = Frm_PrintPreview.rpt_Viewer.SelectionFormula & " AND {ITEMS.ISPOSTABLE}=1"
                rptDoc = New Dsr_ItemsList_G1()

            Case 6
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{items.VoucherType_Id} = " & _
                                Common.MyConvertToDecimal(Vouchertype_id) & " AND {items.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and {items.companies_id} = " & Cmb_Companies.SelectedValue
                rptDoc = New Dsr_ItemList_Hierarchal()


            Case 7

                ' A count of zero ends the handler before temp_items or the preview is touched.
                Dim NoOfStickers As Integer
                NoOfStickers = MyConvertToDecimal(InputBox("Number of Stickers", , 1))
                If NoOfStickers = 0 Then Exit Sub

                ' The tag is printed at the first discounted price with no prefix. PrintBarcode
                ' must run before the report is created, because the report reads the rows it
                ' writes.
                PrintBarcode(NoOfStickers, MyConvertToDecimal(Txt_DiscPrice1.Text))
                rptDoc = New Dsr_ItemPriceTag_3up_Code128_Without_MRP()
                CType(rptDoc.ReportDefinition.ReportObjects.Item("TxtCompanyName"), TextObject).Text = Cmb_Companies.Text
            Case 8

                Dim NoOfStickers As Integer
                NoOfStickers = MyConvertToDecimal(InputBox("Number of Stickers", , 1))
                If NoOfStickers = 0 Then Exit Sub

                ' The rate prompt defaults to the first discounted price. A zero rate cancels the
                ' print.
                Dim RateToPrint As Decimal
                RateToPrint = MyConvertToDecimal(InputBox("Rate to Print", , MyConvertToDecimal(Txt_DiscPrice1.Text)))
                If RateToPrint = 0 Then Exit Sub

                PrintBarcode(NoOfStickers, RateToPrint, Prefix:=barcode_prefix)
                rptDoc = New Dsr_ItemPriceTag_2up_Code128_JalsaRo()
                CType(rptDoc.ReportDefinition.ReportObjects.Item("TxtCompanyName"), TextObject).Text = Cmb_Companies.Text


        End Select
        ' Every case that does not exit early shares the single preview form, which is shown as a
        ' child of mdiMain.
        Frm_PrintPreview.rpt_Viewer.ReportSource = rptDoc

        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub
    ''' <summary>
    ''' Replaces everything in temp_items with NoOfStickers identical rows for the current item,
    ''' then attaches the barcode image to them. The id and part_no are Prefix followed by the
    ''' display id padded to five digits. For example, display id 42 with Prefix "" gives "00042".
    ''' </summary>
    Private Sub PrintBarcode(ByVal NoOfStickers As Integer, ByVal RateToPrint As Decimal, Optional ByVal Prefix As String = "")

        Dim str As String
        Dim ds As DataSet

        Dim cmd As MySqlCommand
        Dim cmd2 As MySqlCommand

        Dim query As String
        Dim InsertStr As String
        ' Clears rows left from any earlier print, so the report sees only this item's stickers.
        cmd = New MySqlCommand("delete from temp_items", conn)
        cmd.ExecuteNonQuery()

        InsertStr = ""
        Dim FieldList As String = ""

        ' Row 0 of the array holds the column names and row 1 holds the matching parameter names.
        ' The two loops below read them in the same order, so column names and values stay lined
        ' up.
        Dim qry(2, 5) As String
        ' Writes the barcode JPG to the temp folder under the same text used for the id. The read
        ' loop below opens it by that name, so this call must come first.
        GenerateBarcodes128(Prefix & MyConvertToDecimal(Txt_DisplayId.Text).ToString("00000"))

        qry(0, 0) = "id"
        qry(1, 0) = "?id"


        qry(0, 1) = "part_no"

        qry(1, 1) = "?part_no"

        qry(0, 2) = "name"
        qry(1, 2) = "?name"

        qry(0, 3) = "mrp"
        qry(1, 3) = "?mrp"

        qry(0, 4) = "disc_rate"
        qry(1, 4) = "?disc_rate"

        query = "("
        Dim j As Integer = 0
        For j = 0 To 4
            query = query & IIf(query = "(", "", ",") & qry(1, j)
        Next
        query = query & ")"

        ' Repeats the same placeholder group once per sticker. With three stickers, InsertStr
        ' becomes "(?id,?part_no,?name,?mrp,?disc_rate),(...),(...)". Every row binds the same
        ' parameters, so all rows are identical.
        For i As Integer = 1 To NoOfStickers

            InsertStr = InsertStr & IIf(InsertStr = "", "", ",") & query
        Next


        For j = 0 To 4
            FieldList = FieldList & IIf(FieldList = "", "", ",") & qry(0, j)
        Next

        cmd = New MySqlCommand("insert into temp_items (" & FieldList & ") values " & InsertStr, conn)
        cmd.Parameters.AddWithValue("?id", Prefix & MyConvertToDecimal(Txt_DisplayId.Text).ToString("00000"))
        cmd.Parameters.AddWithValue("?part_no", Prefix & MyConvertToDecimal(Txt_DisplayId.Text).ToString("00000"))
        cmd.Parameters.AddWithValue("?name", Txt_Name.Text)
        cmd.Parameters.AddWithValue("?mrp", MyConvertToDecimal(Txt_RetailPrice1.Text))
        cmd.Parameters.AddWithValue("?disc_rate", MyConvertToDecimal(RateToPrint))
        cmd.ExecuteNonQuery()


        ' All inserted rows share one ID, so the loop normally runs once. The update then sets the
        ' picture on every sticker row together.
        ds = MyDataSet("select distinct ID from temp_items", "temp_items")
        For k As Integer = 0 To ds.Tables(0).Rows.Count - 1

            ' The path must match the one built in GenerateBarcodes128: the temp path, a
            ' backslash, the id and ".jpg".
            Dim fs As New IO.FileStream(IO.Path.GetTempPath() & "\" & ds.Tables(0).Rows(k).Item("ID") & ".jpg", IO.FileMode.Open, IO.FileAccess.Read)
            Dim Length As UInteger = fs.Length
            Dim ImageFile(CInt(Length) - 1) As Byte
            fs.Read(ImageFile, 0, Length)
            fs.Close()

            str = "update temp_items set pic = ?File where ID=?Id"
            cmd2 = New MySqlCommand(str, conn)
            cmd2.Parameters.AddWithValue("?File", ImageFile)
            cmd2.Parameters.AddWithValue("?Id", ds.Tables(0).Rows(k).Item("ID"))
            cmd2.ExecuteNonQuery()

        Next


    End Sub


    ''' <summary>
    ''' Encodes the text as a 300 by 100 Code128 image, black on white and centred with no text
    ''' label. It shows the image as the background of the barcode control and saves it as a JPG in
    ''' the temp folder, named after the text. PrintBarcode depends on that file name.
    ''' </summary>
    Public Sub GenerateBarcodes128(ByVal TextToPrint As String)

        Dim BarcodeGenerator As New BarcodeLib.Barcode

        Dim BarcodeWidth As Integer = Convert.ToInt32(300)
        Dim BarcodeHeight As Integer = Convert.ToInt32(100)

        Dim Barcodetype As BarcodeLib.TYPE

        BarcodeGenerator.Alignment = BarcodeLib.AlignmentPositions.CENTER
        Barcodetype = BarcodeLib.TYPE.CODE128

        BarcodeGenerator.BarWidth = Nothing
        BarcodeGenerator.AspectRatio = Nothing
        BarcodeGenerator.IncludeLabel = False
        BarcodeGenerator.RotateFlipType = RotateFlipType.RotateNoneFlipNone

        ' IncludeLabel is False, so this position has no visible effect.
        BarcodeGenerator.LabelPosition = BarcodeLib.LabelPositions.TOPLEFT

        barcode.BackgroundImage = BarcodeGenerator.Encode(Barcodetype, TextToPrint, Color.Black, Color.White, BarcodeWidth, BarcodeHeight)

        BarcodeGenerator.SaveImage(IO.Path.GetTempPath() & "\" & TextToPrint & ".jpg", BarcodeLib.SaveTypes.JPG)


    End Sub


    ''' <summary>
    ''' Lets through only digits, the decimal point and backspace (character code 8). Setting
    ''' Handled to True suppresses any other key.
    ''' </summary>
    Private Sub Txt_TxtBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim validFlag As String
        validFlag = "0123456789."
        If Asc(e.KeyChar) = 8 Then

        Else
            If validFlag.IndexOf(e.KeyChar) = -1 Then
                e.Handled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each filter checkbox enables its matching filter control. When ShowResult_Auto is 1, it also
    ''' reruns the search at once so the results follow the filter.
    ''' </summary>
    Private Sub Chk_ItemCategoryFind_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_ItemCategoryFind.CheckedChanged
        Cmb_ItemsCategoryFind.Enabled = sender.checked
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)

    End Sub

    Private Sub Chk_ItemsHeadOfAccountFind_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_ItemsHeadOfAccountFind.CheckedChanged
        SlcMultiCombo_ItemsHeadOfAccountFind.Enabled = sender.checked
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)
    End Sub

    Private Sub ChkBrandFind_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Cmb_BrandFind.Enabled = sender.checked
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)

    End Sub

    Private Sub Chk_BrandCustFind_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_BrandCustFind.CheckedChanged
        SlcMultiCombo_BrandFind.Enabled = sender.checked
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)

    End Sub

    Private Sub Chk_OriginFind_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_OriginFind.CheckedChanged
        Cmb_OriginFind.Enabled = sender.checked
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)
    End Sub

    Private Sub Chk_Group1Find_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Group1Find.CheckedChanged
        Cmb_Group1Find.Enabled = sender.checked
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)

    End Sub

    Private Sub Chk_Group2Find_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Group2Find.CheckedChanged
        Cmb_Group2Find.Enabled = sender.checked
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Pressing Enter in the barcode box starts the barcode lookup, so a scanner that ends each
    ''' scan with Enter triggers a search.
    ''' </summary>
    Private Sub Txt_barcodeFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_barcodeFind.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SearchByBarcode(Txt_barcodeFind.Text)
        End If

    End Sub


    ''' <summary>
    ''' Until Created is true, text changes are ignored, so values set while the form is being built
    ''' do not start a search.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_VoucherIdFrom.TextChanged
        If Not CBool(Created) Then
            Return
        End If

        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Guards the list tab with the Search right, using the same lookup as printing. If the right
    ''' is missing, the user is sent back to the entry tab.
    ''' </summary>
    Private Sub Tab_mainList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_mainList.Enter

        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = ?VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=?UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("?VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("?UserName", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmd.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
            Exit Sub
        End If
        Common.Log(Me.Tag, "ENTER LIST SELECTED", "")
        Txt_ItemFind.Focus()
    End Sub



    ''' <summary>
    ''' The button is disabled while the balance loads, which blocks repeat clicks. The ledger grid
    ''' is emptied because it belongs to whichever balance row was double-clicked before. A location
    ''' of 0 is passed when location filtering is off.
    ''' </summary>
    Private Sub Cmd_ShowItemHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowItemHistory.Click
        Common.Log(Me.Tag, "SHOW ITEM STOCK BALANCE", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")
        Cmd_ShowItemHistory.Enabled = False

        Grd_ItemStockLedger.RowCount = 0

        Common.show_ItemBalance(Grd_ItemStockBalance, IIf(Chk_Location.Checked, Cmb_Location.SelectedValue, 0), MyConvertToDecimal(Txt_ItemId.Text), Now, "", _
        Serialized_Inventory, SerialNumber_Caption, Attrib1_Caption, Attrib2_Caption, Attrib3_Caption, Attrib4_Caption, Attrib5_Caption, StockEntries, Not ItemBalanceCPL_Visible = 0)

        Dim sumQty As Integer = 0
        Dim sumSerial As Integer = 0
        Dim sumCPL As Integer = 0

        Dim x As Integer
        ' Adds up the quantity column, cell index 2, of the balance grid into an Integer total.
        For x = 0 To Grd_ItemStockBalance.RowCount - 1
            sumQty = sumQty + Grd_ItemStockBalance.Rows(x).Cells(2).Value
        Next
        Txt_ItemBalanceC.Text = sumQty

        If ItemBalanceCPL_Visible = 1 Then
            ' The CPL figure is worked out from the item id and the total just written to
            ' Txt_ItemBalanceC, read back as a number.
            Txt_ItemsBalQtyCPL.Text = ItemBal_CPL(MyConvertToDecimal(Txt_ItemId.Text), MyConvertToDecimal(Txt_ItemBalanceC.Text))
        Else
            Txt_ItemsBalQtyCPL.Text = ""
        End If
        Cmd_ShowItemHistory.Enabled = True
    End Sub


    Private Sub Grd_ItemHistory_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' A CurrentCellAddress.Y below zero means no row is current, so nothing is opened.
        If Not Grd_ItemStockLedger.CurrentCellAddress.Y >= 0 Then Exit Sub

        DefaultTransactionToOpen_Id = Grd_ItemStockLedger.Rows(Grd_ItemStockLedger.CurrentCellAddress.Y).Cells(13).Value
        Open_Voucher(Grd_ItemStockLedger.Rows(Grd_ItemStockLedger.CurrentCellAddress.Y).Cells(14).Value)

    End Sub

    ''' <summary>
    ''' Fills the ledger grid for the double-clicked balance row, using its cell 0 and cell 4 values
    ''' along with the current item id.
    ''' </summary>
    Private Sub Grd_ItemStockBalance_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_ItemStockBalance.DoubleClick

        If Not Grd_ItemStockBalance.CurrentCellAddress.Y >= 0 Then Exit Sub

        Common.Log(Me.Tag, "SHOW ITEM STOCK LEDGER", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

        Show_ItemHistory(Grd_ItemStockLedger, Grd_ItemStockBalance.Rows(Grd_ItemStockBalance.CurrentCellAddress.Y).Cells(0).Value, _
        MyConvertToDecimal(Txt_ItemId.Text), Grd_ItemStockBalance.Rows(Grd_ItemStockBalance.CurrentCellAddress.Y).Cells(4).Value, Now, Serialized_Inventory, SerialNumber_Caption, Attrib1_Caption, Attrib2_Caption, Attrib3_Caption, _
        Attrib4_Caption, Attrib5_Caption, StockEntries, 0, Not ItemBalanceCPL_Visible = 0)

    End Sub


    Private Sub Chk_Location_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Location.CheckedChanged

        ' CheckState converts to Boolean, so both Checked and Indeterminate enable the location
        ' list.
        Cmb_Location.Enabled = Chk_Location.CheckState

    End Sub

    ''' <summary>
    ''' A click in the Selected column flips that row's check and moves the selected count shown in
    ''' the status bar up or down by one. The row is taken from CurrentCellAddress, not from the
    ''' event arguments.
    ''' </summary>
    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        If Grd_Results.CurrentCellAddress.X = Grd_Results.Columns("Selected").Index Then
            Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value = Not CBool(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value)
            Dim editedCheckState As Boolean = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value

            If editedCheckState = True Then
                Tb_StatusSelectedCount.Text = Common.MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
            Else
                Tb_StatusSelectedCount.Text = Common.MyConvertToDecimal(Tb_StatusSelectedCount.Text) - 1
            End If
        End If
    End Sub

    Private Sub Grd_Results_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_Results.RowEnter
        ' Shows the current row as a 1-based position.
        Txt_StandingAt.Text = e.RowIndex + 1
    End Sub

    ''' <summary>
    ''' DoEvents after each row keeps the form responsive on long result lists. Afterwards the
    ''' selected count is copied from the total count text rather than counted.
    ''' </summary>
    Private Sub Tb_ActionSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectAll.Click
        Common.Log(Me.Tag, "SELECT-ALL SELECTED", "")
        Dim i As Integer
        For i = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(i).Cells("Selected").Value = True
            System.Windows.Forms.Application.DoEvents()
        Next
        Tb_StatusSelectedCount.Text = Tb_StatusTotalCount.Text
    End Sub


End Class
