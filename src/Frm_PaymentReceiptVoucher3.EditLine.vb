' Edits one journal-voucher detail line by copying every field of the grid's current row into a
' new Frm_PaymentReceiptVoucherAddEdit3 dialog and showing it modally. Which grid columns are read
' depends on this form's visibility and type settings (tender, project, book dropdown style, book
' type, cheque, deposit slip, tax and cheque-detail flags). The dialog gets this form as
' SourceForm. After it closes, the row may be flagged as inserted, Update_Net runs and the dialog
' is disposed. The delete toolbar button hands off to delete_JVd.
Imports System.Data.SqlClient
Imports slcMultiCombo.slcMultiCombo

Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

    Private Sub edit_JVd()
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, so there is no row to
        ' edit.
        If Grd_JV.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If

        ' Editing is refused while the edit toolbar button is hidden, so callers such as a
        ' double-click can't get around it.
        If Tb_EditJvd.Visible = False Then
            Exit Sub
        End If

        Dim editJvd As New Frm_PaymentReceiptVoucherAddEdit3
        editJvd.Text = "Edit " & Me.Text
        editJvd.SourceForm = Me
        With editJvd
            .Text = "Edit " & Me.Text
            .Lbl_JVId.Text = Me.Txt_VoucherId.Text
            .SlcMultiCombo_AgainstTransAcc.MyId = Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("AgainstTransAcc_VoucherId2").Value)
            .SlcMultiCombo_AgainstTransAcc.MyText = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Against Transaction").Value
            .SlcMultiCombo_Tag.MyId = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Tag_Id").Value
            .SlcMultiCombo_Tag.MyText = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Tag").Value
            ' Tender_Visible takes precedence: if both Tender_Visible and Project_Visible are 1,
            ' only the tender values are loaded into SlcMultiCombo_Tender.
            If Me.Tender_Visible = 1 Then
                .SlcMultiCombo_Tender.MyId = Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Tender_Id").Value)
                .SlcMultiCombo_Tender.MyText = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Tender Detail").Value
            End If
            ' The same SlcMultiCombo_Tender control carries the project id and text when projects
            ' are shown without tenders.
            If Me.Project_Visible = 1 And Me.Tender_Visible <> 1 Then
                .SlcMultiCombo_Tender.MyId = Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Project_Id").Value)
                .SlcMultiCombo_Tender.MyText = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Project Detail").Value
            End If
            ' With style 1 the plain combo is filled by calling its DropDown handler directly, but
            ' no book from the row is selected in it; otherwise the multi-combo gets the row's
            ' book id and caption column.
            If Book_DropdownStyle = 1 Then
                editJvd.Cmb_Books_DropDown(Me, Nothing)
                .Cmb_Books.Visible = True
            Else
                .SlcMultiCombo_Books.Visible = True
                .SlcMultiCombo_Books.MyId = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Book CoaId").Value
                .SlcMultiCombo_Books.MyText = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Me.SelectBook_Caption).Value
            End If
            .Txt_Ref.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("L/F").Value
            .SlcMultiCombo_Coa.MyId = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Account #").Value
            .SlcMultiCombo_Coa.MyText = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Me.SelectAccount_Caption).Value
            .SlcMultiCombo_Rep.MyId = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Rep_Id").Value
            .SlcMultiCombo_Rep.MyText = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Rep_caption).Value

            ' Cheque fields load only for book types 1, 2 and 7, or for type 0. Deposit slip is
            ' added when AmountPositive is 1 or the type is 0. Any other book type leaves both
            ' empty.
            If (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 0 Then
                If ChqDetail_Visible = 1 Then
                    .Txt_ChqDetail.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. No.").Value
                    .Dt_Cheque.Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. Dated").Value
                End If
            ElseIf (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 1 Then
                If ChqDetail_Visible = 1 Then
                    .Txt_ChqDetail.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. No.").Value
                    .Dt_Cheque.Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. Dated").Value
                End If
                If DepositSlip_Visible = 1 Then
                    .Txt_DepositSlip.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Deposit Slip No.").Value
                End If
            ElseIf BookType_Id = 0 Then
                If ChqDetail_Visible = 1 Then
                    .Txt_ChqDetail.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. No.").Value
                    .Dt_Cheque.Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. Dated").Value
                End If
                If DepositSlip_Visible = 1 Then
                    .Txt_DepositSlip.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Deposit Slip No.").Value
                End If
            End If
            .Txt_Narration.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Narration").Value
            .Txt_Narration_Urdu.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("بیانیہ").Value
            ' The currency list is filled before ShowComboText applies the row's Curr_Id, so the
            ' combo has its items when the value is applied.
            editJvd.Cmb_Currency_DropDown(Me, Nothing)
            Common.ShowComboText(.Cmb_Currency, Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Curr_Id").Value)
            .Txt_Balance.Text = Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Previous Balance").Value)
            .Txt_Amount.Text = Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Amount").Value)
            If TaxDeduction_Visible = 1 Then
                .Txt_TaxValue.Text = Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Me.TaxDeduction_Caption + " Deduction").Value)
                ' Derived as Amount minus the deduction column. For example, 1000 minus 50 gives
                ' 950.
                .Txt_AmountAfterTaxDeduction.Text = Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Amount").Value) - Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Me.TaxDeduction_Caption + " Deduction").Value)
            End If
            If TaxAddition_Visible = 1 Then
                .Txt_TaxValueAdd.Text = Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Me.TaxAddition_Caption + " Addition").Value)
                ' Builds on the after-deduction text box rather than on Amount. With the example
                ' above and an addition of 20, 950 plus 20 gives 970. When TaxDeduction_Visible is
                ' not 1, that box was not filled here.
                .Txt_AmountAfterTaxAddition.Text = Common.MyConvertToDecimal(.Txt_AmountAfterTaxDeduction.Text) + Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Me.TaxAddition_Caption + " Addition").Value)
            End If
            .Txt_CurrentBalance.Text = Common.MyConvertToDecimal(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Current Balance").Value)
            .Txt_CoaMemo.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Me.SelectAccountMemo_Caption).Value
            .Txt_BooksMemo.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Me.SelectBookMemo_Caption).Value
            If ChqDetailAccountName_Visible = 1 Then
                .Cmb_ChqName.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. Acc Name").Value
            End If
            If ChqDetailBank_Visible = 1 Then
                .Cmb_ChqBank.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. Bank Name").Value
            End If
            If ChqDetailTID_Visible = 1 Then
                .Txt_ChqTID.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. TID").Value
            End If

            ' The row's Id2 halves, sequence and parent Id2 are passed through unchanged with the
            ' line.
            .Txt_VoucherId2.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-left side").Value
            .Txt_VoucherId21.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value
            .Txt_Seq.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Seq_Id").Value
            .Txt_ParentVoucherId2.Text = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Parent Id2").Value

            ' Execution waits here until the dialog closes; everything below runs only after that.
            .ShowDialog()

            ' AddorEdit is read only after the dialog closes. When it is "Add", the current row's
            ' Edit_Status is set to Inserted.
            If AddorEdit = "Add" Then
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
            End If
            ' Totals are recomputed every time the dialog closes, whether or not anything changed.
            Update_Net()

            ' Each call creates its own dialog, so it is disposed once its values have been used.
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Delegates the deletion to delete_JVd.
    ''' </summary>
    Private Sub Tb_DeleteJVd_Click(sender As System.Object, e As System.EventArgs) Handles Tb_DeleteJVd.Click
        delete_JVd()
    End Sub


End Class
