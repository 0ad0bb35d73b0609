' Edits one cheque row in memory and writes nothing to the database. Load copies the labels and
' visibility flags from SourceForm, fills the clearing-status list, then either blanks the inputs
' or reads the current grid row. SavetoMasterGrid writes the inputs back to that grid by cell
' position and records in the last column whether the row is new or edited. The mode is read from
' the caption, and Save and New switches it to add mode.
Imports MySql.Data.MySqlClient

' One cheque of a cheque receipt / issue document, added to or edited in
' Frm_ChequeReceiptIssue's grid (columns by position, as that form fills and saves them).
Partial Public Class Frm_ChequeReceiptIssueAddEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This must be set before the form is shown, because Load, Blank, the dropdown handlers and
    ''' the save all read it.
    ''' </summary>
    Public SourceForm As Frm_ChequeReceiptIssue

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_ChequeReceiptIssueAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Lbl_Amount.Text = SourceForm.Amount_Caption
        Lbl_Discount.Text = SourceForm.Disc_Caption
        Lbl_Tax.Text = SourceForm.TaxDed_Caption
        Lbl_Cheque.Text = SourceForm.ChqDated_Caption
        Lbl_ChqDetail.Text = SourceForm.ChqDetail_Caption
        Lbl_Remarks.Text = SourceForm.Remarks_Caption
        ' A flag shows its label only when it equals 1, and the input always follows its label, so
        ' any other value hides both.
        Lbl_Discount.Visible = SourceForm.Disc_Visible = 1 : Txt_Discount.Visible = Lbl_Discount.Visible
        Lbl_Tax.Visible = SourceForm.TaxDed_Visible = 1 : Txt_Tax.Visible = Lbl_Tax.Visible
        Lbl_Cheque.Visible = SourceForm.ChqDated_Visible = 1 : Dt_Cheque.Visible = Lbl_Cheque.Visible
        Lbl_ChqDetail.Visible = SourceForm.ChqDetail_Visible = 1 : Txt_ChqDetail.Visible = Lbl_ChqDetail.Visible
        Lbl_Remarks.Visible = SourceForm.Remarks_Visible = 1 : Txt_Remarks.Visible = Lbl_Remarks.Visible
        Lbl_Bank.Visible = SourceForm.PaidFromBank_Visible = 1 : SlcMultiCombo_Bank.Visible = Lbl_Bank.Visible
        ' The clearing-status flag alone decides whether the status, clearing account and clearing
        ' date controls are shown.
        Lbl_ClearingStatus.Visible = SourceForm.ChqClearanceStatus_Visible = 1
        Cmb_ClearingStatus.Visible = Lbl_ClearingStatus.Visible
        Lbl_ClearingCoa.Visible = Lbl_ClearingStatus.Visible : SlcMultiCombo_ClearingCoa.Visible = Lbl_ClearingStatus.Visible
        Lbl_Clearing.Visible = Lbl_ClearingStatus.Visible : Dt_Clearing.Visible = Lbl_ClearingStatus.Visible
        ' The status list is filled here so that it is loaded before Blank or the edit branch
        ' passes a status id to ShowComboText.
        Cmb_ClearingStatus_DropDown(Me, e)
        ' Any caption containing "Add" starts blank, and any other caption loads the grid's
        ' current row.
        If InStr(Me.Text, "Add") > 0 Then
            Blank()
        Else
            ' Cell 9, the status text, is not read back, because the combo shows the text for the
            ' id in cell 8.
            With SourceForm.Grd_SaleReceipt.Rows(SourceForm.Grd_SaleReceipt.CurrentCellAddress.Y)
                Txt_Amount.Text = MyConvertToDecimal(.Cells(1).Value)
                Txt_Discount.Text = MyConvertToDecimal(.Cells(2).Value)
                Txt_Tax.Text = MyConvertToDecimal(.Cells(3).Value)
                ' A cell that is not a date leaves the picker at its current value.
                If IsDate(.Cells(4).Value) Then Dt_Cheque.Value = .Cells(4).Value
                SlcMultiCombo_Bank.MyId = MyConvertToDecimal(.Cells(5).Value)
                ' Appending "" turns a Nothing or DBNull cell into an empty string instead of
                ' failing.
                SlcMultiCombo_Bank.MyText = .Cells(6).Value & ""
                Txt_ChqDetail.Text = .Cells(7).Value & ""
                ShowComboText(Cmb_ClearingStatus, MyConvertToDecimal(.Cells(8).Value))
                SlcMultiCombo_ClearingCoa.MyId = MyConvertToDecimal(.Cells(10).Value)
                SlcMultiCombo_ClearingCoa.MyText = .Cells(11).Value & ""
                If IsDate(.Cells(12).Value) Then Dt_Clearing.Value = .Cells(12).Value
                Txt_Remarks.Text = .Cells(13).Value & ""
                Txt_Seq.Text = .Cells(14).Value & ""
            End With
        End If
    End Sub

    Private Sub Blank()
        Txt_Amount.Text = 0
        Txt_Discount.Text = 0
        Txt_Tax.Text = 0
        Dt_Cheque.Value = Today
        SlcMultiCombo_Bank.MyId = ""
        SlcMultiCombo_Bank.MyText = ""
        Txt_ChqDetail.Text = ""
        ShowComboText(Cmb_ClearingStatus, SourceForm.ChqStatusId_Default)
        ' The default clearing account is used only when its id is above 0, and otherwise both its
        ' id and its text are left empty.
        SlcMultiCombo_ClearingCoa.MyId = IIf(SourceForm.ChqStatusCoaId_Default > 0, SourceForm.ChqStatusCoaId_Default, "")
        ' The union adds an empty-string row so that a row comes back even when no account matches
        ' the id, and Rows(0) can still be read.
        SlcMultiCombo_ClearingCoa.MyText = IIf(SourceForm.ChqStatusCoaId_Default > 0, CStr(MyDataSet("select coa_name from coa where coa_id=" & SourceForm.ChqStatusCoaId_Default & " union select '' limit 1", "coa").Tables(0).Rows(0)(0)), "")
        Dt_Clearing.Value = Today
        Txt_Remarks.Text = ""
        ' A new line's sequence is the row count before it is added, so with 3 rows it gets 3.
        Txt_Seq.Text = SourceForm.Grd_SaleReceipt.Rows.Count
    End Sub

    Private Sub Cmb_ClearingStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ClearingStatus.DropDown
        ' The list is rebuilt on every dropdown from the customer_type entries of the
        ' cheque-status voucher type.
        FillComboBox(Cmb_ClearingStatus, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where customer_type.vouchertype_id=" & SourceForm.ChequeStatus_VoucherTypeId, "")
    End Sub

    ''' <summary>
    ''' Runs Sql with the source form's fiscal year and company and a search pattern, then binds the
    ''' result to the combo. Sql must return the columns Id and Name. The pattern wraps the combo's
    ''' typed text, so "cash" becomes "%cash%" and empty text matches every row.
    ''' </summary>
    Private Sub FillCoa(ByVal Combo As slcMultiCombo.slcMultiCombo, ByVal Sql As String)
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue))
        cmd.Parameters.AddWithValue("@company_id", MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue))
        cmd.Parameters.AddWithValue("@search", "%" & Combo.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Combo.Table = dt
        Combo.DisplayMember = "Id"
        Combo.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ' The banks are the books of the book voucher type when one is set, else any account.
    Private Sub SlcMultiCombo_Bank_Dropdown() Handles SlcMultiCombo_Bank.Dropdown
        If SourceForm.Book_VoucherTypeId > 0 Then
            ' A book offers its coa_id as the id, so the bank is stored as an account in either
            ' case.
            FillCoa(SlcMultiCombo_Bank, "select coa_id as Id, books_name as Name from books where vouchertype_id=" & SourceForm.Book_VoucherTypeId & " and fiscalyear_id=@fiscalyear_id and companies_id=@company_id and books_name like @search")
        Else
            FillCoa(SlcMultiCombo_Bank, "select coa_id as Id, coa_name as Name from coa where ispostable=1 and active=1 and fiscalyear_id=@fiscalyear_id and companies_id=@company_id and coa_name like @search")
        End If
    End Sub

    Private Sub SlcMultiCombo_ClearingCoa_Dropdown() Handles SlcMultiCombo_ClearingCoa.Dropdown
        ' The clearing account can be any postable, active account of the source form's fiscal
        ' year and company.
        FillCoa(SlcMultiCombo_ClearingCoa, "select coa_id as Id, coa_name as Name from coa where ispostable=1 and active=1 and fiscalyear_id=@fiscalyear_id and companies_id=@company_id and coa_name like @search")
    End Sub

    ''' <summary>
    ''' Returns False with the grid untouched when the amount is zero, and otherwise fills every
    ''' cell and returns True.
    ''' </summary>
    Private Function SavetoMasterGrid() As Boolean
        If MyConvertToDecimal(Txt_Amount.Text) = 0 Then
            MsgBox("Enter " & SourceForm.Amount_Caption, MsgBoxStyle.Information)
            Return False
        End If
        Dim Grd As DataGridView = SourceForm.Grd_SaleReceipt
        Dim Row As DataGridViewRow
        If InStr(Me.Text, "Add") > 0 Then
            ' In add mode a row is appended and the last row is taken as the new one, with 0 in
            ' cell 0.
            Grd.Rows.Add()
            Row = Grd.Rows(Grd.Rows.Count - 1)
            Row.Cells(0).Value = 0
            Row.Cells(Grd.ColumnCount - 1).Value = Detail_EditStatus.Inserted
        Else
            Row = Grd.Rows(Grd.CurrentCellAddress.Y)
            ' A row still marked Inserted keeps that mark when it is edited before the document is
            ' saved, and only other rows become Edited.
            If Row.Cells(Grd.ColumnCount - 1).Value <> Detail_EditStatus.Inserted Then Row.Cells(Grd.ColumnCount - 1).Value = Detail_EditStatus.Edited
        End If
        Row.Cells(1).Value = MyConvertToDecimal(Txt_Amount.Text)
        Row.Cells(2).Value = MyConvertToDecimal(Txt_Discount.Text)
        Row.Cells(3).Value = MyConvertToDecimal(Txt_Tax.Text)
        ' Only the date part is kept, so the time of day never reaches the grid.
        Row.Cells(4).Value = Dt_Cheque.Value.Date
        Row.Cells(5).Value = MyConvertToDecimal(SlcMultiCombo_Bank.MyId)
        Row.Cells(6).Value = SlcMultiCombo_Bank.MyText
        Row.Cells(7).Value = Txt_ChqDetail.Text
        Row.Cells(8).Value = MyConvertToDecimal(Cmb_ClearingStatus.SelectedValue)
        ' The status text is stored next to its id so that the grid can show it without a lookup.
        Row.Cells(9).Value = Cmb_ClearingStatus.Text
        Row.Cells(10).Value = MyConvertToDecimal(SlcMultiCombo_ClearingCoa.MyId)
        Row.Cells(11).Value = SlcMultiCombo_ClearingCoa.MyText
        Row.Cells(12).Value = Dt_Clearing.Value.Date
        Row.Cells(13).Value = Txt_Remarks.Text
        Row.Cells(14).Value = MyConvertToDecimal(Txt_Seq.Text)
        Return True
    End Function

    Private Sub Cmd_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        ' The form closes only when the row was written.
        If SavetoMasterGrid() Then Me.Close()
    End Sub

    Private Sub Cmd_SaveNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        If Not SavetoMasterGrid() Then Exit Sub
        ' After saving, the caption switches to add mode, so the next save appends a new row
        ' instead of overwriting the row just edited.
        Me.Text = "Add New " & SourceForm.Text
        Blank()
        Txt_Amount.Focus()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Rows already written with Save and New stay in the grid, and only the unsaved inputs are
        ' dropped.
        Me.Close()
    End Sub
End Class
