' Serves the customers form with a read-only label copy of a TableLayoutPanel, rights-checked
' printing, building and zone lookups, and row selection in the results grid. The four dropdown
' handlers each query customer_type for the selected company and fiscal year and hand the
' DataTable to a multi-column combo. Choosing a building presets the zone combo, and choosing a
' zone in Add mode recalculates the next customer numbers. Clicks on the grid's "Selected" column
' keep a status counter in step, and print type 4 reads the same flags to limit the report to the
' checked customers.
Imports BarcodeLib

Imports MySql.Data.MySqlClient
Imports System.Math


Partial Public Class Frm_Customers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a label-only copy of the panel with the same size, location, parent and grid shape,
    ''' copying each occupied cell's text into a Label. Row and column parity set the look: for
    ''' example, row 1 column 3 gets a GhostWhite background, black text and an 11pt font.
    ''' </summary>
    Private Sub makeTableLayoutPanelReadOnly_(ByVal tblPanel As TableLayoutPanel)
        dispose_ROPanel()
        Dim ROPanel As New TableLayoutPanel
        ROPanel.Size = tblPanel.Size
        ROPanel.Location = tblPanel.Location
        ' Assigning Parent adds the copy to the same container in the same bounds, and the
        ' BringToFront at the end lays it over the original panel.
        ROPanel.Parent = tblPanel.Parent
        ROPanel.Visible = tblPanel.Visible
        ROPanel.Left = tblPanel.Left
        ROPanel.Name = "ROPanel"

        ROPanel.ColumnCount = tblPanel.ColumnCount
        ROPanel.RowCount = tblPanel.RowCount

        ' Each cell is visited, but only positions that hold a control get a label, so empty cells
        ' stay blank in the copy.
        For row As Integer = 0 To tblPanel.RowCount - 1
            For col As Integer = 0 To tblPanel.ColumnCount - 1
                If tblPanel.GetControlFromPosition(col, row) IsNot Nothing Then
                    Dim MyLbl As New Label
                    MyLbl.AutoSize = False
                    MyLbl.Dock = DockStyle.Fill
                    ' With Dock set to Fill, the label's final size comes from its cell in
                    ' ROPanel, whatever these height and width values are.
                    MyLbl.Height = CInt(tblPanel.RowStyles.Item(row).Height)
                    MyLbl.Width = CInt(tblPanel.ColumnStyles.Item(col).Width)
                    MyLbl.Location = tblPanel.GetControlFromPosition(col, row).Location
                    Dim fnt1 As New System.Drawing.Font("Segoe UI", 10, FontStyle.Regular)
                    MyLbl.Font = fnt1
                    ' Even rows get SlateGray with white text and odd rows get GhostWhite with
                    ' black text. Within either, odd columns switch to an 11pt font and even
                    ' columns keep 10pt. For example, row 0 column 0 is white 10pt text on
                    ' SlateGray.
                    If row Mod 2 = 0 Then
                        MyLbl.BackColor = Color.SlateGray
                        If col Mod 2 = 0 Then
                            MyLbl.ForeColor = Color.White
                        Else
                            Dim fnt As New System.Drawing.Font("Segoe UI", 11, FontStyle.Regular)
                            MyLbl.Font = fnt

                            MyLbl.ForeColor = Color.White

                        End If
                    Else
                        MyLbl.BackColor = Color.GhostWhite
                        If col Mod 2 = 0 Then
                            MyLbl.ForeColor = Color.Black
                        Else
                            Dim fnt As New System.Drawing.Font("Segoe UI", 11, FontStyle.Regular)
                            MyLbl.Font = fnt

                            MyLbl.ForeColor = Color.Black
                        End If
                    End If
                    ' The text is copied once, so later edits to the source control do not reach
                    ' the label.
                    MyLbl.Text = tblPanel.GetControlFromPosition(col, row).Text
                    ROPanel.Controls.Add(MyLbl, col, row)
                End If

            Next
        Next

        ' The paint handler outlines only the odd columns, the same columns that get the larger
        ' font.
        AddHandler ROPanel.CellPaint, AddressOf ReadOnlyPanel_CellPaint
        ROPanel.BringToFront()

    End Sub

    ''' <summary>
    ''' Draws a solid black border around every cell whose column index is odd, such as columns 1
    ''' and 3, and leaves cells in even columns unbordered.
    ''' </summary>
    Private Sub ReadOnlyPanel_CellPaint(ByVal sender As Object, ByVal e As TableLayoutCellPaintEventArgs)
        Dim rec As Rectangle = e.CellBounds
        rec.Inflate(0, 0)

        If e.Column Mod 2 <> 0 Then
            ControlPaint.DrawBorder(e.Graphics, rec, Color.Black, ButtonBorderStyle.Solid)

        End If

    End Sub

    ''' <summary>
    ''' When exactly two forms are open, restores the main window's left padding and shows its
    ''' Panel1, then logs the close under this form's Tag and disposes the form.
    ''' </summary>
    Private Sub tb_Close_Click(sender As Object, e As EventArgs)
        If My.Application.OpenForms.Count = 2 Then
            Dim mdipadding As New System.Windows.Forms.Padding
            mdipadding.Left = 230
            mdiMain.Padding = mdipadding
            mdiMain.Panel1.Visible = True

        End If
        Common.Log(Me.Tag, "CLOSED", "")

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' On Enter, the key is marked handled, the typed value is converted to a decimal and passed as
    ''' Fill_All's third argument with the others zero, and the box is cleared and refocused for the
    ''' next entry.
    ''' </summary>
    Private Sub ToolStripTxt_Itembarcode_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Fill_All(0, 0, Common.MyConvertToDecimal(ToolStripTxt_Itembarcode.Text), 0)
            ToolStripTxt_Itembarcode.Text = ""
            ToolStripTxt_Itembarcode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the current user's Print right for the voucher type held in Me.Tag, matching the
    ''' user name typed at login. ifnull turns a null right_id into 0, and when no row matches
    ''' ExecuteScalar returns Nothing, which becomes 0 in the Integer.
    ''' </summary>
    Private Sub Tb_Print_Click(sender As Object, e As EventArgs)
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim Rights As Integer
        Rights = cmd.ExecuteScalar

        If Rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else

            Common.Log(Me.Tag, "PRINT", "")

            Dim myReport As Object
            myReport = Nothing
            ' PrintType_Id picks the report. Type 1 previews the price list, type 2 prints the
            ' token for the current customer directly, type 3 previews customers filtered by
            ' company and year, and type 4 applies the same filter plus the checked grid rows.
            Select Case PrintType_Id
                Case 1
                    myReport = New Dsr_CustomersWithPriceList_

                    Frm_PrintPreview.rpt_Viewer.ReportSource = myReport
                    Frm_PrintPreview.MdiParent = mdiMain
                    Frm_PrintPreview.Show()

                Case 2
                    ' A token needs a loaded customer, so an id that converts to 0 ends the
                    ' handler without printing.
                    If Common.MyConvertToDecimal(Txt_CustomerId.Text) = 0 Then Exit Sub
                    Dim paramFields As New CrystalDecisions.Shared.ParameterFields
                    Dim _ParameterField As New CrystalDecisions.Shared.ParameterField
                    Dim _ParameterDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
                    Dim _ParameterRangeValue As New CrystalDecisions.Shared.ParameterRangeValue
                    ' The report parameter "id" carries the customer id and is attached to the
                    ' viewer before the report source is set.
                    _ParameterField.ParameterFieldName = "id"
                    _ParameterDiscreteValue.Value = Common.MyConvertToDecimal(Txt_CustomerId.Text)
                    _ParameterField.CurrentValues.Add(_ParameterDiscreteValue)

                    paramFields.Add(_ParameterField)
                    Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields

                    myReport = New Dsr_CustomerToken
                    Frm_PrintPreview.rpt_Viewer.ReportSource = myReport
                    Frm_PrintPreview.MdiParent = mdiMain
                    ' PrintReport sends the report to the printer without showing the preview
                    ' form.
                    Frm_PrintPreview.rpt_Viewer.PrintReport()

                Case 3
                    myReport = New Dsr_Customers
                    Frm_PrintPreview.rpt_Viewer.ReportSource = myReport

                    ' The selection formula keeps only rows of this form's voucher type in the
                    ' fiscal year and company chosen in the toolbar combos.
                    Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{Customers.VoucherType_Id} = " & vouchertype_id & " and {Customers.fiscalyear_Id} =" & Tb_CmbFiscalYear.SelectedValue & " and {Customers.companies_id} =" & Tb_CmbCompany.SelectedValue
                    Frm_PrintPreview.MdiParent = mdiMain
                    Frm_PrintPreview.Show()
                Case 4
                    Dim Z As String = ""
                    ' Collects customer_id from each checked row into a comma list. For example,
                    ' ids 12 and 40 give "12,40", which becomes "in [12,40]" in the formula. With
                    ' nothing checked the clause is dropped and every customer in the company and
                    ' year is printed.
                    For R As Integer = 0 To Grd_Results.RowCount - 1
                        If Grd_Results.Rows(R).Cells("Selected").Value = True Then
                            Z = IIf(Z.Length <> 0, Z & "," & Grd_Results.Rows(R).Cells("customer_id").Value, Grd_Results.Rows(R).Cells("customer_id").Value)
                        End If

                    Next
                    myReport = New Dsr_Customers_Multidimensional
                    Frm_PrintPreview.rpt_Viewer.ReportSource = myReport

                    Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{Customers.VoucherType_Id} = " & vouchertype_id & " and {Customers.fiscalyear_Id} =" & Tb_CmbFiscalYear.SelectedValue & " and {Customers.companies_id} =" & Tb_CmbCompany.SelectedValue & IIf(Z.Length = 0, "", " and {Customers.customer_id} in [" & Z & "]")
                    Frm_PrintPreview.MdiParent = mdiMain
                    Frm_PrintPreview.Show()

            End Select

        End If
    End Sub
    ''' <summary>
    ''' Each find combo is enabled only while its own checkbox is checked.
    ''' </summary>
    Private Sub Chk_BuildingFind_CheckedChanged(sender As Object, e As EventArgs)
        SlcMultiCombo_BuildingFind.Enabled = sender.checked
    End Sub

    Private Sub Chk_ZoneFind_CheckedChanged(sender As Object, e As EventArgs)
        SlcMultiCombo_ZoneFind.Enabled = sender.checked
    End Sub

    ''' <summary>
    ''' Takes the zone of the first customer found in the chosen building for the current company
    ''' and year, with its name from customer_type, and presets the zone combo. If no customer is in
    ''' that building, the zone combo keeps its current value.
    ''' </summary>
    Private Sub SlcMultiCombo_Building_AfterSelectEvent()
        Dim MyDatset As DataSet = Common.MyDataSet("SELECT customers.zone_id, customer_type.customertype_name FROM customers customers INNER JOIN customer_type customer_type ON (customers.zone_id = customer_type.customertype_id) WHERE customers.companies_id=" & Tb_CmbCompany.SelectedValue & " and customers.fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and customers.Building_Id=" & SlcMultiCombo_Building.MyId & " limit 1 ", "Customers")
        If MyDatset.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Zone.MyId = MyDatset.Tables(0).Rows(0)("Zone_Id")
            SlcMultiCombo_Zone.MyText = MyDatset.Tables(0).Rows(0)("customertype_name")
        End If

    End Sub


    ''' <summary>
    ''' Exits unless both company and fiscal year are numeric. Otherwise it lists postable building
    ''' types whose name contains the typed text, with single quotes stripped, and gives the combo
    ''' an Id and Name grid with Id as the display member.
    ''' </summary>
    Private Sub SlcMultiCombo_Building_Dropdown()
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & BuildingVoucherType_Id & " and (customer_type.customertype_name like @name)", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Building.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_Building.Table = dt
        SlcMultiCombo_Building.DisplayMember = "Id"
        SlcMultiCombo_Building.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Same query as the building dropdown, but it filters on the find combo's own typed text and
    ''' fills that combo.
    ''' </summary>
    Private Sub SlcMultiCombo_BuildingFind_Dropdown()
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & BuildingVoucherType_Id & " and (customer_type.customertype_name like @name)", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_BuildingFind.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_BuildingFind.Table = dt
        SlcMultiCombo_BuildingFind.DisplayMember = "Id"
        SlcMultiCombo_BuildingFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub


    ''' <summary>
    ''' Only in Add mode does a zone choice recompute the next display id and folio; in edit mode
    ''' the existing numbers stay.
    ''' </summary>
    Private Sub SlcMultiCombo_Zone_AfterSelectEvent()
        If AddorEdit = "Add" Then
            NextAvailableCustomerDisplayId()
            NextAvailableCustomerFolio()
        End If

    End Sub

    ''' <summary>
    ''' Same as the building dropdown, but it lists types of ZoneVoucherType_Id for the zone combo.
    ''' </summary>
    Private Sub SlcMultiCombo_Zone_Dropdown()
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE ispostable=1 and  company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & ZoneVoucherType_Id & " and (customer_type.customertype_name like @name)", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Zone.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_Zone.Table = dt
        SlcMultiCombo_Zone.DisplayMember = "Id"
        SlcMultiCombo_Zone.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' The find-panel counterpart of the zone dropdown, filtering on its own typed text.
    ''' </summary>
    Private Sub SlcMultiCombo_ZoneFind_Dropdown()
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub

        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & ZoneVoucherType_Id & " and (customer_type.customertype_name like @name)", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_ZoneFind.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ZoneFind.Table = dt
        SlcMultiCombo_ZoneFind.DisplayMember = "Id"
        SlcMultiCombo_ZoneFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Works from the grid's current cell, not the click arguments. An X or Y of -1 means there is
    ''' no current cell, and only a cell in the "Selected" column toggles. Checking raises the
    ''' status count, for example "3" to "4", and unchecking lowers it.
    ''' </summary>
    Private Sub Grd_Results_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        If Grd_Results.CurrentCellAddress.X = -1 Then
            Exit Sub
        ElseIf Grd_Results.CurrentCellAddress.Y = -1 Then
            Exit Sub
        ElseIf Grd_Results.CurrentCellAddress.X = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").ColumnIndex Then
            Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value = Not Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value

            Dim CellValue As Boolean = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value
            If CellValue Then
                Tb_StatusSelectedCount.Text = Common.MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
            Else
                Tb_StatusSelectedCount.Text = Common.MyConvertToDecimal(Tb_StatusSelectedCount.Text) - 1
            End If


        End If
    End Sub

    ''' <summary>
    ''' Shows the entered row as a 1-based position, so row index 0 displays "1".
    ''' </summary>
    Private Sub Grd_Results_RowEnter(sender As Object, e As DataGridViewCellEventArgs)
        Txt_StandingAt.Text = e.RowIndex + 1
    End Sub

    ''' <summary>
    ''' Opens the SMS panel inside the main list tab, just above the action toolstrip and offset
    ''' left by the delete-selected button's width. It clears the message and disables the toolstrip
    ''' until Cancel re-enables it.
    ''' </summary>
    Private Sub Tb_ActionSMS_Click(sender As Object, e As EventArgs)
        If Not Panel_SMS.Visible Then
            Panel_SMS.Parent = Tab_mainList
            Panel_SMS.Top = tb_ResultActions.Top - Panel_SMS.Height
            Panel_SMS.Left = Tb_ActionDeleteSelected.Width
            Panel_SMS.Visible = True

            Panel_SMS.BringToFront()
            Txt_SMS.Text = ""
            tb_ResultActions.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the SMS panel and re-enables the actions, and does nothing when the panel is already
    ''' hidden.
    ''' </summary>
    Private Sub Tb_SmsCancel_Click(sender As Object, e As EventArgs)
        If Panel_SMS.Visible Then
            Panel_SMS.Visible = False
            tb_ResultActions.Enabled = True
        End If
    End Sub

End Class
