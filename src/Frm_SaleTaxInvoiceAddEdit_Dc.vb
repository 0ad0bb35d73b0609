''' <summary>
''' A picker dialog that lets the user filter uninvoiced rows and copy the chosen ones into the
''' detail grid of the Frm_SaleTaxInvoice held in SourceForm. On load it reads the source form's
''' barcode and serialized-inventory settings to show or collapse filter fields, then has the source
''' form configure the results grid. Show Results builds a SQL criteria fragment from the filters
''' and passes it, with the raw filter values, to SourceForm.Fill_Detail, which fills
''' Grd_UnInvoicedDCs. Double-click or Space copies the current result row into
''' SourceForm.Grd_SaleTax unless that transaction is already linked there. SourceForm must be set
''' before the form loads, because every handler reads it.
''' </summary>
Public Class Frm_SaleTaxInvoiceAddEdit_Dc
    ''' <summary>
    ''' Supplies the captions, visibility flags, company and fiscal-year selections, lookup routines
    ''' and the target grid.
    ''' </summary>
    Public SourceForm As Frm_SaleTaxInvoice

    Private Sub Frm_SaleTaxInvoiceAddEdit_Dc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Row >= 0 guard applies only when the barcode label sits in the layout. BarcodeActive
        ' 0 collapses that row to height 0 and 1 sets it to 26. Any other value leaves the row
        ' height as designed.
        If Tlp_Item.GetPositionFromControl(Lbl_ItemBarcode).Row >= 0 And SourceForm.BarcodeActive = 0 Then
            Tlp_Item.RowStyles.Item(Tlp_Item.GetPositionFromControl(Lbl_ItemBarcode).Row).Height = 0
        End If
        If Tlp_Item.GetPositionFromControl(Lbl_ItemBarcode).Row >= 0 And SourceForm.BarcodeActive = 1 Then
            Tlp_Item.RowStyles.Item(Tlp_Item.GetPositionFromControl(Lbl_ItemBarcode).Row).Height = 26
        End If
        Lbl_ItemBarcode.Text = SourceForm.Barcode_Caption
        Lbl_ItemBarcode.Visible = IIf(SourceForm.BarcodeActive = 1, True, False)
        Txt_Barcode.Visible = Lbl_ItemBarcode.Visible

        ' Each attribute column is shown only when its caption is non-empty and its visibility
        ' flag is 1. Otherwise the else branch zeroes that column's width so the remaining columns
        ' close up, and it does not touch the controls' Visible property.
        If SourceForm.Serialized_Inventory = 1 Then
            If Len(SourceForm.SerialNumber_Caption) > 0 And SourceForm.Serial_visible = 1 Then
                Lbl_Serial.Visible = True
                Lbl_Serial.Text = SourceForm.SerialNumber_Caption
                Txt_Serial.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles(0).Width = 0
            End If

            If Len(SourceForm.Attrib1_Caption) > 0 And SourceForm.Attrib1_Visible = 1 Then
                Lbl_Attrib1.Visible = True
                Lbl_Attrib1.Text = SourceForm.Attrib1_Caption
                ' Attrib1 is filtered as a date range, so it gets two pickers instead of a combo.
                Dt_ExpiryFrom.Visible = True
                Dt_ExpiryTo.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles(1).Width = 0
            End If

            If Len(SourceForm.Attrib2_Caption) > 0 And SourceForm.Attrib2_Visible = 1 Then
                Lbl_Attrib2.Visible = True
                Lbl_Attrib2.Text = SourceForm.Attrib2_Caption
                Cmb_Attrib2.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles(2).Width = 0
            End If

            If Len(SourceForm.Attrib3_Caption) > 0 And SourceForm.Attrib3_Visible = 1 Then
                Lbl_Attrib3.Visible = True
                Lbl_Attrib3.Text = SourceForm.Attrib3_Caption
                Cmb_Attrib3.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles(3).Width = 0
            End If

            If Len(SourceForm.Attrib4_Caption) > 0 And SourceForm.Attrib4_Visible = 1 Then
                Lbl_Attrib4.Visible = True
                Lbl_Attrib4.Text = SourceForm.Attrib4_Caption
                Cmb_Attrib4.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles(4).Width = 0
            End If

            If Len(SourceForm.Attrib5_Caption) > 0 And SourceForm.Attrib5_Visible = 1 Then
                Lbl_Attrib5.Visible = True
                Lbl_Attrib5.Text = SourceForm.Attrib5_Caption
                Cmb_Attrib5.Visible = True
            Else
                Tlp_SerializedInventory.ColumnStyles(5).Width = 0
            End If
        Else
            ' Without serialized inventory, the whole serial and attribute panel is hidden.
            Tlp_SerializedInventory.Visible = False
        End If

        ' The source form configures the results grid before any results are loaded into it.
        SourceForm.SetupDetailGrid(Grd_UnInvoicedDCs, True)

        ' Value 1 keeps the default position. Value 2 centres the form horizontally on the first
        ' screen's working area and sets Top to 50. For example, a 1920-wide area and an 800-wide
        ' form give Left = 960 - 400 = 560.
        Select Case SourceForm.DetailScreenAppearance
            Case 1
            Case 2
                Me.Left = Screen.AllScreens(0).WorkingArea.Width / 2 - Me.Width / 2
                Me.Top = 50
        End Select

    End Sub
    ''' <summary>
    ''' The list is rebuilt on every open. The attribute number comes from the last character of the
    ''' combo's name, so Cmb_Attrib3 queries attrib3. Values are the union from items_opening and
    ''' saletax_d, limited to items of the company and fiscal year selected on the source form.
    ''' DISTINCT drops duplicates.
    ''' </summary>
    Private Sub Cmb_Attrib_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Attrib2.DropDown, Cmb_Attrib3.DropDown, Cmb_Attrib4.DropDown, Cmb_Attrib5.DropDown
        ' Clearing first keeps repeated openings from accumulating entries.
        sender.Items.Clear()
        Dim myConn As New MySql.Data.MySqlClient.MySqlConnection(myConnectionString)
        myConn.Open()

        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim dt As MySql.Data.MySqlClient.MySqlCommand
        dt = New MySql.Data.MySqlClient.MySqlCommand("SELECT DISTINCT derivedtbl_1.attrib" & Right(sender.name, 1) & " FROM " & _
                                                     "(SELECT attrib" & Right(sender.name, 1) & ",item_id " & _
                                                     "FROM items_opening " & _
                                                     "UNION Select attrib" & Right(sender.name, 1) & ",item_id FROM saletax_d) derivedtbl_1 " & _
                                                     "INNER JOIN items ON derivedtbl_1.item_id = items.item_id " & _
                                                     "where items.companies_id=" & MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue) & _
                                                     " and items.fiscalyear_Id=" & MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " ", conn)

        dr = dt.ExecuteReader
        Do While dr.Read() 'within each item
            sender.Items.Add(dr(0))
        Loop
        dr.Close()
        myConn.Close()
        ' The list is sorted only after all values are added.
        sender.Sorted = True
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ' The button is disabled while the query runs, so repeated clicks cannot start overlapping
        ' fills.
        Cmd_ShowResults.Enabled = False
        Dim strCriteria As Object
        ' Each filter appends an " and ..." clause only when set. An item id of 0 or less, or an
        ' empty text box or combo, adds nothing. Text values go through SqlText before being
        ' quoted.
        strCriteria = IIf(SlcMultiCombo_Item.MyId <= 0, "", " and saletax_d.item_id =" & SlcMultiCombo_Item.MyId)
        strCriteria = strCriteria & IIf(Txt_Serial.Text = "", "", " and saletax_d.Serial = '" & SqlText(Txt_Serial.Text) & "' ")
        ' Checking either date picker turns on the Attrib1 range. An unchecked bound falls back to
        ' the fixed far-past or far-future date. The upper bound is the To day plus one day, minus
        ' one second, so the whole To day is included up to 23:59:59.
        Dim condition As Boolean = (Dt_ExpiryFrom.Checked = True Or Dt_ExpiryTo.Checked = True)
        strCriteria = strCriteria & IIf(condition, " and saletax_d.Attrib1 between '" & _
                                         IIf(Dt_ExpiryFrom.Checked, MySqlDateTime(Dt_ExpiryFrom.Value.Date), MySqlDateTime(CDate("1901/1/1"))) & _
                                         "' and '" & _
                                         IIf(Dt_ExpiryTo.Checked, MySqlDateTime(DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Dt_ExpiryTo.Value.Date))), MySqlDateTime(CDate("2999/1/1"))) & _
                                         "' ", "")
        strCriteria = strCriteria & IIf(Cmb_Attrib2.Text = "", "", " and saletax_d.Attrib2 = '" & SqlText(Cmb_Attrib2.Text) & "' ")
        strCriteria = strCriteria & IIf(Cmb_Attrib3.Text = "", "", " and saletax_d.Attrib3 = '" & SqlText(Cmb_Attrib3.Text) & "' ")
        strCriteria = strCriteria & IIf(Cmb_Attrib4.Text = "", "", " and saletax_d.Attrib4 = '" & SqlText(Cmb_Attrib4.Text) & "' ")
        strCriteria = strCriteria & IIf(Cmb_Attrib5.Text = "", "", " and saletax_d.Attrib5 = '" & SqlText(Cmb_Attrib5.Text) & "' ")

        ' Results land in Grd_UnInvoicedDCs.
        SourceForm.Fill_Detail(0, 0, 0, _
                               True, strCriteria, Grd_UnInvoicedDCs, 0, 0, SlcMultiCombo_Item.MyId, Txt_Serial.Text, _
                               Cmb_Attrib2.Text, Cmb_Attrib3.Text, Cmb_Attrib4.Text, Cmb_Attrib5.Text)
        Cmd_ShowResults.Enabled = True
    End Sub
    ''' <summary>
    ''' Backslashes are doubled and single quotes doubled so the value stays inside a MySQL string
    ''' literal. For example, a'b\c becomes a''b\\c.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Replace(Value, "\", "\\"), "'", "''")
    End Function
    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        ' MyId holds the item id that Show Results filters on. MyText holds the name shown in the
        ' picker.
        SlcMultiCombo_Item.MyId = SlcMultiCombo_Item.SelectedRow.Item("Id")
        SlcMultiCombo_Item.MyText = SlcMultiCombo_Item.SelectedRow.Item("Name")
    End Sub
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' The query needs numeric company and fiscal-year ids, so it is skipped until both are
        ' selected on the source form.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        Dim dt As New MySql.Data.MySqlClient.MySqlCommand("SELECT item_id as 'Id', " & _
                                                         "items.display_id as `#`, " & _
                                                         "item_name as Name " & _
                                                         IIf(SourceForm.BarcodeActive = 1, " , barcode as Barcode", "") & _
                                                         " FROM items WHERE  items.companies_id=" & SourceForm.Cmb_Company.SelectedValue & _
                                                         " and items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & _
                                                         " and vouchertype_id in (" & SourceForm.Item_VoucherTypeId & ") " & _
                                                         "and (barcode like @SearchText " & _
                                                         "or item_name like @SearchText) order by item_name", conn)
        ' The typed text is wrapped in % wildcards with single quotes removed. It matches anywhere
        ' in either the barcode or the item name.
        dt.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")

        Dim dt_Item As New DataTable
        Dim da_Item As New MySql.Data.MySqlClient.MySqlDataAdapter

        da_Item.SelectCommand = dt
        da_Item.Fill(dt_Item)

        SlcMultiCombo_Item.Table = dt_Item
        SlcMultiCombo_Item.DisplayMember = "id"

        ' ColHeader grows one slot per column and mirrors the SELECT list. The Barcode heading is
        ' added only when the barcode column was selected: four headings when barcodes are active,
        ' otherwise three.
        Dim ColHeader() As String = {}
        Dim ColCount As Integer = 0

        ReDim Preserve ColHeader(ColCount)
        ColHeader(ColCount) = "Id"
        ColCount = ColCount + 1
        ReDim Preserve ColHeader(ColCount)
        ColHeader(ColCount) = "#"
        ColCount = ColCount + 1
        ReDim Preserve ColHeader(ColCount)
        ColHeader(ColCount) = "Name"
        ColCount = ColCount + 1
        If SourceForm.BarcodeActive = 1 Then
            ReDim Preserve ColHeader(ColCount)
            ColHeader(ColCount) = "Barcode"
            ColCount = ColCount + 1
        End If

        SlcMultiCombo_Item.ColumnsToDisplay = ColHeader
    End Sub
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' Disposing closes the dialog without copying anything.
        Me.Dispose()
    End Sub
    Private Sub Grd_UnInvoicedDCs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_UnInvoicedDCs.DoubleClick
        ' An empty grid has no current row to pick.
        If Grd_UnInvoicedDCs.RowCount = 0 Then Exit Sub

        With Grd_UnInvoicedDCs
            'Check if already picked

            For rowCounter As Integer = 0 To SourceForm.Grd_SaleTax.Rows.Count - 1
                ' Only visible rows of the invoice grid are compared. A source transaction whose
                ' earlier copy is hidden can therefore be picked again. The match is the invoice
                ' row's DC cell against the result row's Trans #.
                If SourceForm.Grd_SaleTax.Rows(rowCounter).Visible = True And SourceForm.Grd_SaleTax.Rows(rowCounter).Cells("DC").Value = .Rows(.CurrentCellAddress.Y).Cells("Trans #").Value Then
                    MsgBox("Already found", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Next
        End With

        ' A new row is appended, and every invoice column is copied by name from the current
        ' result row. Every column name in Grd_SaleTax must therefore exist in Grd_UnInvoicedDCs.
        With SourceForm.Grd_SaleTax
            .Rows.Add()
            For ColNum As Integer = 0 To .ColumnCount - 1
                .Rows(.Rows.Count - 1).Cells(.Columns(ColNum).Name).Value = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells(.Columns(ColNum).Name).Value
            Next
            ' The copied Trans # is replaced by a Rnd fraction between 0 and 1, so the source
            ' transaction number is kept only in DC. DC is the value the duplicate check compares.
            .Rows(.Rows.Count - 1).Cells("Trans #").Value = Rnd()
            .Rows(.Rows.Count - 1).Cells("DC").Value = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Trans #").Value
            .Rows(.Rows.Count - 1).Cells("Linked with").Value = Grd_UnInvoicedDCs.Rows(Grd_UnInvoicedDCs.CurrentCellAddress.Y).Cells("Link #").Value
            ' Marking the row Inserted tells the source form that it is a new detail line.
            .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
        End With
    End Sub
    Private Sub Grd_UnInvoicedDCs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_UnInvoicedDCs.KeyPress
        Select Case e.KeyChar
            ' Space picks the current row like a double-click, and Escape closes the dialog.
            Case Chr(Keys.Space)
                Grd_UnInvoicedDCs_DoubleClick(sender, e)
            Case Chr(Keys.Escape)
                Me.Dispose()
        End Select
    End Sub
    Private Sub Txt_Barcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Barcode.GotFocus
        ' Selecting everything on focus lets the next scan or typed code replace the old one.
        Txt_Barcode.SelectAll()
    End Sub
    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        ' Enter is consumed here. A non-empty code is looked up through the source form's
        ' Item_Detail with the current customer, company and fiscal year. The found id and name
        ' fill the item picker, ready for Show Results, and the text is reselected for the next
        ' scan. An empty box moves focus to the item picker for a search by name.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            If Txt_Barcode.TextLength > 0 Then
                Dim iRow As Frm_SaleTaxInvoice.iDetail = SourceForm.Item_Detail(Me, SourceForm.Item_VoucherTypeId, MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), Txt_Barcode.Text, 0, "", CDate("01/01/1901"), "", "", "", "", SourceForm.Cmb_Company.SelectedValue, SourceForm.Cmb_FiscalYear.SelectedValue)
                SlcMultiCombo_Item.MyId = iRow.item_id
                SlcMultiCombo_Item.MyText = iRow.item_name
                Txt_Barcode.SelectAll()
            Else
                SlcMultiCombo_Item.Focus()
            End If
        End If
    End Sub
End Class
