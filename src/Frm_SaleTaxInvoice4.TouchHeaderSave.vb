' Handles parts of the touch-mode sale tax invoice screen: dragging and resizing the settlement
' panel with its bounds saved per user and voucher type, writing the touch header fields back to
' the saletax_m row, a batch pass that reloads and re-saves every invoice of the current voucher
' type, and several toolbar and dropdown handlers. The resize handlers share the Dragging, BeginX
' and BeginY fields: MouseDown sets them, MouseMove reads them, and both MouseUp handlers clear
' Dragging and then persist the panel bounds. Me.Tag supplies the voucher type id spliced into
' most queries, and the company and fiscal year combos scope the data.
Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ends a move of the settlement panel and saves its bounds in vouchertype_sizelocation under
    ''' object 4, this voucher type and the logged-in user. It updates the existing row, or inserts
    ''' one when the select finds none. The stored width is the panel width as is when Cmd_ShowMenu
    ''' reads "Hide &amp;Menu", otherwise 230 less; for example, a 900-wide panel with the other
    ''' caption is saved as 670.
    ''' </summary>
    Private Sub Cmd_MoveSettlement_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveSettlement.MouseUp
        Dragging = False
        Dim Dt1 As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If Dt1.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_Settlement.Width, Panel_Settlement.Width - 230) & ",Height=" & Panel_Settlement.Height & ",Top=" & Panel_Settlement.Top & ",`Left`=" & Panel_Settlement.Left & " where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`) values ((select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",4," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_Settlement.Width, Panel_Settlement.Width - 230) & "," & Panel_Settlement.Height & "," & Panel_Settlement.Top & "," & Panel_Settlement.Left & ") ")
        End If


        ' Re-anchors the resize handle at the panel's bottom-right corner after the move, and
        ' brings it to the front so the panel does not cover it.
        Cmd_ResizeSettlement.Left = Panel_Settlement.Left + Panel_Settlement.Width - 0
        Cmd_ResizeSettlement.Top = Panel_Settlement.Top + Panel_Settlement.Height - 0
        Cmd_ResizeSettlement.BringToFront()
    End Sub

    ''' <summary>
    ''' Records where inside the handle the mouse was pressed; MouseMove uses this offset so the
    ''' handle keeps the same grab point under the cursor.
    ''' </summary>
    Private Sub Cmd_ResizeSettlement_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_ResizeSettlement.MouseDown
        Dragging = True
        BeginX = e.X
        BeginY = e.Y
    End Sub

    ''' <summary>
    ''' While Dragging, shifts the handle by the cursor's travel since the press and sizes the panel
    ''' so its bottom-right corner meets the handle's top-left. Example: with the panel at (100,50)
    ''' and the handle moved to (400,250), the panel becomes 300 by 200.
    ''' </summary>
    Private Sub Cmd_ResizeSettlement_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_ResizeSettlement.MouseMove
        Dim Sop As Point
        Dim Ssi As Size
        If Dragging Then
            Sop = New Point(Cmd_ResizeSettlement.Location.X + e.X - BeginX, Cmd_ResizeSettlement.Location.Y + e.Y - BeginY)
            Cmd_ResizeSettlement.Location = Sop
            Ssi = New Size(Cmd_ResizeSettlement.Location.X - Panel_Settlement.Left, Cmd_ResizeSettlement.Location.Y - Panel_Settlement.Top)
            Panel_Settlement.Size = Ssi
            ' Repaints the whole form at once so the panel and handle track the cursor during the
            ' drag.
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Does the same save as after a move: the new size and position go to the user's
    ''' vouchertype_sizelocation row, with the same 230 width adjustment. The handle is not
    ''' re-anchored here, because MouseMove already left it at the panel's corner.
    ''' </summary>
    Private Sub Cmd_ResizeSettlement_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_ResizeSettlement.MouseUp
        Dragging = False
        Dim Dt1 As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If Dt1.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_Settlement.Width, Panel_Settlement.Width - 230) & ",Height=" & Panel_Settlement.Height & ",Top=" & Panel_Settlement.Top & ",`Left`=" & Panel_Settlement.Left & " where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`) values ((select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",4," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_Settlement.Width, Panel_Settlement.Width - 230) & "," & Panel_Settlement.Height & "," & Panel_Settlement.Top & "," & Panel_Settlement.Left & ") ")
        End If
    End Sub


    Private Sub Txt_TouchSpecialDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TouchSpecialDiscount.LostFocus
    End Sub

    ''' <summary>
    ''' Writes the touch-screen header values onto the existing saletax_m row whose id is in Txt_Id;
    ''' it inserts nothing. Each column name goes in SqlCol(0, n) and its SQL literal in SqlCol(1,
    ''' n). ReDim Preserve may only grow the last dimension, so the column index is the second
    ''' subscript.
    ''' </summary>
    Private Sub save_touch_masterdata()
        Dim ColumnCount As Integer
        Dim CashAdjusted As Decimal
        Dim SqlCol(,) As String
        Dim Str As String = ""

        ReDim SqlCol(-1, -1)
        ColumnCount = 0

        ColumnCount = 0
        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "display_id" : SqlCol(1, ColumnCount) = MyConvertToDecimal(Txt_DisplayId_Touch.Text)
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        ' The date is quoted here and the remarks below; numeric values go in bare.
        SqlCol(0, ColumnCount) = "dated" : SqlCol(1, ColumnCount) = "'" & MySqlDateTime(Dt_SaleTax_Touch.Value) & "'"
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "Customer_id" : SqlCol(1, ColumnCount) = MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue)
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "Currency_id" : SqlCol(1, ColumnCount) = Currency_id
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        ' Apostrophes in the remarks become backticks before the text is escaped and quoted.
        SqlCol(0, ColumnCount) = "remarks" : SqlCol(1, ColumnCount) = "'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(Replace(Txt_Remarks.Text, "'", "`"), "")) & "'"
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "companies_id" : SqlCol(1, ColumnCount) = Cmb_Company.SelectedValue
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "fiscalyear_id" : SqlCol(1, ColumnCount) = Cmb_FiscalYear.SelectedValue
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        ' When QtyPositve = 0, the tendered amount and the special discount are stored negated;
        ' any other value stores them as entered.
        SqlCol(0, ColumnCount) = "cash_tendered" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "disc_tendered" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), MyConvertToDecimal(Txt_TouchSpecialDiscount.Text))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "Owner_Id" : SqlCol(1, ColumnCount) = CurrentUser_Id
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        ' The totals use the opposite sign rule: with QtyPositve = 0 they are stored as positive
        ' magnitudes, otherwise as negative ones, whatever sign the text boxes show. GrandTotal
        ' and TotalAfterFreight both take the total before discount, while saletaxm_total and
        ' TotalAfterSpecialDiscount below both take the total after it.
        SqlCol(0, ColumnCount) = "GrandTotal" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0D - Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "TotalAfterFreight" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0D - Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "saletaxm_total" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0D - Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "TotalAfterSpecialDiscount" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0D - Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
        ColumnCount = ColumnCount + 1

        Dim LetterHead_id As Integer
        ' The default letterhead of Company_Id and FiscalYear_id; with none (or a null id) it is 0.
        ' These are the module values, not the combo selections used for companies_id and
        ' fiscalyear_id.
        Dim Dt1 As DataSet = MyDataSet("select ifnull(letterhead_id,0) from letterheads where Company_Id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and defa=1", "letterheads")
        ' Only the first row is read, and assigning it to the Integer converts the selected value.
        If Dt1.Tables(0).Rows.Count > 0 Then LetterHead_id = Dt1.Tables(0).Rows(0).Item(0)

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "LetterHead_id" : SqlCol(1, ColumnCount) = LetterHead_id
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "CashCoa_Id" : SqlCol(1, ColumnCount) = BookDefault_Id
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        ' The payment term is fixed at 1, and the cash account comes from BookDefault_Id.
        SqlCol(0, ColumnCount) = "PaymentTerm_Id" : SqlCol(1, ColumnCount) = 1
        ColumnCount = ColumnCount + 1

        ' cash_adjusted is the cash kept against the invoice. It is zero when nothing was
        ' tendered, the whole tendered amount when that does not exceed the total after discount,
        ' and otherwise the tendered amount less the change. Example: a total of 420, tendered 500
        ' and change 80 gives 420, or -420 when QtyPositve = 0.
        CashAdjusted = 0D
        If MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then
            CashAdjusted = 0D
        ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
            CashAdjusted = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
        ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) > MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
            CashAdjusted = IIf(QtyPositve = 0, 0 - (MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text)), (MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text)))
        End If

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "cash_adjusted" : SqlCol(1, ColumnCount) = CashAdjusted
        ColumnCount = ColumnCount + 1


        ' Joins the pairs into "name=value" items separated by commas, which form the SET list of
        ' one update statement.
        Str = ""
        For E = 0 To ColumnCount - 1
            Str = Str & IIf(Str = "", "", ",") & SqlCol(0, E) & "=" & SqlCol(1, E)
        Next
        ExecuteQuery("update saletax_m set " & Str & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
    End Sub

    Private Sub Txt_TouchAmountTendered_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TouchAmountTendered.LostFocus
    End Sub

    ''' <summary>
    ''' Shows the width and height of whichever picture box was double-clicked; sender is used
    ''' late-bound.
    ''' </summary>
    Private Sub Pic_TouchTop_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_TouchTop.DoubleClick, Pic_TouchLeft.DoubleClick, Pic_TouchItems.DoubleClick
        MsgBox(sender.width & "x" & sender.height)
    End Sub
    ''' <summary>
    ''' Reloads and re-saves, one at a time, every saletax_m record of this voucher type, company
    ''' and fiscal year, in display id order.
    ''' </summary>
    Private Sub Tb_AutoAddSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AutoAddSave.Click
        Dim Dt1 As DataSet = MyDataSet("SELECT saletax_m.saletaxm_Id,saletax_m.display_Id FROM saletax_m INNER JOIN vouchertype ON saletax_m.VoucherType_Id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & " order by saletax_m.display_id ASC", "saletax_m")
        If Dt1.Tables(0).Rows.Count > 0 Then
            For I = 0 To Dt1.Tables(0).Rows.Count - 1
                Fill_All(CInt(Dt1.Tables(0).Rows(I).Item("saletaxm_Id")), 0, 0, 0, "")
                Edit_saletax()
                Application.DoEvents()
                ' Pumps Windows messages until Tb_Navigation is visible, so save_saletax is not
                ' called before that; if it never becomes visible, the loop does not end.
                Do Until Tb_Navigation.Visible = True
                    Application.DoEvents()
                Loop
                save_saletax(True, True, e)
            Next
        End If
        MsgBox("Finished Auto-Correction")
    End Sub

    Private Sub Tb_AutoAddSave_Click_original(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For I = 1 To 824
            Fill_All(0, 0, I, 0, "")
            Edit_saletax()
            Application.DoEvents()
            For II = 1 To 2000
                For III = 1 To 65000
                Next
            Next
            save_saletax(True, True, e)
        Next
        MsgBox("Finished Auto-Correction")
    End Sub
    ''' <summary>
    ''' Acts only when the grid has a current row (CurrentCellAddress.Y is -1 when there is none).
    ''' The details form is shown modally, captioned with that row's item name and told which form
    ''' and button opened it.
    ''' </summary>
    Private Sub Tb_ItemAndThisVTypeThisCustHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ItemAndThisVTypeThisCustHistory1.Click
        If Grd_SaleTax.CurrentCellAddress.Y >= 0 Then
            Dim SIF As New Frm_ShowItemDetails4
            SIF.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item / Product Name").Value
            SIF.Lbl_FormCaption.Text = SIF.Text
            SIF.SourceForm = Me
            SIF.SourceControl = Tb_ItemAndThisVTypeThisCustHistory1
            SIF.StartPosition = FormStartPosition.CenterScreen
            SIF.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            SIF.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens the add-multiple-rows form only while Tb_AddDeleteEditD is visible and, when
    ''' CustJob_Visible = 1, a job has been picked. DetailScreenAppearance 1 embeds it borderless
    ''' inside Panel1, filling it, and returns at once; 2 shows it as a modal dialog; any other
    ''' value shows nothing. Grid columns are re-sized afterwards in every case.
    ''' </summary>
    Private Sub Tb_AddMultipleD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddMultipleD.Click
        If Tb_AddDeleteEditD.Visible = False Then Exit Sub
        If CustJob_Visible = 1 And MyConvertToDecimal(SlcMultiCombo_CustJob.MyId) = 0 Then
            MsgBox("Please select job", MsgBoxStyle.Information)
            SlcMultiCombo_CustJob.Focus()
            Exit Sub
        End If
        Dim TempDailyM As New Frm_SaleTaxInvoice4_AddMultiple
        TempDailyM.SendToBack()
        TempDailyM.Text = "Add New " & Me.Text
        TempDailyM.Name = "Frm_Child"
        TempDailyM.SourceForm = Me
        Select Case DetailScreenAppearance
            Case 1
                TempDailyM.TopLevel = False
                TempDailyM.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Panel1.Controls.Add(TempDailyM)
                TempDailyM.Location = Grd_SaleTax.Location
                TempDailyM.Dock = DockStyle.Fill
                TempDailyM.BackColor = Panel1.BackColor
                TempDailyM.Show()
                TempDailyM.BringToFront()
            Case 2
                TempDailyM.BackColor = Panel1.BackColor
                TempDailyM.ShowDialog()
                TempDailyM.BringToFront()
        End Select
        Set_GridColumnAutoSizeMode(Grd_SaleTax)
    End Sub

    Private Sub Lbl_PreviousBal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_PreviousBal.DoubleClick
        ' Reruns the customer follow-up only while AddorEdit is non-empty.
        If AddorEdit = "" Then Exit Sub
        doAfterSelectingCustomer()
    End Sub

    ''' <summary>
    ''' Fills the zone dropdown with the postable customer types of the selected company and fiscal
    ''' year and of ZoneVoucherType_Id whose name contains the typed text. The query is skipped when
    ''' either combo value is not numeric. Example: typing "nor" becomes the parameter "%nor%".
    ''' </summary>
    Private Sub SlcMultiCombo_Zone_Dropdown() Handles SlcMultiCombo_Zone.Dropdown
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim Sqlcmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & ZoneVoucherType_Id & " and (customer_type.customertype_name like @ZoneName)", conn)
        ' Apostrophes are stripped from the search text before it is passed as a parameter.
        Sqlcmd.Parameters.AddWithValue("@ZoneName", "%" & Replace(SlcMultiCombo_Zone.MyText, "'", "") & "%")
        Dim Dt1 As New DataTable
        Dim Da1 As New MySql.Data.MySqlClient.MySqlDataAdapter

        Da1.SelectCommand = Sqlcmd
        Da1.Fill(Dt1)
        SlcMultiCombo_Zone.Table = Dt1
        ' The dropdown shows the Id and Name columns, with Id as the display member.
        SlcMultiCombo_Zone.DisplayMember = "Id"
        SlcMultiCombo_Zone.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub
End Class
