' Prints the open voucher through the shared preview form and backs the form's search and entry
' controls. The print handler first checks that the current user holds the Print right for the
' voucher type stored in the form's Tag. It then logs the action and picks a layout by the shared
' PrintType_Id setting, filling an amount-in-words text object or parameter for some layouts.
' Finally it gives the viewer the layout, the selection formula from MakeCriteria and a
' DisplayType_Id parameter. The other handlers keep four text boxes to digits and fill two
' chart-of-accounts drop-downs from a LIKE search scoped to the selected fiscal year and company.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the viewer's record selection formula. A numeric id such as 42 gives
    ''' "{vouchers_m.voucher_id} = 42 and True", and anything else gives just "True", so the
    ''' trailing True keeps the formula well formed either way.
    ''' </summary>
    Private Function MakeCriteria() As String
        MakeCriteria = _
            IIf(IsNumeric(Txt_VoucherId.Text) = False, "", "{vouchers_m.voucher_id} = " & Common.MyConvertToDecimal(Txt_VoucherId.Text) & " and ") & _
            "True"
    End Function
    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        ' ifnull turns a null right_id into 0. ExecuteScalar returns Nothing when no row matches,
        ' and that also becomes 0 in the Integer, so both cases end at the rights check.
        Dim Cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)" & " )" & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim hasX As Integer = Cmd.ExecuteScalar
        If hasX = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The log key joins prefix, month and suffix with dashes, so PV, 03 and 17 are logged as
        ' "PV-03-17".
        Log(Me.Tag, "PRINT", Txt_VoucherPrefix.Text & "-" & Txt_VoucherMonth.Text & "-" & Txt_VoucherSuffix.Text)
        ' The button stays disabled while the report is built, and each early Exit Sub inside the
        ' Select re-enables it before leaving.
        Me.Tb_Print.Enabled = False
        Dim Array_PField = New CrystalDecisions.Shared.ParameterFields
        Dim TxtObj_AmountInWords As CrystalDecisions.CrystalReports.Engine.TextObject
        TxtObj_AmountInWords = Nothing
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()

        Dim report As Object = Nothing


        ' PrintType_Id picks the layout. A value outside 1 to 9, or case 2 with audituser_enabled
        ' other than 0 or 1, leaves report as Nothing when it reaches the viewer.
        Select Case PrintType_Id
            Case 1
                report = New Dsr_VoucherDrCr
            Case 2
                If audituser_enabled = 0 Then
                    report = New Dsr_VoucherInWords
                ElseIf audituser_enabled = 1 Then
                    report = New Dsr_VoucherInWords_Audit
                End If

            Case 3
                report = New Dsr_VoucherInWords_Settlement
            Case 4
                report = New Dsr_VoucherInWords_2
            Case 5
                report = New Dsr_VoucherInWords_Tag
            Case 6
                ' The default answer is 1. Val of a cancelled or empty answer is 0, which falls to
                ' Case Else and leaves with the button re-enabled.
                Dim printopt = InputBox("Do you want to print?" & vbCrLf & "(1) Voucher" & vbCrLf & "(2) Receipt", "Print", 1)
                Select Case Val(printopt)
                    Case 1
                        report = New Dsr_VoucherInWords_Tax
                    Case 2
                        report = New Dsr_VoucherInWords_Formal
                    Case Else
                        Me.Tb_Print.Enabled = True
                        Exit Sub
                End Select

                Dim AmountInWords As String = ""
                ' The addition total wins when both tax flags are 1, then the after-tax total, and
                ' otherwise the plain amount total is used.
                If TaxAddition_Visible = 1 Then
                    ' Math.Round drops the fraction using round-half-to-even by default, so 12.5
                    ' is spelled as 12 and no paisa amount is spelled.
                    AmountInWords = SpellNumber(Math.Round(MyConvertToDecimal(Txt_AfterTaxTotalAddition.Text)), True)
                ElseIf TaxDeduction_Visible = 1 Then
                    AmountInWords = SpellNumber(Math.Round(MyConvertToDecimal(Txt_AfterTaxTotal.Text)), True)
                Else
                    AmountInWords = SpellNumber(Math.Round(MyConvertToDecimal(Txt_AmountTotal.Text)), True)
                End If
                ' For spelled text such as "One Hundred Rupees and No Paisas", the two
                ' replacements give "ONE HUNDRED ONLY".
                AmountInWords = Replace(UCase(AmountInWords), " AND NO PAISAS", "")
                AmountInWords = Replace(UCase(AmountInWords), " RUPEES", "") & " ONLY"
                ' Both layouts reachable here must contain a text object named Txt_AmountInWords
                ' for this lookup.
                TxtObj_AmountInWords = report.ReportDefinition.ReportObjects.Item("Txt_AmountInWords")
                TxtObj_AmountInWords.Text = UCase(AmountInWords)



            Case 7
                ' Deleting this user's temp rows first keeps repeated prints from stacking
                ' duplicates. The insert copies every vouchers_d column and appends the user id
                ' and TaxDeduction_CoaId, so tmp_vouchers_d must have vouchers_d's columns in the
                ' same order plus those two.
                ExecuteQuery("delete from tmp_vouchers_d where user_id=" & CurrentUser_Id)
                Dim Cmd_TmpInsert As New MySqlCommand("insert into tmp_vouchers_d select*," & CurrentUser_Id & "," & TaxDeduction_CoaId & " from vouchers_d where voucher_id=@voucher_id", conn)
                Cmd_TmpInsert.Parameters.AddWithValue("@voucher_id", Txt_VoucherId.Text)
                Cmd_TmpInsert.ExecuteNonQuery()
                If AmountPositive = 0 Then
                    ' Each positive temp row of the voucher takes the negated amount and
                    ' tax_deduction of the vouchers_d row whose voucher_id2 equals its
                    ' parent_voucherid2, and its own coa_id becomes taxdeduction_coaid.
                    Dim Cmd_TmpUpdate As New MySqlCommand("update tmp_vouchers_d set taxdeduction_coaid=coa_id,amount=(select 0-amount from vouchers_d where voucher_id2=tmp_vouchers_d.parent_voucherid2 ),tax_deduction=(select 0-tax_deduction from vouchers_d where voucher_id2=tmp_vouchers_d.parent_voucherid2) where amount>0 and voucher_id=@voucher_id", conn)
                    Cmd_TmpUpdate.Parameters.AddWithValue("@voucher_id", Txt_VoucherId.Text)
                    Cmd_TmpUpdate.ExecuteNonQuery()
                Else
                End If
                report = New Dsr_VoucherDrCr_FOR_1

                Dim AmountInWords As String = ""
                ' Unlike case 6, this always spells Txt_AmountTotal, whatever the tax flags say.
                AmountInWords = SpellNumber(Math.Round(MyConvertToDecimal(Txt_AmountTotal.Text)), True)
                AmountInWords = Replace(UCase(AmountInWords), " AND NO PAISAS", "")
                AmountInWords = Replace(UCase(AmountInWords), " RUPEES", "") & " ONLY"
                TxtObj_AmountInWords = report.ReportDefinition.ReportObjects.Item("Txt_AmountInWords")
                TxtObj_AmountInWords.Text = UCase(AmountInWords)
            Case 8
                ' An answer of 1 prints on a single page and 2 prints on separate pages. Any other
                ' answer, including cancel, leaves without printing.
                Dim printtype = InputBox("Do you want to print all transactions in" & vbCrLf & "(1) - Single Page" & vbCrLf & "(2) - Seperate Pages", "Belralix", "1")
                If Val(printtype) = 1 Then
                    report = New Dsr_VoucherInWords_Settlement
                ElseIf Val(printtype) = 2 Then
                    report = New Dsr_VoucherInWords_Settlement_SeperatePages
                Else
                    Me.Tb_Print.Enabled = True
                    Exit Sub
                End If
            Case 9
                report = New Dsr_VoucherInWords_Obvero
                ' This keeps mixed case, so "One Hundred Rupees and No Paisas" becomes "Rupees One
                ' Hundred Only.". The text is passed as the AmountInWords parameter instead of
                ' being set on a text object.
                Dim AmountInWords As String = SpellNumber(Math.Round(MyConvertToDecimal(Txt_AfterTaxTotal.Text)), True)
                AmountInWords = Replace(AmountInWords, " and No Paisas", "")
                AmountInWords = Replace(AmountInWords, " Rupees", "") & " Only."
                AmountInWords = "Rupees " & AmountInWords
                Dim prArray_Name = New CrystalDecisions.Shared.ParameterField
                Dim prArray_Value = New CrystalDecisions.Shared.ParameterDiscreteValue
                prArray_Name.ParameterFieldName = "AmountInWords"
                prArray_Value.Value = AmountInWords
                prArray_Name.CurrentValues.Add(prArray_Value)
                Array_PField.Add(prArray_Name)

        End Select


        ' DisplayType_Id is added for every layout, so each report needs that parameter. In case 9
        ' the collection already holds AmountInWords.
        Dim prArray_fyId = New CrystalDecisions.Shared.ParameterField
        Dim prArray_fyValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        prArray_fyId.ParameterFieldName = "DisplayType_Id"
        prArray_fyValue.Value = DisplayType_Id
        prArray_fyId.CurrentValues.Add(prArray_fyValue)
        Array_PField.Add(prArray_fyId)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Array_PField

        ' The report, filter and parameters are all set before the shared preview form is attached
        ' to the MDI parent and shown.
        Frm_PrintPreview.rpt_Viewer.ReportSource = report
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
        Me.Tb_Print.Enabled = True
    End Sub

    ''' <summary>
    ''' Backspace (character code 8) is let through, and any other non-digit key is discarded by
    ''' setting e.Handled. The next three handlers repeat this filter.
    ''' </summary>
    Private Sub Txt_AmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_AmountFrom.KeyPress
        Dim validchars As String = "0123456789"

        If (Asc(e.KeyChar) = 8) Then Exit Sub ' BACKSPACE
        If validchars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
    Private Sub Txt_Amountto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_AmountTo.KeyPress
        Dim validchars As String = "0123456789"

        If (Asc(e.KeyChar) = 8) Then Exit Sub ' BACKSPACE
        If validchars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
    Private Sub Txt_voucheridFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        Dim validchars As String = "0123456789"

        If (Asc(e.KeyChar) = 8) Then Exit Sub ' BACKSPACE
        If validchars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub


    Private Sub Txt_VoucherIdto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        Dim validchars As String = "0123456789"

        If (Asc(e.KeyChar) = 8) Then Exit Sub ' BACKSPACE
        If validchars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
    Private Sub SlcMultiCombo_Coa_Dropdown() Handles SlcMultiCombo_Coa.Dropdown
        ' audituser_enabled switches the name, head name and head link to their audit columns.
        ' Only postable accounts of the selected fiscal year and company are listed, each joined
        ' to its head through a self-join on coa.
        Dim cmd As New MySqlCommand("SELECT coa.coa_id as 'Id', " & IIf(audituser_enabled = 0, "coa.coa_name 'Name', ", "coa.coa_name_audit 'Name', ") & IIf(audituser_enabled = 0, "coa_head.coa_name 'head',", "coa_head.coa_name_audit 'head',") & "if(Coa.Active=0,'No','Yes') 'Active'  FROM coa inner join coa coa_head on " & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & "=coa_head.coa_id WHERE (coa.ispostable = 1) AND (coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ") AND (coa.companies_id=" & Cmb_Company.SelectedValue & ") and (" & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " like @search)", conn)
        ' The search text loses single quotes and is wrapped in %, so typing cash matches any name
        ' containing cash.
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_Coa.MyText, "'", "") & "%")

        Dim table As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(table)

        SlcMultiCombo_Coa.Table = table
        SlcMultiCombo_Coa.DisplayMember = "Id"
        SlcMultiCombo_Coa.ColumnsToDisplay = {"Id", "Name", "Head", "Active"}
    End Sub
    Private Sub SlcMultiCombo_CoaHead_Dropdown() Handles SlcMultiCombo_CoaHead.Dropdown
        ' The inner query returns distinct head names with a constant Id of 0, and the outer
        ' select puts Id before Head. Every row therefore shows Id 0 as the display member.
        Dim cmd As New MySqlCommand("select Id,Head from (SELECT " & IIf(audituser_enabled = 0, "distinct coa_head.coa_name 'head'", "distinct coa_head.coa_name_audit 'head'") & " ,0 as 'Id' " & " FROM coa inner join coa coa_head on " & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & "=coa_head.coa_id WHERE (coa.ispostable = 1) AND (coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ") AND (coa.companies_id=" & Cmb_Company.SelectedValue & ") and (" & IIf(audituser_enabled = 0, "coa_head.coa_name", "coa_head.coa_name_audit") & " like @search)) as table_1", conn)
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_CoaHead.MyText, "'", "") & "%")

        Dim table As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(table)

        SlcMultiCombo_CoaHead.Table = table
        SlcMultiCombo_CoaHead.DisplayMember = "Id"
        SlcMultiCombo_CoaHead.ColumnsToDisplay = {"Id", "Head"}
    End Sub

End Class
