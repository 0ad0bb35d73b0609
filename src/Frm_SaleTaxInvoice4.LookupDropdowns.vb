' Loads the lookup lists of the sale tax invoice form each time one is opened, so their contents
' follow the currently selected company and fiscal year. Every dropdown handler first checks that
' both selections are numeric and does nothing otherwise. The two location finders query
' customer_type through the shared connection conn, filtering by a list of voucher type ids and by
' the text typed so far, and give the resulting table to the combo. The other lists go through
' FillComboBox with a where clause built from the same selections plus a single voucher type id. A
' space key in the results grid is routed to its double-click handler.
Imports System
Imports System.Data
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Imaging
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

#Region "Form Variables"

#End Region
    ''' <summary>
    ''' Fills the destination-location finder with customer_type rows whose voucher type is in
    ''' LocationTo_VoucherTypeId. Opening SlcMultiCombo2 runs this handler too, but the result still
    ''' goes to SlcMultiCombo_LocationFindTo.
    ''' </summary>
    Private Sub SlcMultiCombo_LocationFindTo_Dropdown() Handles SlcMultiCombo_LocationFindTo.Dropdown, SlcMultiCombo2.Dropdown
        Dim cmd As MySqlCommand
        Dim da As MySqlDataAdapter
        Dim dt As DataTable

        ' Without a numeric company and fiscal year the query could not match sensibly, so the
        ' list is left unchanged.
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Company.SelectedValue)) Then
            Exit Sub
        End If
        ' LocationTo_VoucherTypeId is spliced into the IN list as text, so it may hold several
        ' comma-separated ids. The remaining filters are bound parameters.
        cmd = New MySqlCommand(("SELECT customer_type.customertype_id AS Id, " _
                                & "customer_type.customertype_name AS Name " _
                                & "FROM customer_type WHERE customer_type.vouchertype_id in (" & LocationTo_VoucherTypeId & ") and customer_type.fiscalyear_id = @FiscalYearId AND customer_type.Company_Id = @CompanyId" _
                                & " and customer_type.customertype_name like @Name order by customer_type.customertype_name"), conn)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Company.SelectedValue)
        ' Single quotes are stripped before wrapping in wildcards. For example, typed Ali's
        ' becomes %Alis%, and empty text gives %% and matches every name.
        cmd.Parameters.AddWithValue("@Name", "%" & Replace(SlcMultiCombo_LocationFindTo.MyText, "'", "") & "%")
        dt = New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        ' A fresh table replaces the previous one on each open, so the results reflect the latest
        ' typed text.
        SlcMultiCombo_LocationFindTo.Table = dt
        SlcMultiCombo_LocationFindTo.DisplayMember = "id"
        SlcMultiCombo_LocationFindTo.ColumnsToDisplay = {"Id", "Name"}

    End Sub

    ''' <summary>
    ''' Runs the same query as the destination finder, driven by Location_VoucherTypeId and the
    ''' source finder's text. SlcMultiCombo4 shares this handler, yet only
    ''' SlcMultiCombo_LocationFindFrom is filled.
    ''' </summary>
    Private Sub SlcMultiCombo_LocationFindfrom_Dropdown() Handles SlcMultiCombo_LocationFindFrom.Dropdown, SlcMultiCombo4.Dropdown
        Dim cmd As MySqlCommand
        Dim da As MySqlDataAdapter
        Dim dt As DataTable

        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Company.SelectedValue)) Then
            Exit Sub
        End If
        cmd = New MySqlCommand(("SELECT customer_type.customertype_id AS Id, " _
                                & "customer_type.customertype_name AS Name " _
                                & "FROM customer_type WHERE customer_type.vouchertype_id in (" & Location_VoucherTypeId & ") and customer_type.fiscalyear_id = @FiscalYearId AND customer_type.Company_Id = @CompanyId" _
                                & " and customer_type.customertype_name like @Name order by customer_type.customertype_name"), conn)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@Name", "%" & Replace(SlcMultiCombo_LocationFindFrom.MyText, "'", "") & "%")
        dt = New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)

        SlcMultiCombo_LocationFindFrom.Table = dt
        SlcMultiCombo_LocationFindFrom.DisplayMember = "id"
        SlcMultiCombo_LocationFindFrom.ColumnsToDisplay = {"Id", "Name"}

    End Sub

    Private Sub Cmb_LetterHeadFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeadFind.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Company.SelectedValue)) Then
            Exit Sub
        End If
        ' When LetterHead_Id is 0, every letterhead of the company and year is listed. Otherwise,
        ' for example with 5, " and LetterHeads.letterhead_id=5" narrows the list to that one.
        FillComboBox(Cmb_LetterHeadFind, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where LetterHeads.Company_Id=" & Cmb_Company.SelectedValue & " and LetterHeads.FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & IIf(LetterHead_Id = 0, "", " and LetterHeads.letterhead_id=" & LetterHead_Id), "")
    End Sub

    Private Sub Grd_Results_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        Select Case e.KeyChar
            ' Space opens the selected row the same way a double-click does, passing the key event
            ' arguments on.
            Case " "c
                Grd_Results_DoubleClick(sender, e)
        End Select
    End Sub

    Private Sub Cmb_Middleman_DropDown(sender As Object, e As EventArgs) Handles Cmb_Middleman.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Company.SelectedValue)) Then
            Exit Sub
        End If
        ' Offers only entries with ispostable=1 of the middleman voucher type. The company and
        ' fiscal year ids are concatenated into the clause after the numeric check above.
        FillComboBox(Cmb_Middleman, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Middleman_VoucherTypeId, "")

    End Sub

    Private Sub Cmb_Representative_DropDown(sender As Object, e As EventArgs) Handles Cmb_Representative.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Company.SelectedValue)) Then
            Exit Sub
        End If
        ' Same filter as the middleman list, using Rep_VoucherTypeId.
        FillComboBox(Cmb_Representative, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Rep_VoucherTypeId, "")

    End Sub

    Private Sub Cmb_Driver_DropDown(sender As Object, e As EventArgs) Handles Cmb_Driver.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Company.SelectedValue)) Then
            Exit Sub
        End If
        ' Same filter, using Driver_VoucherTypeId.
        FillComboBox(Cmb_Driver, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Driver_VoucherTypeId, "")

    End Sub

    Private Sub Cmb_Tag_DropDown(sender As Object, e As EventArgs) Handles Cmb_Tag.DropDown
        If (Not IsNumeric(Cmb_FiscalYear.SelectedValue)) Or (Not IsNumeric(Cmb_Company.SelectedValue)) Then
            Exit Sub
        End If
        ' Same filter, using Tag_VouchertypeId.
        FillComboBox(Cmb_Tag, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Tag_VouchertypeId, "")

    End Sub

End Class
