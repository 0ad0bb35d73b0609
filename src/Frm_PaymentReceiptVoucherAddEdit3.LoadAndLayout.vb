' Sets up the voucher line dialog when it loads, using switches and captions read from SourceForm.
' Each optional field is hidden by hiding its controls and collapsing its Tlp_1 row, and the
' cheque and deposit slip fields follow BookType_Id, AmountPositive and their own switches. Before
' any defaults are chosen, the book, letterhead and currency lists are filled by calling their
' DropDown handlers. After the layout, the window title decides between Add and Edit. Add clears
' the inputs and takes the tag, Rep, letterhead and currency from SourceForm defaults,
' customer_type lookups and the current row of Grd_JV, while Edit reselects only the book from
' that row. The form is sized from Tlp_1 last, once every row height is final.
Partial Public Class Frm_PaymentReceiptVoucherAddEdit3
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Lays the dialog out from SourceForm's settings and then, for a new line, fills in defaults.
    ''' A field is hidden by turning off its controls and setting its Tlp_1 row height to 0, so the
    ''' row takes no space.
    ''' </summary>
    Private Sub Frm_PaymentReceiptVoucherAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both book labels take the same caption, so whichever book picker is shown further down
        ' carries the same text.
        Lbl_BooksSLC.Text = SourceForm.SelectBook_Caption
        Lbl_Books.Text = SourceForm.SelectBook_Caption
        Lbl_Coa.Text = SourceForm.SelectAccount_Caption
        ' Both lists are filled here by calling their DropDown handlers. This must happen before
        ' the default book is selected and before the single-book check below counts the items.
        Cmb_LetterHead_DropDown(Me, e)
        Cmb_Books_DropDown(Me, e)
        ' Only 0 hides the field; any other value leaves the designer state in place.
        If SourceForm.PreviousBalanceBook_Visible = 0 Then
            ' GetPositionFromControl gives row -1 for a control that is not in Tlp_1. The check
            ' keeps RowStyles from being indexed with -1.
            If Tlp_1.GetPositionFromControl(Txt_BalanceBook).Row >= 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_BalanceBook).Row).Height = 0
            Lbl_BalanceBook.Visible = False
            Txt_BalanceBook.Visible = False
            Txt_BalanceBook.Enabled = False
        End If

        ' This follows the same hide-and-collapse steps as the balance-book field, but uses its
        ' own switch.
        If SourceForm.PreviousBalance_Visible = 0 Then
            If Tlp_1.GetPositionFromControl(Txt_Balance).Row >= 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Balance).Row).Height = 0
            Lbl_Balance.Visible = False
            Txt_Balance.Visible = False
            Txt_Balance.Enabled = False
        End If
        ' The current balance field is switched by BalanceCol_Visible and not by a setting of its
        ' own name.
        If SourceForm.BalanceCol_Visible = 0 Then
            If Tlp_1.GetPositionFromControl(Txt_CurrentBalance).Row >= 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_CurrentBalance).Row).Height = 0
            Lbl_CurrentBalance.Visible = False
            Txt_CurrentBalance.Visible = False
            Txt_CurrentBalance.Enabled = False
        End If
        ' Takes the first installed input layout whose name contains "Urdu". If there is none,
        ' UrduLanguageIndex keeps its current value.
        For i As Integer = 0 To InputLanguage.InstalledInputLanguages.Count - 1
            ' String.Contains compares ordinally and is case-sensitive, so a layout name with
            ' "urdu" in lower case is not matched. The stored value is a position in
            ' InstalledInputLanguages, not an identifier of the layout.
            If InputLanguage.InstalledInputLanguages(i).LayoutName.Contains("Urdu") = True Then

                UrduLanguageIndex = i
                Exit For
            End If

        Next
        ' The VB And does not short-circuit, so GetPositionFromControl runs even when Urdu_Visible
        ' is nonzero; the row is collapsed only when both tests hold. For example, with
        ' Urdu_Visible 0 and the box in row 5, row 5 gets height 0. No label is toggled for this
        ' box.
        If Tlp_1.GetPositionFromControl(Txt_Narration_Urdu).Row >= 0 And SourceForm.Urdu_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Narration_Urdu).Row).Height = 0
        ' IIf returns an Object, which is converted to the Boolean that Visible and Enabled need.
        ' Any Urdu_Visible other than 0 gives True.
        Txt_Narration_Urdu.Visible = IIf(SourceForm.Urdu_Visible = 0, False, True)
        Txt_Narration_Urdu.Enabled = IIf(SourceForm.Urdu_Visible = 0, False, True)
        If Tlp_1.GetPositionFromControl(Txt_BooksMemo).Row >= 0 And SourceForm.SelectBookMemo_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_BooksMemo).Row).Height = 0
        Txt_BooksMemo.Visible = IIf(SourceForm.SelectBookMemo_Visible = 0, False, True)
        Txt_BooksMemo.Enabled = IIf(SourceForm.SelectBookMemo_Visible = 0, False, True)
        ' The caption is set whatever the switch says, so a hidden memo label still holds the
        ' configured text.
        Lbl_BooksMemo.Text = SourceForm.SelectBookMemo_Caption
        Lbl_BooksMemo.Visible = IIf(SourceForm.SelectBookMemo_Visible = 0, False, True)


        ' The account memo repeats the book memo pattern: collapse the row, then set visibility,
        ' enabling, caption and label visibility from SelectAccountMemo_Visible.
        If Tlp_1.GetPositionFromControl(Txt_CoaMemo).Row >= 0 And SourceForm.SelectAccountMemo_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_CoaMemo).Row).Height = 0
        Txt_CoaMemo.Visible = IIf(SourceForm.SelectAccountMemo_Visible = 0, False, True)
        Txt_CoaMemo.Enabled = IIf(SourceForm.SelectAccountMemo_Visible = 0, False, True)
        Lbl_CoaMemo.Text = SourceForm.SelectAccountMemo_Caption
        Lbl_CoaMemo.Visible = IIf(SourceForm.SelectAccountMemo_Visible = 0, False, True)

        ' Only the value 1 enables the book list; every other value disables it.
        If SourceForm.Book_enabled = 1 Then
            Cmb_Books.Enabled = True
        Else
            Cmb_Books.Enabled = False
        End If

        ' A BookDefault_Id of 0 means no default, and the list keeps whatever is selected.
        If SourceForm.BookDefault_Id <> 0 Then ShowComboText(Cmb_Books, SourceForm.BookDefault_Id)


        ' Style 1 uses the plain Cmb_Books list; any other value uses SlcMultiCombo_Books. One of
        ' the two is shown and the other collapsed.
        If SourceForm.Book_DropdownStyle = 1 Then

            ' Each row is restored to 30 or collapsed to 0 only when its control is in Tlp_1.
            If Tlp_1.GetPositionFromControl(Cmb_Books).Row >= 0 Then
                ' A height of 30 brings the row back in case it starts collapsed.
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Cmb_Books).Row).Height = 30
                Cmb_Books.Visible = True
                Lbl_Books.Visible = True
            End If
            ' With only one book there is nothing to choose, so the plain list and its label are
            ' hidden.
            If Cmb_Books.Items.Count = 1 Then
                ' The count is taken after Cmb_Books_DropDown has filled the list above. A list
                ' with zero items or several items keeps the combo shown.
                If Tlp_1.GetPositionFromControl(Cmb_Books).Row >= 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Cmb_Books).Row).Height = 0
                Cmb_Books.Visible = False
                Lbl_Books.Visible = False


            End If
            ' In this style the multi-column picker is always collapsed. Its label is hidden only
            ' when the picker is found in Tlp_1.
            If Tlp_1.GetPositionFromControl(SlcMultiCombo_Books).Row >= 0 Then
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(SlcMultiCombo_Books).Row).Height = 0
                SlcMultiCombo_Books.Visible = False
                Lbl_BooksSLC.Visible = False
            End If

        Else
            ' Here there is no single-book check. The picker row is restored to 30 and the picker
            ' is shown even when only one book exists.
            If Tlp_1.GetPositionFromControl(Cmb_Books).Row >= 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Cmb_Books).Row).Height = 0
            Cmb_Books.Visible = False
            Lbl_Books.Visible = False
            If Tlp_1.GetPositionFromControl(SlcMultiCombo_Books).Row >= 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(SlcMultiCombo_Books).Row).Height = 30
            SlcMultiCombo_Books.Visible = True
            Lbl_BooksSLC.Visible = True
        End If
        ' The tag row is hidden if either the voucher setting or the user setting is 0.
        If Tlp_1.GetPositionFromControl(Lbl_Tag).Row >= 0 And (SourceForm.tag_visible = 0 Or tag_Visible_User = 0) Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Tag).Row).Height = 0
        ' The label and the picker are looked up separately. Both are collapsed whether they share
        ' one row or sit in two; zeroing a shared row twice does no harm.
        If Tlp_1.GetPositionFromControl(SlcMultiCombo_Tag).Row >= 0 And (SourceForm.tag_visible = 0 Or tag_Visible_User = 0) Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(SlcMultiCombo_Tag).Row).Height = 0
        Lbl_Tag.Visible = IIf(SourceForm.tag_visible = 0 Or tag_Visible_User = 0, False, True)
        SlcMultiCombo_Tag.Visible = IIf(SourceForm.tag_visible = 0 Or tag_Visible_User = 0, False, True)
        ' Only the combo's row and visibility follow LetterHead_visible; no letterhead label is
        ' changed here.
        If Tlp_1.GetPositionFromControl(Cmb_LetterHead).Row >= 0 And SourceForm.LetterHead_visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Cmb_LetterHead).Row).Height = 0
        Cmb_LetterHead.Visible = IIf(SourceForm.LetterHead_visible = 0, False, True)
        ' Visibility and enabling of the letterhead use separate settings, so a shown letterhead
        ' can still be read-only.
        Cmb_LetterHead.Enabled = IIf(SourceForm.LetterHeadEnabled = 0, False, True)
        ' Turning the switch off clears both Visible and Enabled on the reference box, and
        ' collapses its row.
        If Tlp_1.GetPositionFromControl(Txt_Ref).Row >= 0 And SourceForm.ref_visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Ref).Row).Height = 0
        Txt_Ref.Visible = IIf(SourceForm.ref_visible = 0, False, True)
        Txt_Ref.Enabled = IIf(SourceForm.ref_visible = 0, False, True)
        ' SearchById_Visible controls both the id and the reference search fields.
        Lbl_SearchId.Visible = IIf(SourceForm.SearchById_Visible = 0, False, True)
        Txt_SearchId.Visible = IIf(SourceForm.SearchById_Visible = 0, False, True)
        ' Label and text box are each checked, so the id search is collapsed whichever cells of
        ' the table they occupy.
        If Tlp_1.GetPositionFromControl(Lbl_SearchId).Row >= 0 And SourceForm.SearchById_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_SearchId).Row).Height = 0
        If Tlp_1.GetPositionFromControl(Txt_SearchId).Row >= 0 And SourceForm.SearchById_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_SearchId).Row).Height = 0
        Lbl_SearchRef.Visible = IIf(SourceForm.SearchById_Visible = 0, False, True)
        Txt_SearchRef.Visible = IIf(SourceForm.SearchById_Visible = 0, False, True)
        If Tlp_1.GetPositionFromControl(Lbl_SearchRef).Row >= 0 And SourceForm.SearchById_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_SearchRef).Row).Height = 0
        If Tlp_1.GetPositionFromControl(Txt_SearchRef).Row >= 0 And SourceForm.SearchById_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_SearchRef).Row).Height = 0

        ' The name search picker and its label follow SearchByName_Visible alone.
        Lbl_SearchName.Visible = IIf(SourceForm.SearchByName_Visible = 0, False, True)
        SlcMultiCombo_Name.Visible = IIf(SourceForm.SearchByName_Visible = 0, False, True)

        If Tlp_1.GetPositionFromControl(Lbl_SearchName).Row >= 0 And SourceForm.SearchByName_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_SearchName).Row).Height = 0
        If Tlp_1.GetPositionFromControl(SlcMultiCombo_Name).Row >= 0 And SourceForm.SearchByName_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(SlcMultiCombo_Name).Row).Height = 0
        ' The Rep rows are collapsed before visibility is set. Both steps use the same Rep_Visible
        ' test, so their order does not change the result.
        If Tlp_1.GetPositionFromControl(Lbl_Rep).Row >= 0 And SourceForm.Rep_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Rep).Row).Height = 0
        If Tlp_1.GetPositionFromControl(SlcMultiCombo_Rep).Row >= 0 And SourceForm.Rep_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(SlcMultiCombo_Rep).Row).Height = 0
        Lbl_Rep.Visible = IIf(SourceForm.Rep_Visible = 0, False, True)
        SlcMultiCombo_Rep.Visible = IIf(SourceForm.Rep_Visible = 0, False, True)


        ' The tender fields are controlled by Project_Visible.
        If Tlp_1.GetPositionFromControl(Lbl_Tender).Row >= 0 And SourceForm.Project_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Tender).Row).Height = 0
        If Tlp_1.GetPositionFromControl(SlcMultiCombo_Tender).Row >= 0 And SourceForm.Project_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(SlcMultiCombo_Tender).Row).Height = 0
        ' Hiding here changes only visibility; the tender picker stays enabled.
        Lbl_Tender.Visible = IIf(SourceForm.Project_Visible = 0, False, True)
        SlcMultiCombo_Tender.Visible = IIf(SourceForm.Project_Visible = 0, False, True)
        ' Book types 4, 5 and 6 hide every cheque and deposit slip field, whatever
        ' ChqDetail_Visible and DepositSlip_Visible say. Any book type not tested in this chain,
        ' and types 1, 2 or 7 with AmountPositive other than 0 or 1, leave these fields as the
        ' designer set them.
        If SourceForm.BookType_Id = 4 Or SourceForm.BookType_Id = 5 Or SourceForm.BookType_Id = 6 Then


            ' Unlike the guarded lines above, these index RowStyles directly. Every cheque and
            ' deposit slip control must therefore sit in Tlp_1, since a row of -1 would raise an
            ' exception.
            Lbl_DepositSlip.Visible = False
            Txt_DepositSlip.Visible = False

            Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_DepositSlip).Row).Height = 0
            Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DepositSlip).Row).Height = 0

            Lbl_ChqDetail.Visible = False
            Txt_ChqDetail.Visible = False

            Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row).Height = 0
            Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row).Height = 0

            Lbl_ChqDated.Visible = False
            Dt_Cheque.Visible = False
            Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row).Height = 0
            Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Dt_Cheque).Row).Height = 0

            ' Bank, account name and TID are hidden but their rows keep their height.
            Lbl_ChqBank.Visible = False
            Cmb_ChqBank.Visible = False
            Lbl_ChqName.Visible = False
            Cmb_ChqName.Visible = False
            Lbl_ChqTID.Visible = False
            Txt_ChqTID.Visible = False
        ElseIf (SourceForm.BookType_Id = 1 Or SourceForm.BookType_Id = 2 Or SourceForm.BookType_Id = 7) And SourceForm.AmountPositive = 0 Then


            ' In this branch ChqDetail_Visible is 1, so the IIf calls all yield True and the
            ' row-zeroing conditions are never met. The effect is to show the fields and keep
            ' their row heights.
            If SourceForm.ChqDetail_Visible = 1 Then
                Lbl_ChqDetail.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                Txt_ChqDetail.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                If Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row).Height = 0
                If Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row).Height = 0

                Lbl_ChqDated.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                Dt_Cheque.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                If Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row).Height = 0
                If Tlp_1.GetPositionFromControl(Dt_Cheque).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Dt_Cheque).Row).Height = 0

                ' Bank, account name and TID have their own switches and change only visibility;
                ' their rows keep their height.
                Lbl_ChqBank.Visible = IIf(SourceForm.ChqDetailBank_Visible = 0, False, True)
                Cmb_ChqBank.Visible = IIf(SourceForm.ChqDetailBank_Visible = 0, False, True)
                Lbl_ChqName.Visible = IIf(SourceForm.ChqDetailAccountName_Visible = 0, False, True)
                Cmb_ChqName.Visible = IIf(SourceForm.ChqDetailAccountName_Visible = 0, False, True)
                Lbl_ChqTID.Visible = IIf(SourceForm.ChqDetailTID_Visible = 0, False, True)
                Txt_ChqTID.Visible = IIf(SourceForm.ChqDetailTID_Visible = 0, False, True)


                ' With AmountPositive 0 the deposit slip is always hidden, whatever
                ' DepositSlip_Visible says.
                Lbl_DepositSlip.Visible = False
                Txt_DepositSlip.Visible = False

                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_DepositSlip).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DepositSlip).Row).Height = 0
            ElseIf SourceForm.ChqDetail_Visible = 0 Then

                ' Hiding the whole cheque group also collapses the deposit slip rows and hides
                ' bank, name and TID.
                Lbl_ChqDetail.Visible = False
                Txt_ChqDetail.Visible = False

                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row).Height = 0

                Lbl_ChqDated.Visible = False
                Dt_Cheque.Visible = False
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Dt_Cheque).Row).Height = 0

                Lbl_DepositSlip.Visible = False
                Txt_DepositSlip.Visible = False

                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_DepositSlip).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DepositSlip).Row).Height = 0
                Lbl_ChqBank.Visible = False
                Cmb_ChqBank.Visible = False
                Lbl_ChqName.Visible = False
                Cmb_ChqName.Visible = False
                Lbl_ChqTID.Visible = False
                Txt_ChqTID.Visible = False
            End If
        ElseIf (SourceForm.BookType_Id = 1 Or SourceForm.BookType_Id = 2 Or SourceForm.BookType_Id = 7) And SourceForm.AmountPositive = 1 Then
            ' In this branch the cheque group and the deposit slip are decided separately. Here
            ' Else is used instead of a test for 0, so any ChqDetail_Visible other than 1, for
            ' example 2, hides the cheque group.
            If SourceForm.ChqDetail_Visible = 1 Then

                Lbl_ChqDetail.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                Txt_ChqDetail.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                If Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row).Height = 0
                If Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row).Height = 0

                Lbl_ChqDated.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                Dt_Cheque.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                If Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row).Height = 0
                If Tlp_1.GetPositionFromControl(Dt_Cheque).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Dt_Cheque).Row).Height = 0
                Lbl_ChqBank.Visible = IIf(SourceForm.ChqDetailBank_Visible = 0, False, True)
                Cmb_ChqBank.Visible = IIf(SourceForm.ChqDetailBank_Visible = 0, False, True)
                Lbl_ChqName.Visible = IIf(SourceForm.ChqDetailAccountName_Visible = 0, False, True)
                Cmb_ChqName.Visible = IIf(SourceForm.ChqDetailAccountName_Visible = 0, False, True)
                Lbl_ChqTID.Visible = IIf(SourceForm.ChqDetailTID_Visible = 0, False, True)
                Txt_ChqTID.Visible = IIf(SourceForm.ChqDetailTID_Visible = 0, False, True)


            Else

                Lbl_ChqDetail.Visible = False
                Txt_ChqDetail.Visible = False

                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row).Height = 0

                Lbl_ChqDated.Visible = False
                Dt_Cheque.Visible = False
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Dt_Cheque).Row).Height = 0
                Lbl_ChqBank.Visible = False
                Cmb_ChqBank.Visible = False
                Lbl_ChqName.Visible = False
                Cmb_ChqName.Visible = False
                Lbl_ChqTID.Visible = False
                Txt_ChqTID.Visible = False

            End If
            ' The deposit slip is shown only for DepositSlip_Visible 1; any other value hides it
            ' and collapses its rows. The conditional zeroing inside never fires because the
            ' switch is 1.
            If SourceForm.DepositSlip_Visible = 1 Then
                Lbl_DepositSlip.Visible = IIf(SourceForm.DepositSlip_Visible = 0, False, True)
                Txt_DepositSlip.Visible = IIf(SourceForm.DepositSlip_Visible = 0, False, True)
                If Tlp_1.GetPositionFromControl(Lbl_DepositSlip).Row >= 0 And SourceForm.DepositSlip_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_DepositSlip).Row).Height = 0
                If Tlp_1.GetPositionFromControl(Txt_DepositSlip).Row >= 0 And SourceForm.DepositSlip_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DepositSlip).Row).Height = 0


            Else

                Lbl_DepositSlip.Visible = False
                Txt_DepositSlip.Visible = False

                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_DepositSlip).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DepositSlip).Row).Height = 0

            End If
        ElseIf SourceForm.BookType_Id = 0 Then
            ' Book type 0 uses the same rules as types 1, 2 and 7 with AmountPositive 1, with no
            ' AmountPositive test.
            If SourceForm.ChqDetail_Visible = 1 Then

                Lbl_ChqDetail.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                Txt_ChqDetail.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                If Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row).Height = 0
                If Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row).Height = 0

                Lbl_ChqDated.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                Dt_Cheque.Visible = IIf(SourceForm.ChqDetail_Visible = 0, False, True)
                If Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row).Height = 0
                If Tlp_1.GetPositionFromControl(Dt_Cheque).Row >= 0 And SourceForm.ChqDetail_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Dt_Cheque).Row).Height = 0
                Lbl_ChqBank.Visible = IIf(SourceForm.ChqDetailBank_Visible = 0, False, True)
                Cmb_ChqBank.Visible = IIf(SourceForm.ChqDetailBank_Visible = 0, False, True)
                Lbl_ChqName.Visible = IIf(SourceForm.ChqDetailAccountName_Visible = 0, False, True)
                Cmb_ChqName.Visible = IIf(SourceForm.ChqDetailAccountName_Visible = 0, False, True)
                Lbl_ChqTID.Visible = IIf(SourceForm.ChqDetailTID_Visible = 0, False, True)
                Txt_ChqTID.Visible = IIf(SourceForm.ChqDetailTID_Visible = 0, False, True)


            Else

                Lbl_ChqDetail.Visible = False
                Txt_ChqDetail.Visible = False

                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDetail).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ChqDetail).Row).Height = 0

                Lbl_ChqDated.Visible = False
                Dt_Cheque.Visible = False
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_ChqDated).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Dt_Cheque).Row).Height = 0
                Lbl_ChqBank.Visible = False
                Cmb_ChqBank.Visible = False
                Lbl_ChqName.Visible = False
                Cmb_ChqName.Visible = False
                Lbl_ChqTID.Visible = False
                Txt_ChqTID.Visible = False

            End If
            ' As above, only a DepositSlip_Visible of 1 keeps the deposit slip rows.
            If SourceForm.DepositSlip_Visible = 1 Then
                Lbl_DepositSlip.Visible = IIf(SourceForm.DepositSlip_Visible = 0, False, True)
                Txt_DepositSlip.Visible = IIf(SourceForm.DepositSlip_Visible = 0, False, True)
                If Tlp_1.GetPositionFromControl(Lbl_DepositSlip).Row >= 0 And SourceForm.DepositSlip_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_DepositSlip).Row).Height = 0
                If Tlp_1.GetPositionFromControl(Txt_DepositSlip).Row >= 0 And SourceForm.DepositSlip_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DepositSlip).Row).Height = 0


            Else

                Lbl_DepositSlip.Visible = False
                Txt_DepositSlip.Visible = False
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_DepositSlip).Row).Height = 0
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DepositSlip).Row).Height = 0


            End If
        End If
        ' The against-transaction field is hidden when the voucher type id is empty or converts to
        ' 0. Or evaluates both sides, so MyConvertToDecimal also receives the empty string.
        Lbl_AgainstTransAcc.Visible = IIf(MyConvertToDecimal(SourceForm.AgainstTransacc_VoucherTypeId) = 0 Or SourceForm.AgainstTransacc_VoucherTypeId = "", False, True)
        ' The picker copies the label's result, so one evaluation decides both.
        SlcMultiCombo_AgainstTransAcc.Visible = Lbl_AgainstTransAcc.Visible
        ' The row tests repeat the same condition, so the rows are collapsed exactly when the two
        ' controls were just hidden.
        If Tlp_1.GetPositionFromControl(Lbl_AgainstTransAcc).Row >= 0 And (MyConvertToDecimal(SourceForm.AgainstTransacc_VoucherTypeId) = 0 Or SourceForm.AgainstTransacc_VoucherTypeId = "") Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_AgainstTransAcc).Row).Height = 0
        If Tlp_1.GetPositionFromControl(SlcMultiCombo_AgainstTransAcc).Row >= 0 And (MyConvertToDecimal(SourceForm.AgainstTransacc_VoucherTypeId) = 0 Or SourceForm.AgainstTransacc_VoucherTypeId = "") Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(SlcMultiCombo_AgainstTransAcc).Row).Height = 0
        ' Currency label and combo follow Currency_Visible, and their rows are collapsed when it
        ' is 0.
        Lbl_Currency.Visible = IIf(SourceForm.Currency_Visible = 0, False, True)
        Cmb_Currency.Visible = IIf(SourceForm.Currency_Visible = 0, False, True)
        If Tlp_1.GetPositionFromControl(Lbl_Currency).Row >= 0 And SourceForm.Currency_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Currency).Row).Height = 0
        If Tlp_1.GetPositionFromControl(Cmb_Currency).Row >= 0 And SourceForm.Currency_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Cmb_Currency).Row).Height = 0

        Lbl_Tax.Visible = IIf(SourceForm.TaxDeduction_Visible = 0, False, True)
        ' With a caption of "WHT", this label reads "Less: WHT (%age / Value)".
        Lbl_Tax.Text = "Less: " & SourceForm.TaxDeduction_Caption & " (%age / Value)"
        ' The percent box, the value box and the after-deduction pair all follow
        ' TaxDeduction_Visible. The deduction group therefore appears or disappears as a whole.
        Txt_TaxPercent.Visible = IIf(SourceForm.TaxDeduction_Visible = 0, False, True)
        Txt_TaxValue.Visible = IIf(SourceForm.TaxDeduction_Visible = 0, False, True)
        If Tlp_1.GetPositionFromControl(Lbl_Tax).Row >= 0 And SourceForm.TaxDeduction_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Tax).Row).Height = 0
        If Tlp_1.GetPositionFromControl(Txt_TaxPercent).Row >= 0 And SourceForm.TaxDeduction_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_TaxPercent).Row).Height = 0
        If Tlp_1.GetPositionFromControl(Txt_TaxValue).Row >= 0 And SourceForm.TaxDeduction_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_TaxValue).Row).Height = 0
        Lbl_AmountAfterTaxDeduction.Visible = IIf(SourceForm.TaxDeduction_Visible = 0, False, True)
        Txt_AmountAfterTaxDeduction.Visible = IIf(SourceForm.TaxDeduction_Visible = 0, False, True)
        ' With a caption of "WHT" this reads "Amount after WHT Deduction".
        Lbl_AmountAfterTaxDeduction.Text = "Amount after " & SourceForm.TaxDeduction_Caption & " Deduction"
        If Tlp_1.GetPositionFromControl(Lbl_AmountAfterTaxDeduction).Row >= 0 And SourceForm.TaxDeduction_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_AmountAfterTaxDeduction).Row).Height = 0
        If Tlp_1.GetPositionFromControl(Txt_AmountAfterTaxDeduction).Row >= 0 And SourceForm.TaxDeduction_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_AmountAfterTaxDeduction).Row).Height = 0


        Lbl_TaxAdd.Visible = IIf(SourceForm.TaxAddition_Visible = 0, False, True)
        ' The addition group mirrors the deduction group with its own switch and caption. A
        ' caption of "Freight" gives "Add: Freight (%age / Value)" and "Amount after Freight
        ' Addition".
        Lbl_TaxAdd.Text = "Add: " & SourceForm.TaxAddition_Caption & " (%age / Value)"
        Txt_TaxPercentAdd.Visible = IIf(SourceForm.TaxAddition_Visible = 0, False, True)
        Txt_TaxValueAdd.Visible = IIf(SourceForm.TaxAddition_Visible = 0, False, True)
        If Tlp_1.GetPositionFromControl(Lbl_TaxAdd).Row >= 0 And SourceForm.TaxAddition_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_TaxAdd).Row).Height = 0
        If Tlp_1.GetPositionFromControl(Txt_TaxPercentAdd).Row >= 0 And SourceForm.TaxAddition_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_TaxPercentAdd).Row).Height = 0
        If Tlp_1.GetPositionFromControl(Txt_TaxValueAdd).Row >= 0 And SourceForm.TaxAddition_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_TaxValueAdd).Row).Height = 0
        Lbl_AmountAfterTaxAddition.Visible = IIf(SourceForm.TaxAddition_Visible = 0, False, True)
        Txt_AmountAfterTaxAddition.Visible = IIf(SourceForm.TaxAddition_Visible = 0, False, True)
        Lbl_AmountAfterTaxAddition.Text = "Amount after " & SourceForm.TaxAddition_Caption & " Addition"
        If Tlp_1.GetPositionFromControl(Lbl_AmountAfterTaxAddition).Row >= 0 And SourceForm.TaxAddition_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_AmountAfterTaxAddition).Row).Height = 0
        If Tlp_1.GetPositionFromControl(Txt_AmountAfterTaxAddition).Row >= 0 And SourceForm.TaxAddition_Visible = 0 Then Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_AmountAfterTaxAddition).Row).Height = 0

        ' The mode comes from the window title. InStr returns the match position, and any value
        ' above zero counts as True. "Add" is tested first, so a title containing both words is
        ' treated as Add. A title with neither skips both the defaults and the book reselection.
        If InStr(Me.Text, "Add") Then
            Dim QryRep As String
            Dim Ds As DataSet
            Dim Qry As String
            ' The parent's voucher id is copied into the label when the dialog opens in Add mode.
            Lbl_JVId.Text = SourceForm.Txt_VoucherId.Text

            ' A positive Tag_Id below overrides the voucher's default tag.
            If SourceForm.tag_defaultId > 0 Then
                ' MyId is set from a number here; the query below compares it with "" before use.
                SlcMultiCombo_Tag.MyId = SourceForm.tag_defaultId
            End If
            If Tag_Id > 0 Then
                SlcMultiCombo_Tag.MyId = Tag_Id
            End If

            ' An empty MyId is queried as 0. The tag name is filled only when a customer_type row
            ' matches.
            QryRep = "select * from customer_type where customertype_id=" & IIf(SlcMultiCombo_Tag.MyId = "", 0, SlcMultiCombo_Tag.MyId)
            Ds = MyDataSet(QryRep, "customer_type")
            If Ds.Tables(0).Rows.Count > 0 Then
                ' Only the first matching row is used, and its customertype_name becomes the shown
                ' tag text.
                SlcMultiCombo_Tag.MyText = Ds.Tables(0).Rows(0)("customertype_name")
            End If

            ' The account picker is cleared in both text and id, so a new line starts with no
            ' account chosen.
            Txt_Ref.Text = ""
            SlcMultiCombo_Coa.MyText = ""
            SlcMultiCombo_Coa.MyId = ""
            SlcMultiCombo_Tender.MyId = 0
            SlcMultiCombo_Tender.MyText = ""
            ' The first line of a voucher takes the default Rep. Later lines copy Rep and
            ' letterhead from the grid's current row, and if no row is current the Rep is left
            ' unchanged.
            If SourceForm.Grd_JV.Rows.Count = 0 Then

                ' Rep_DefaultId is placed into the query text as it stands.
                Qry = "select customertype_name from customer_type where customertype_id=" & SourceForm.Rep_DefaultId
                Ds = MyDataSet(Qry, "customer_type")
                If Ds.Tables(0).Rows.Count > 0 Then
                    ' The Rep id is set only together with a name found in customer_type. When no
                    ' row matches, the picker keeps its earlier id and text.
                    SlcMultiCombo_Rep.MyId = SourceForm.Rep_DefaultId
                    SlcMultiCombo_Rep.MyText = Ds.Tables(0).Rows(0)(0)

                End If
            Else
                ' CurrentCellAddress.Y is -1 when the grid has no current cell, and this test
                ' skips the copy in that case.
                If SourceForm.Grd_JV.CurrentCellAddress.Y >= 0 Then
                    ' The Rep id comes from the grid column named "Rep_Id".
                    SlcMultiCombo_Rep.MyId = SourceForm.Grd_JV.Rows(SourceForm.Grd_JV.CurrentCellAddress.Y).Cells("Rep_Id").Value
                    ' The Rep name cell is found by a column named after SourceForm.Rep_caption,
                    ' so that column name must match the caption.
                    SlcMultiCombo_Rep.MyText = SourceForm.Grd_JV.Rows(SourceForm.Grd_JV.CurrentCellAddress.Y).Cells(SourceForm.Rep_caption).Value
                    ' The letterhead id is read from the "LetterHead_Id" column of the same row. A
                    ' new line therefore takes the letterhead of the selected line, replacing any
                    ' default chosen earlier.
                    ShowComboText(Me.Cmb_LetterHead, SourceForm.Grd_JV.Rows(SourceForm.Grd_JV.CurrentCellAddress.Y).Cells("LetterHead_Id").Value)
                End If
            End If
            Txt_DepositSlip.Text = ""
            ' The cheque date starts as the voucher date.
            Dt_Cheque.Value = SourceForm.Dt_Voucher.Value

            Txt_ChqDetail.Text = ""
            Txt_Narration.Text = ""
            Txt_Narration_Urdu.Text = ""
            ' The currency list is filled before the default is selected. Selection is skipped
            ' when the list is empty.
            Cmb_Currency_DropDown(Me, e)

            ' Selecting from an empty list is skipped. Otherwise the currency default is applied
            ' after the list has been filled.
            If Cmb_Currency.Items.Count > 0 Then
                ShowComboText(Cmb_Currency, SourceForm.CurrencyDefault_Id)

            End If


            ' Integer 0 is converted implicitly and shows as "0" in these boxes.
            Txt_BalanceBook.Text = 0
            Txt_Balance.Text = 0
            Txt_Amount.Text = 0
            Txt_TaxValue.Text = 0
            Txt_AmountAfterTaxDeduction.Text = 0
            Txt_TaxValueAdd.Text = 0
            Txt_AmountAfterTaxAddition.Text = 0
            Txt_CurrentBalance.Text = 0
            Txt_CoaMemo.Text = ""
            Txt_BooksMemo.Text = ""
            Cmb_ChqName.Text = ""
            Txt_ChqTID.Text = ""
            Cmb_ChqBank.Text = ""
            ' The id and sequence boxes start at 0 rather than empty, like the amount boxes above.
            Txt_VoucherId2.Text = 0
            Txt_VoucherId21.Text = 0
            Txt_Seq.Text = 0
            Txt_ParentVoucherId2.Text = 0
        ElseIf InStr(Me.Text, "Edit") Then


            ' Edit reads the current row of Grd_JV, so it expects that grid to have a current row.
            ' It reselects the book only for the plain combo style.
            If SourceForm.Book_DropdownStyle = 1 Then
                ' The book id is read from the grid column named "Book CoaId", with a space. That
                ' column name must stay as written for this lookup to work.
                ShowComboText(Cmb_Books, SourceForm.Grd_JV.Rows(SourceForm.Grd_JV.CurrentCellAddress.Y).Cells("Book CoaId").Value)
            End If
        End If
        ' This runs after all rows are set, so the form follows the table's final layout, with a
        ' margin around it.
        Me.Width = Tlp_1.Width + 10
        ' The margins are added to the form's outer size, which includes its border and title bar.
        ' For example, a 400 by 300 table gives a 410 by 350 form.
        Me.Height = Tlp_1.Height + 50
        Return

    End Sub
End Class
