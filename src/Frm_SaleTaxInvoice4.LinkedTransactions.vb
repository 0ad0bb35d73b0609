' Shows how much of each linked source voucher is still outstanding and lets the user pull those
' open lines into the invoice being edited. A line's balance is its absolute quantity minus the
' summed absolute quantities of rows of the cross-check voucher types whose DcD_id points back to
' it, within the current company and fiscal year. Two views use this. One is voucher-wise:
' Grd_LinkedTransM drives Grd_LinkedTransD. The other is item-wise: MasterLinked_Detail_ItemWise
' fills Grd_LinkedTransItemM, which drives Grd_LinkedTransItemD. Double-clicking a voucher
' replaces the invoice lines through a hidden child form. A small party-aging panel can also be
' collapsed or dragged.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'Data Member For Linking with other Forms
    Private LinkedItemFillGen As Integer


    ''' <summary>
    ''' Fills the detail grid with the still-open lines of the voucher in the current master row.
    ''' Balance Qty = abs(Qty) minus the linked quantities. Amount = balance*rate*tax/100 +
    ''' balance*rate. For example, Qty 10 with 4 already linked gives 6, and at rate 50 with tax 17
    ''' the Amount is 51 + 300 = 351.
    ''' </summary>
    Private Sub Grd_LinkedTransM_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_LinkedTransM.CellEnter
        With Me.Grd_LinkedTransM
            Dim Grd As DataGridView
            Grd = Grd_LinkedTransD
            Dim cmd As New MySqlCommand
            cmd.CommandTimeout = 0
            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter
            Dim inc As Integer
            Dim strsql As String
            ' Clearing first means moving to another master row replaces the detail lines instead
            ' of adding to them.
            Grd.RowCount = 0
            inc = 0
            strsql = ""
            ' The same balance subquery appears four times: as Qty, inside both Amount terms, and
            ' in the WHERE filter that drops fully consumed lines. A change to the balance rule
            ' must be made in every copy, and in the two other queries below, or the shown
            ' quantity and amount will disagree.
            strsql = "" _
            & "SELECT saletax_m.saletaxm_Id,saletax_d.saletaxd_Id,rate,tax_percent" _
            & ",items.item_name" _
            & " ,((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & ")) as Qty" _
            & "," _
            & "(" _
            & "((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))" _
            & " *rate*tax_percent/100)" _
            & "+" _
            & "( " _
            & "((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))" _
            & "*rate )" _
            & " as Amount " _
            & " FROM " _
            & " saletax_d " _
            & " INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " _
            & " INNER Join items ON (saletax_d.item_id = items.item_id) " _
            & " where saletax_m.companies_id=" & Common.Company_Id & " and saletax_m.fiscalyear_id=" & Common.FiscalYear_id & " and (saletax_m.VoucherType_Id in (" & MasterLinked_VoucherTypeId & ")) " _
            & " AND saletax_m.saletaxm_id = @saletaxm_id and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))<>0 " _
            & " "
            cmd = New MySqlCommand(strsql, Common.conn)
            ' The voucher id comes from the current cell's row, not from e.RowIndex. Moving
            ' between cells of the same row therefore runs the same query again.
            cmd.Parameters.AddWithValue("@saletaxm_id", Me.Grd_LinkedTransM.Rows(Me.Grd_LinkedTransM.CurrentCellAddress.Y).Cells("Id").Value)
            da.SelectCommand = cmd
            ds.Reset()
            da.Fill(ds, "saletax_d")
            For inc = 0 To ds.Tables(0).Rows.Count - 1
                Dim ro As DataRow
                ro = ds.Tables(0).Rows(inc)
                ' The SQL already excludes zero balances, so this skip only matters if a computed
                ' value comes back as exactly zero after the filter.
                If ro.Item("Qty") = 0 Then Continue For
                Dim row As New DataGridViewRow
                row.CreateCells(Grd)
                row.Cells(Grd.Columns.Item("d_Id").Index).Value = ro.Item("saletaxd_id")
                row.Cells(Grd.Columns.Item("Item Name").Index).Value = ro.Item("item_name")
                row.Cells(Grd.Columns.Item("Qty").Index).Value = Common.MyConvertToCurrency_X(ro.Item("Qty"), 2)
                row.Cells(Grd.Columns.Item("Rate").Index).Value = Common.MyConvertToCurrency_X(ro.Item("Rate"), 2)
                row.Cells(Grd.Columns.Item("Tax").Index).Value = Common.MyConvertToCurrency_X(ro.Item("tax_percent"), 2)
                ' Amount is converted with 0 as the second argument, while quantity, rate and tax
                ' use 2.
                row.Cells(Grd.Columns.Item("Amount").Index).Value = Common.MyConvertToCurrency_X(ro.Item("amount"), 0)
                Grd.Rows.Add(row)

            Next
            Common.Set_GridColumnAutoSizeMode(Grd)
            Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter


        End With
    End Sub

    ''' <summary>
    ''' The master grid is refreshed only when MasterLinked is 1 and AddorEdit is non-empty. The
    ''' customer id is converted through Decimal to Int32 before it is passed on.
    ''' </summary>
    Private Sub Tab_LinkedTransGen_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_LinkedTransGen.Enter
        If (MasterLinked = 1 And AddorEdit <> "") Then
            Me.MasterLinked_Detail(CType(Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), Int32), Me.Grd_LinkedTransM)
        End If
    End Sub
    ''' <summary>
    ''' The item-wise view follows the same guard as the voucher-wise tab, so entering either tab
    ''' reloads its master grid from the database.
    ''' </summary>
    Private Sub Tab_LinkedTransItem_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_LinkedTransItem.Enter
        If (MasterLinked = 1 And AddorEdit <> "") Then
            Me.MasterLinked_Detail_ItemWise(CType(Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), Int32), Me.Grd_LinkedTransItemM)
        End If
    End Sub
    ''' <summary>
    ''' Builds one row per item with the total outstanding linked quantity and compares it with
    ''' stock in hand. Bal Qty = Qty in Hand minus the linked quantity. For example, 20 in hand and
    ''' 25 pending gives -5.
    ''' </summary>
    Public Sub MasterLinked_Detail_ItemWise(ByVal Cust_Id As Integer, ByVal Grd As DataGridView)
        Dim cmd As New MySqlCommand
        cmd.CommandTimeout = 0
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        Dim inc As Integer
        Dim strsql As String

        Grd.RowCount = 0
        inc = 0
        strsql = ""
        ' The customer filter is added only when MasterLinked_WithCustomer is nonzero and Cust_Id
        ' > 0, so an id of 0 lists every customer. The per-line <>0 filter runs before grouping,
        ' so the SUM covers only open lines of each item_Id.
        strsql = "" _
            & "SELECT saletax_d.item_Id,items.item_name" _
            & " ,sum(((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))" _
            & ") as BalQty " _
            & " FROM " _
            & " saletax_d " _
            & " INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " _
            & " INNER Join items ON (saletax_d.item_id = items.item_id) " _
            & " where saletax_m.companies_id=" & Common.Company_Id & " and saletax_m.fiscalyear_id=" & Common.FiscalYear_id & " and (saletax_m.VoucherType_Id in (" & MasterLinked_VoucherTypeId & ")) " _
            & "" & IIf(MasterLinked_WithCustomer = 0, "", IIf(Cust_Id > 0, " AND (saletax_m.customer_id = " & Cust_Id & ")", "")) _
            & " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))<>0 " _
            & " group by saletax_d.item_Id"

        ' No parameters are added here; every value is already part of the SQL text.
        cmd = New MySqlCommand(strsql, Common.conn)
        da.SelectCommand = cmd
        ds.Reset()
        da.Fill(ds, "saletax_d")
        For inc = 0 To ds.Tables(0).Rows.Count - 1
            Dim ro As DataRow
            ro = ds.Tables(0).Rows(inc)
            ' Drops any item whose summed balance comes out as zero.
            If ro.Item("BalQty") = 0 Then Continue For
            Dim row As New DataGridViewRow
            row.CreateCells(Grd)
            row.Cells(Grd.Columns.Item("item_id").Index).Value = ro.Item("item_id")
            row.Cells(Grd.Columns.Item("Item Name").Index).Value = ro.Item("item_name")
            ' The column name is built from v_name, so the grid must have a column named v_name
            ' followed by " Qty". Otherwise Columns.Item fails on the first row.
            row.Cells(Grd.Columns.Item(v_name & " Qty").Index).Value = Common.MyConvertToCurrency_X(ro.Item("BalQty"), 2)
            ' Stock in hand is read for LocationFromDefault_Id as of the current time, with one
            ' call per item row.
            row.Cells(Grd.Columns.Item("Qty in Hand").Index).Value = Common.MyConvertToCurrency_X(Common.itemBalance(LocationFromDefault_Id, ro.Item("item_id"), Now, "", 0, "", "", "", "", "", "", 1, 1, False, #1/1/1901#), 2)
            ' The subtraction reads back the two cell values just written, so it uses the
            ' converted figures rather than the raw query values.
            row.Cells(Grd.Columns.Item("Bal Qty").Index).Value = Common.MyConvertToCurrency_X(row.Cells(Grd.Columns.Item("Qty in Hand").Index).Value - row.Cells(Grd.Columns.Item(v_name & " Qty").Index).Value, 2)
            Grd.Rows.Add(row)
        Next
        Common.Set_GridColumnAutoSizeMode(Grd)
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub

    ''' <summary>
    ''' Lists every open line of the selected item across qualifying vouchers. Each line shows its
    ''' document number (Short_Code-display_id), date and party. This query has no customer filter
    ''' even when the item-wise master had one.
    ''' </summary>
    Private Sub Grd_LinkedTransItemM_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_LinkedTransItemM.CellEnter
        With Me.Grd_LinkedTransItemM
            Dim Grd As DataGridView
            Grd = Grd_LinkedTransItemD
            ' Taking a new generation before any work lets a fill that is still running notice
            ' this call and stop.
            LinkedItemFillGen += 1
            Dim myFillGen As Integer = LinkedItemFillGen
            Dim cmd As New MySqlCommand
            cmd.CommandTimeout = 0
            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter
            Dim inc As Integer
            Dim strsql As String
            Grd.RowCount = 0
            inc = 0
            strsql = ""
            strsql = "" _
            & "SELECT letterheads.Short_Code,saletax_m.display_Id,DATE_FORMAT(saletax_m.dated,'%M %d, %Y') as Dated,saletax_d.saletaxd_Id,rate,tax_percent" _
            & ",customers.customer_name" _
            & " ,((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & ")) as Qty" _
            & "," _
            & "(" _
            & "((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))" _
            & " *rate*tax_percent/100)" _
            & "+" _
            & "( " _
            & "((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))" _
            & "*rate )" _
            & " as Amount " _
            & " FROM " _
            & " saletax_d " _
            & " INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " _
            & " INNER Join customers ON (saletax_m.customer_id = customers.customer_id) " _
            & " INNER Join letterheads ON (saletax_m.letterhead_id = letterheads.letterhead_id) " _
            & " where saletax_m.companies_id=" & Common.Company_Id & " and saletax_m.fiscalyear_id=" & Common.FiscalYear_id & " and (saletax_m.VoucherType_Id in (" & MasterLinked_VoucherTypeId & ")) " _
            & " AND saletax_d.item_id = @item_id and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
            & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1" _
            & " on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
            & " where saletax_d.item_id=saletax_d_1.item_id" _
            & " and saletax_d.saletaxd_id=saletax_d_1.DcD_id" _
            & " and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ")" _
            & " and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))<>0 " _
            & " "
            cmd = New MySqlCommand(strsql, Common.conn)
            ' The item id comes from the current row's hidden item_id cell, which
            ' MasterLinked_Detail_ItemWise filled.
            cmd.Parameters.AddWithValue("@item_id", Me.Grd_LinkedTransItemM.Rows(Me.Grd_LinkedTransItemM.CurrentCellAddress.Y).Cells("item_id").Value)
            da.SelectCommand = cmd
            ds.Reset()
            da.Fill(ds, "saletax_d")
            For inc = 0 To ds.Tables(0).Rows.Count - 1
                Dim ro As DataRow
                ro = ds.Tables(0).Rows(inc)
                ' The rows are checked inline, not skipped with Continue For, so that DoEvents and
                ' the generation check below run for every result row.
                If ro.Item("Qty") <> 0 Then
                    Dim row As New DataGridViewRow
                    row.CreateCells(Grd)
                    row.Cells(Grd.Columns.Item("d_Id").Index).Value = ro.Item("saletaxd_id")
                    row.Cells(Grd.Columns.Item("#").Index).Value = ro.Item("Short_Code") & "-" & ro.Item("display_id")
                    row.Cells(Grd.Columns.Item("Date").Index).Value = ro.Item("dated")
                    row.Cells(Grd.Columns.Item("Party Name").Index).Value = ro.Item("customer_name")
                    row.Cells(Grd.Columns.Item("Qty").Index).Value = Common.MyConvertToCurrency_X(ro.Item("Qty"), 2)
                    row.Cells(Grd.Columns.Item("Rate").Index).Value = Common.MyConvertToCurrency_X(ro.Item("Rate"), 2)
                    row.Cells(Grd.Columns.Item("Tax").Index).Value = Common.MyConvertToCurrency_X(ro.Item("tax_percent"), 2)
                    row.Cells(Grd.Columns.Item("Amount").Index).Value = Common.MyConvertToCurrency_X(ro.Item("amount"), 0)
                    Grd.Rows.Add(row)
                End If
                ' DoEvents keeps the UI responsive during a long fill. It also lets a new
                ' CellEnter run this handler again in the middle of this loop. The nested call
                ' clears the grid and fills it for the new row.
                Application.DoEvents()
                ' When a newer fill has started, this older call leaves at once. Its remaining
                ' rows, and its final sizing and styling, are skipped, so only the newest
                ' selection's lines stay in the grid.
                If myFillGen <> LinkedItemFillGen Then Exit Sub
            Next
            Common.Set_GridColumnAutoSizeMode(Grd)
            Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter


        End With
    End Sub

    ''' <summary>
    ''' Loads the header of the double-clicked voucher into this form and replaces all invoice lines
    ''' with that voucher's open lines. The child form is only a holder for the grid that
    ''' Fill_Detail fills.
    ''' </summary>
    Private Sub Grd_LinkedTransM_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_LinkedTransM.CellDoubleClick
        Dim ObjFrm_Child As New Frm_SaleTaxInvoiceAddEdit_Dc4
        ' The title uses only the first row returned, even when several voucher types are
        ' configured.
        Dim ds As DataSet = Common.MyDataSet("SELECT vouchertype_name from vouchertype where vouchertype_id in (" + MasterLinked_VoucherTypeId + ")", "vouchertype")
        ObjFrm_Child.Text = "Select " & ds.Tables(0).Rows(0).Item(0)
        ObjFrm_Child.Name = "Frm_Child"
        ObjFrm_Child.SourceForm = Me
        ' Show followed straight by Hide raises the child's Load and creates its controls without
        ' leaving it on screen.
        ObjFrm_Child.Show()
        ObjFrm_Child.Hide()

        Dim DsTemp As DataSet

        ' Letterhead, representative, PO number, PO date and remarks are copied only if the
        ' voucher row still exists.
        DsTemp = Common.MyDataSet("select * from saletax_m where saletaxm_id=" & Me.Grd_LinkedTransM.Rows(Me.Grd_LinkedTransM.CurrentCellAddress.Y).Cells("Id").Value, "saletax_m")
        If DsTemp.Tables(0).Rows.Count > 0 Then
            Common.ShowComboText(Cmb_LetterHead, CType(DsTemp.Tables(0).Rows(0)("LetterHead_id"), Long))
            Common.ShowComboText(Cmb_Representative, CType(DsTemp.Tables(0).Rows(0)("rep_id"), Long))
            Txt_PO.Text = DsTemp.Tables(0).Rows(0)("PO_No")
            Dt_PO.Value = DsTemp.Tables(0).Rows(0)("PO_Date")
            Txt_Remarks.Text = DsTemp.Tables(0).Rows(0)("remarks")
        End If

        ' The customer is set only when party_id resolves to a customer row. Otherwise the current
        ' customer selection is kept.
        DsTemp = Common.MyDataSet("select customer_name from customers where customer_id=" & Me.Grd_LinkedTransM.Rows(Me.Grd_LinkedTransM.CurrentCellAddress.Y).Cells("party_id").Value, "customers")
        If DsTemp.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Customer.MyId = Me.Grd_LinkedTransM.Rows(Me.Grd_LinkedTransM.CurrentCellAddress.Y).Cells("party_id").Value
            SlcMultiCombo_Customer.MyText = DsTemp.Tables(0).Rows(0)("customer_name")
        End If
        ' The grid is emptied first, so a double-click replaces any existing invoice lines rather
        ' than appending.
        Me.Grd_SaleTax.RowCount = 0
        Fill_Detail(Me.Grd_LinkedTransM.Rows(Me.Grd_LinkedTransM.CurrentCellAddress.Y).Cells("Id").Value, 0, 0, True, "", ObjFrm_Child.Grd_UnInvoicedDCs, 0, 0)
        For kk As Integer = 0 To ObjFrm_Child.Grd_UnInvoicedDCs.RowCount - 1
            Me.Grd_SaleTax.Rows.Add()
            ' Values are copied by column name, so every column of Grd_SaleTax needs a column with
            ' the same name in the child's grid.
            For inc As Integer = 0 To Me.Grd_SaleTax.ColumnCount - 1
                Me.Grd_SaleTax.Rows(Me.Grd_SaleTax.Rows.Count - 1).Cells(Me.Grd_SaleTax.Columns(inc).Name).Value = ObjFrm_Child.Grd_UnInvoicedDCs.Rows(kk).Cells(Me.Grd_SaleTax.Columns(inc).Name).Value
            Next
            ' The new line gets a value from Rnd() as its Trans #. The source line's Trans # is
            ' kept in DC and its link columns in Linked with and Linked Ref.
            Me.Grd_SaleTax.Rows(Me.Grd_SaleTax.Rows.Count - 1).Cells("Trans #").Value = Rnd()
            Me.Grd_SaleTax.Rows(Me.Grd_SaleTax.Rows.Count - 1).Cells("DC").Value = ObjFrm_Child.Grd_UnInvoicedDCs.Rows(kk).Cells("Trans #").Value
            Me.Grd_SaleTax.Rows(Me.Grd_SaleTax.Rows.Count - 1).Cells("Linked with").Value = ObjFrm_Child.Grd_UnInvoicedDCs.Rows(kk).Cells("Link #").Value
            Me.Grd_SaleTax.Rows(Me.Grd_SaleTax.Rows.Count - 1).Cells("Linked Ref.").Value = ObjFrm_Child.Grd_UnInvoicedDCs.Rows(kk).Cells("Link Ref").Value
            ' Marked as Inserted so the copied lines are handled as new detail rows.
            Me.Grd_SaleTax.Rows(Me.Grd_SaleTax.Rows.Count - 1).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
        Next
        ' The child is disposed once its grid has been copied, because the invoice grid now holds
        ' the values.
        ObjFrm_Child.Dispose()
    End Sub

    ''' <summary>
    ''' Switches the panel between an expanded height of 263 and a collapsed height just below the
    ''' toggle button. For example, a button at Top 5 with Height 23 collapses the panel to 5 + 23 +
    ''' 3 = 31.
    ''' </summary>
    Private Sub PartyAging_Toggle()
        ' The expanded state is recognised by the exact height 263, so resizing the panel to any
        ' other height makes the next click expand it.
        If Panel_PartyAging.Height = 263 Then
            Panel_PartyAging.Height = Me.Cmd_PartyAgingShowHide.Height + Me.Cmd_PartyAgingShowHide.Top + 3
        Else
            Panel_PartyAging.Height = 263
        End If

    End Sub

    Private Sub Cmd_PartyAgingShowHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PartyAgingShowHide.Click
        PartyAging_Toggle()
    End Sub

    ''' <summary>
    ''' Records the press point relative to the clicked control, either the panel or its label, and
    ''' sets the dragging flag shared with the form's other handlers.
    ''' </summary>
    Private Sub Panel_PartyAging_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_PartyAging.MouseDown, Lbl_PartyAging.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

End Class
