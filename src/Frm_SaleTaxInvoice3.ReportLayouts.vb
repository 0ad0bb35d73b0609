' Fills in captions, spelled amounts and section visibility on a Crystal Reports sale-invoice
' document for the chosen print layout, then previews, prints or exports it. The single method
' reads form-level flags and the values on the invoice screen, and branches on PrintType_Id in
' three consecutive Select Case blocks that all write into the same ReportDocument. A
' semicolon-separated parameter string starts with the invoice id and may gain a previous-balance
' entry on the way. It is applied together with server connection details just before output.
' Several layouts stop for a message box or an input box, and cancelling some of them ends the
' method with nothing printed. The report passed in is disposed on the way out, whether the method
' finishes, exits early or throws.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Math
Imports DORNEMEX.Extensions
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes ownership of Report_Name: it becomes rptDocument and is disposed in the Finally block,
    ''' so the caller must not use that document after this call. Every report object and section
    ''' looked up by name below must exist in the loaded layout for the chosen print type. The
    ''' assignments to TextObject and FieldObject variables are implicit late-bound conversions, so
    ''' an object of another type raises InvalidCastException. That exception leaves through the
    ''' Finally without any output.
    ''' </summary>
    Private Sub Call_CrystalReport_1(ByVal Report_Name As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' CrDisciplines is reused for one text object after another. Each assignment only moves
        ' the reference, and each .Text write lands in the report definition itself.
        Dim CrDisciplines As CrystalDecisions.CrystalReports.Engine.TextObject
        ' ObjField holds field objects whose Width and Height are set to 0 to hide them without
        ' suppressing their section.
        Dim ObjField As FieldObject
        ' Result is an Object so it can hold a MsgBox answer and be compared with vbYes, vbNo and
        ' vbCancel later. It stays unset until a prompt assigns it.
        Dim SearchString As String, Str1 As Object, Result As Object
        Dim rptDocument As ReportDocument
        ' SearchString collects name=value pairs separated by semicolons for ApplyParameters. With
        ' invoice id 42 and a previous balance of 1500 it ends as "id=42;PreviousBal=1500".
        SearchString = "id=" & Txt_Id.Text
        rptDocument = Report_Name
        Try
            ' Picks the plain-screen or touch-screen total by TouchScreen_Visible, converts it to
            ' Decimal and rounds it to a whole number before spelling it. Math.Round on a Decimal
            ' rounds halves to the even neighbour, so 1234.50 becomes 1234 and 1235.50 becomes
            ' 1236. IIf evaluates both text boxes, not just the one it returns.
            Dim strIn As String = SpellNumber(Math.Round(MyConvertToDecimal(IIf(TouchScreen_Visible = 0, Txt_TotalAfterSpecialDiscount.Text, Txt_TouchTotalAfterDisc.Text))), True)
            ' Uppercasing comes first because Replace compares case-sensitively by default. If the
            ' spelled text were "One Thousand Rupees And No Paisas", these two lines would turn it
            ' into "ONE THOUSAND ONLY".
            strIn = Replace(UCase(strIn), " AND NO PAISAS", "")
            ' " ONLY" is appended after the removals, so each branch that copies strIn shows that
            ' closing word; types 22 and 149 build their own text instead.
            strIn = Replace(UCase(strIn), " RUPEES", "") + " ONLY"
            ' First pass: discount captions only. Each Select Case runs at most one branch, so a
            ' print type can get one branch here, one in the amount-in-words block and one in the
            ' section block.
            Select Case PrintType_Id
                Case 71
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("LblSpecialDisc")
                    ' The caption combines the configured discount caption with the selected
                    ' discount in brackets; a caption "Cash Discount" with combo text "5%" gives
                    ' "Cash Discount [5%]".
                    CrDisciplines.Text = SpecialDiscount_Caption & " [" + Cmb_CashCarryDiscount.Text + "]"
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("LblAfterSpecialDisc")
                    CrDisciplines.Text = "Total after " & SpecialDiscount_Caption & " [" + Cmb_CashCarryDiscount.Text + "]"
                ' These layouts carry two discount labels, the second fed from
                ' SpecialDiscount2_Caption and Cmb_CashCarryDiscount2. The after-discount label
                ' gets the fixed text "TOTAL BILL" rather than the "Total after" wording used for
                ' type 71.
                Case 72, 85, 106, 107, 128, 139, 146
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("LblSpecialDisc")
                    CrDisciplines.Text = SpecialDiscount_Caption & " [" + Cmb_CashCarryDiscount.Text + "]"
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("LblSpecialDisc2")
                    CrDisciplines.Text = SpecialDiscount2_Caption & " [" + Cmb_CashCarryDiscount2.Text + "]"
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("LblAfterSpecialDisc")
                    CrDisciplines.Text = "TOTAL BILL"
            End Select
            ' Second pass: amount in words, freight and party captions, terms text and other
            ' per-layout labels. Many branches make the same single write and differ only by print
            ' type.
            Select Case PrintType_Id
                Case 118, 119, 120, 134, 138
                    ' The input box starts at 0. Val reads the leading number of the reply, so "2"
                    ' or "2 copies" selects office copy, while the empty reply returned on Cancel
                    ' gives 0.
                    Dim strInput As String = InputBox("Enter " + vbCrLf + "1=CUSTOMER COPY " + vbCrLf + "2=OFFICE COPY " + vbCrLf + "3=STORE COPY", "", 0)
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_OriginalDuplicate")
                    Select Case Val(strInput)
                        Case 1
                            CrDisciplines.Text = "CUSTOMER COPY"
                        Case 2
                            CrDisciplines.Text = "OFFICE COPY"
                        Case 3
                            CrDisciplines.Text = "STORE COPY"
                        ' Any answer other than 1, 2 or 3 leaves through Exit Sub inside the Try.
                        ' The Finally still disposes the report and nothing is printed or
                        ' exported; captions already written in the first pass go with it.
                        Case Else
                            Exit Sub
                    End Select
                    ' Str1 is a late-bound Object here, so .Text is resolved at run time against
                    ' whatever object the layout holds under that name.
                    Str1 = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    Str1.Text = UCase(strIn)
                ' For these types the amount in words is written unconditionally, unlike the
                ' freight group below, which first checks AmountInWords_Visible.
                Case 1, 56, 64, 140, 152
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 2
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                ' Freight captions are built from FreightAccount_Caption; "Cartage" yields "Total
                ' after Cartage" and "Cartage will be on a/c. of:". Types 71 and 72 also matched
                ' the first pass, so they end with both discount and freight captions.
                Case 3, 59, 60, 61, 62, 63, 66, 67, 68, 70, 71, 72, 73, 75, 81, 83, 85, 87, 102, 104, 106, 107, 114, 128, 129, 139, 146
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("LblFreight")
                    CrDisciplines.Text = FreightAccount_Caption
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("LblTotalAfterFreight")
                    CrDisciplines.Text = "Total after " & FreightAccount_Caption
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("LblFreightOnAccOf")
                    CrDisciplines.Text = FreightAccount_Caption + " will be on a/c. of:"
                    ' The spelled amount is written only when the flag is 1. Otherwise the text
                    ' object keeps its layout text, and the third pass may suppress its footer.
                    If AmountInWords_Visible = 1 Then
                        CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                        CrDisciplines.Text = UCase(strIn)
                    End If
                Case 94
                    ' Type 94 writes the amount into two objects, each prefixed with "RUPEES ".
                    ' Because strIn already lost " RUPEES" and gained " ONLY", the example text
                    ' above appears as "RUPEES ONE THOUSAND ONLY" in both.
                    If AmountInWords_Visible = 1 Then
                        CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                        CrDisciplines.Text = "RUPEES " + UCase(strIn)
                        CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords2")
                        CrDisciplines.Text = "RUPEES " + UCase(strIn)
                    End If
                Case 74
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 7, 55
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 8
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 11, 80
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 13
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 14
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 15
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 16
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 18
                    ' The party heading is the on-screen party label plus " Details", taken from
                    ' the plain label when TouchScreen_Visible is 0 and from the touch label
                    ' otherwise.
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Party")
                    CrDisciplines.Text = IIf(TouchScreen_Visible = 0, Lbl_PartyName.Text, Lbl_PartyName_Touch.Text) & " Details"
                Case 19
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Party")
                    CrDisciplines.Text = IIf(TouchScreen_Visible = 0, Lbl_PartyName.Text, Lbl_PartyName_Touch.Text) & " Details"
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 20
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 21
                    ' Terms layouts receive TermsConditions_Text unchanged.
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("TxtTerms")
                    CrDisciplines.Text = TermsConditions_Text

                Case 22
                    ' Type 22 respells the amount itself, with the sources swapped compared to
                    ' strIn. It uses the touch total when TouchScreen_Visible is 1, otherwise the
                    ' total after freight rather than after special discount. It applies no
                    ' rounding, passes False as the second argument and appends no " ONLY".
                    strIn = SpellNumber(MyConvertToDecimal(IIf(TouchScreen_Visible = 1, Txt_TouchTotalAfterDisc.Text, Txt_TotalAfterFreight.Text)), False)
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    ' Replace runs before UCase and is case-sensitive, so only the exact spelling
                    ' "Rupees" is removed; the spaces around it stay.
                    CrDisciplines.Text = UCase(Replace(strIn, "Rupees", ""))
                Case 25
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("TxtTerms")
                    CrDisciplines.Text = TermsConditions_Text
                Case 28
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 29
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 30 'DISPLAY PRINTOUT
                    ' On the plain screen the invoice number box shows the display id, or the
                    ' vehicle text when the vehicle box is visible. Touch mode uses the touch
                    ' display id in both branches.
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_InvNo")
                    If Txt_Vehicle.Visible = False Then
                        CrDisciplines.Text = IIf(TouchScreen_Visible = 1, Txt_DisplayId_Touch.Text, Txt_DisplayId.Text)
                    Else
                        CrDisciplines.Text = IIf(TouchScreen_Visible = 1, Txt_DisplayId_Touch.Text, Txt_Vehicle.Text)
                    End If
                Case 33
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 35
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 37
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("TxtTerms")
                    CrDisciplines.Text = TermsConditions_Text
                Case 39
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 40
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 41
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 47
                    If AmountInWords_Visible = 1 Then
                        CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                        CrDisciplines.Text = UCase(strIn)
                    End If
                    ' Types 47, 52 and 82 set the terms text even when the amount in words is
                    ' switched off.
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_TermsConditions")
                    CrDisciplines.Text = TermsConditions_Text
                Case 49
                    If AmountInWords_Visible = 1 Then
                        CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                        ' Type 49 prefixes "In Words: " to the uppercased spelled amount.
                        CrDisciplines.Text = "In Words: " + UCase(strIn)
                    End If
                Case 50
                    ' The company name comes from the company combo's current text.
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("TxtCompanyName")
                    CrDisciplines.Text = Cmb_Company.Text
                Case 52, 82
                    If AmountInWords_Visible = 1 Then
                        CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                        CrDisciplines.Text = UCase(strIn)
                    End If
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_TermsConditions")
                    CrDisciplines.Text = TermsConditions_Text
                Case 53
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 54
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 57, 148
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 122, 123
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                    ' The user name field shows the Txt_Id box of the Connect_to_Application form,
                    ' not a value held on this form.
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("TxtUserName")
                    CrDisciplines.Text = Connect_to_Application.Txt_Id.Text
                Case 124
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("TxtUserName")
                    CrDisciplines.Text = Connect_to_Application.Txt_Id.Text
                Case 125
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn)
                Case 149
                    ' Type 149 spells the unrounded total with flag True. It removes only "
                    ' RUPEES" and appends " ONLY", so any " AND NO PAISAS" part stays in its text,
                    ' unlike the shared strIn.
                    Dim strIn1 As String = SpellNumber(MyConvertToDecimal(IIf(TouchScreen_Visible = 0, Txt_TotalAfterSpecialDiscount.Text, Txt_TouchTotalAfterDisc.Text)), True)
                    strIn1 = Replace(UCase(strIn1), " RUPEES", "") + " ONLY"
                    CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_AmountInWords")
                    CrDisciplines.Text = UCase(strIn1)
            End Select
            ' Third pass: hides or shows report sections, hides representative fields, adds the
            ' previous balance to the parameter string and asks header questions. Types not listed
            ' fall through with no change; the empty Case lines near the end behave the same way.
            Select Case PrintType_Id
                ' Type 141 matches here first and does nothing in this pass.
                Case 141
                Case 30
                    ' For type 30 the report header section is suppressed when Middleman_Visible
                    ' is 0 and left as designed otherwise.
                    If Middleman_Visible = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportHeader_DTRE").SectionFormat.EnableSuppress = True
                    End If
                ' This list overlaps the freight-caption group of the second pass. It omits 107
                ' and 128, which have their own branch below, and adds 64.
                Case 3, 59, 60, 61, 62, 63, 64, 66, 67, 68, 70, 71, 72, 73, 75, 81, 83, 85, 87, 102, 104, 106, 114, 129, 139, 146
                    ' The touch-screen path reads the single touch discount box. The plain path
                    ' below acts only when EntryTab_Visible is 1 and otherwise changes nothing.
                    If TouchScreen_Visible = 1 Then
                        If Rep_Visible = 0 Then
                            ' The representative is hidden by blanking its label and shrinking its
                            ' field to zero width and height rather than by suppressing a section,
                            ' so the rest of that section still prints.
                            CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Rep")
                            CrDisciplines.Text = ""
                            ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_Rep")
                            ObjField.Width = 0
                            ObjField.Height = 0
                        End If
                        ' The freight footer goes when freight is switched off or the charge
                        ' converts to zero. Visual Basic's Or evaluates both sides before
                        ' deciding.
                        If FreightVisible = 0 Or MyConvertToDecimal(Txt_FreightCharges.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_TouchSpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                        End If
                        If AmountInWords_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                        End If
                    Else
                        If EntryTab_Visible = 1 Then
                            ' The previous balance is appended before any section choice. A
                            ' balance of 1500 on invoice 42 makes the string
                            ' "id=42;PreviousBal=1500".
                            SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                            If Rep_Visible = 0 Then
                                CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Rep")
                                CrDisciplines.Text = ""
                                ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_Rep")
                                ObjField.Width = 0
                                ObjField.Height = 0
                            End If
                            ' The previous-balance header and the current-balance footer are
                            ' hidden together when either flag is 0; both flags must be 1 to keep
                            ' them.
                            If PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
                                rptDocument.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                                rptDocument.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True
                            End If
                            ' Here the freight text is compared with 0 directly instead of through
                            ' MyConvertToDecimal, relying on Visual Basic's run-time conversion of
                            ' the text to a number.
                            If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                                rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                            End If


                            ' The PAID footer stays only when the adjusted cash amount converts to
                            ' something other than zero.
                            If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                                rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                            End If
                            ' The discount footer stays if either discount is nonzero: 0 and 50
                            ' keeps it, while 0 and 0 suppresses it.
                            If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 And MyConvertToDecimal(Txt_SpecialDiscount2.Text) = 0 Then
                                rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                            End If

                            If AmountInWords_Visible = 0 Then
                                rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                            End If
                            ' The total-after-paid footer is hidden when that total is zero, or
                            ' when TotalAfterPaid_visible and PrevBalanceInTrans_Visible are both
                            ' 1. With a total of 300 and flags 1 and 0 it prints.
                            If MyConvertToDecimal(Txt_TotalAfterPaid.Text) = 0 Or (TotalAfterPaid_visible = 1 And PrevBalanceInTrans_Visible = 1) Then
                                rptDocument.ReportDefinition.Sections("ReportFooterTOTALAFTERPAID").SectionFormat.EnableSuppress = True
                            End If
                        End If
                    End If
                ' Type 152 follows the group above, except that its plain path adds no previous
                ' balance and has no previous-balance, paid or total-after-paid handling.
                Case 152
                    If TouchScreen_Visible = 1 Then
                        If Rep_Visible = 0 Then
                            CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Rep")
                            CrDisciplines.Text = ""
                            ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_Rep")
                            ObjField.Width = 0
                            ObjField.Height = 0
                        End If
                        If FreightVisible = 0 Or MyConvertToDecimal(Txt_FreightCharges.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_TouchSpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                        End If
                        If AmountInWords_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                        End If
                    Else
                        If EntryTab_Visible = 1 Then
                            If Rep_Visible = 0 Then
                                CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Rep")
                                CrDisciplines.Text = ""
                                ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_Rep")
                                ObjField.Width = 0
                                ObjField.Height = 0
                            End If
                            If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                                rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                            End If

                            If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 And MyConvertToDecimal(Txt_SpecialDiscount2.Text) = 0 Then
                                rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                            End If

                            If AmountInWords_Visible = 0 Then
                                rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                            End If
                        End If
                    End If
                ' On the plain screen, type 5 first refreshes the party balance by passing the
                ' sale date plus one second to show_partyBalance, then reads the label that call
                ' filled.
                Case 5
                    If TouchScreen_Visible = 0 Then
                        show_partyBalance(Lbl_PartyBalance, DateAdd(DateInterval.Second, 1, Dt_SaleTax.Value))
                        CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Txt_LedgerBalance")
                        ' A negative balance prints as its absolute value followed by " Credit";
                        ' zero or positive prints with " Debit". So -2500 shows 2500, formatted by
                        ' MyConvertToCurrency, with " Credit", and 0 shows with " Debit".
                        CrDisciplines.Text = IIf(MyConvertToDecimal(Lbl_PartyBalance.Text) < 0, MyConvertToCurrency(Math.Abs(MyConvertToDecimal(Lbl_PartyBalance.Text))) & " Credit", MyConvertToCurrency(Math.Abs(MyConvertToDecimal(Lbl_PartyBalance.Text))) & " Debit")
                    End If
                ' Types 7 and 55 behave like the plain path of the freight group, without the
                ' representative, special discount or total-after-paid steps.
                Case 7, 55
                    If TouchScreen_Visible = 0 Then
                        SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                        If PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True
                        End If
                        If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                        End If
                        If AmountInWords_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                        End If
                    End If
                ' Type 15 only adds the previous balance and toggles the paid and discount
                ' footers.
                Case 15
                    If TouchScreen_Visible = 0 Then
                        SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                        If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                        End If
                    End If
                Case 16
                    If TouchScreen_Visible = 0 Then
                        ' A Yes/No box returns only vbYes or vbNo, so exactly one arrangement is
                        ' applied. Yes shows the company header and footer and hides the blank
                        ' header; No does the reverse.
                        Result = MsgBox("Print Header/Footer?", vbQuestion + vbYesNo)
                        If Result = vbYes Then
                            rptDocument.ReportDefinition.Sections("PageHeader_Company").SectionFormat.EnableSuppress = False
                            rptDocument.ReportDefinition.Sections("PageFooter_Company").SectionFormat.EnableSuppress = False
                            rptDocument.ReportDefinition.Sections("PageHeader_Blank").SectionFormat.EnableSuppress = True
                        ElseIf Result = vbNo Then
                            rptDocument.ReportDefinition.Sections("PageHeader_Company").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("PageFooter_Company").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("PageHeader_Blank").SectionFormat.EnableSuppress = False
                        End If
                        ' Answering No blanks the NTN label and shrinks the NTN field to nothing;
                        ' Yes leaves both as designed.
                        Result = MsgBox("Print Our NTN?", vbQuestion + vbYesNo)
                        If Result = vbNo Then
                            CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_NTN")
                            CrDisciplines.Text = ""
                            ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_NTN")
                            ObjField.Width = 0
                            ObjField.Height = 0
                        End If
                        ' This layout names its discount section Section_Discount rather than the
                        ' ReportFooterSpecialDiscount name most other branches use.
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("Section_Discount").SectionFormat.EnableSuppress = True
                        End If
                    End If
                ' With CurrentUser_Id 7 the formula reads {tmp_saleretailprint.user_Id}=7. No
                ' other branch here sets a selection formula.
                Case 23
                    ' This formula is set on rptDocument itself. It limits rows of
                    ' tmp_saleretailprint to the current user's id.
                    rptDocument.RecordSelectionFormula = "{tmp_saleretailprint.user_Id}=" & CurrentUser_Id
                ' On the plain screen, type 28 hides both the GST and WHT footers when the total
                ' tax converts to zero.
                Case 28
                    If TouchScreen_Visible = 0 Then
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSection_SpecialDiscount").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_TotalTax.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSection_GST").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("ReportFooterSection_WHT").SectionFormat.EnableSuppress = True
                        End If
                        ' Here any answer other than Yes hides both header sections.
                        Result = MsgBox("Print Header?", vbQuestion + vbYesNo)
                        If Result = vbYes Then
                            rptDocument.ReportDefinition.Sections("ReportHeaderSection2").SectionFormat.EnableSuppress = False
                            rptDocument.ReportDefinition.Sections("ReportHeaderSection3").SectionFormat.EnableSuppress = False
                        Else
                            rptDocument.ReportDefinition.Sections("ReportHeaderSection2").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("ReportHeaderSection3").SectionFormat.EnableSuppress = True
                        End If
                    End If
                ' Type 35 repeats the type 16 prompts and section names step for step.
                Case 35
                    If TouchScreen_Visible = 0 Then
                        Result = MsgBox("Print Header/Footer?", vbQuestion + vbYesNo)
                        If Result = vbYes Then
                            rptDocument.ReportDefinition.Sections("PageHeader_Company").SectionFormat.EnableSuppress = False
                            rptDocument.ReportDefinition.Sections("PageFooter_Company").SectionFormat.EnableSuppress = False
                            rptDocument.ReportDefinition.Sections("PageHeader_Blank").SectionFormat.EnableSuppress = True
                        ElseIf Result = vbNo Then
                            rptDocument.ReportDefinition.Sections("PageHeader_Company").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("PageFooter_Company").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("PageHeader_Blank").SectionFormat.EnableSuppress = False
                        End If
                        Result = MsgBox("Print Our NTN?", vbQuestion + vbYesNo)
                        If Result = vbNo Then
                            CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_NTN")
                            CrDisciplines.Text = ""
                            ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_NTN")
                            ObjField.Width = 0
                            ObjField.Height = 0
                        End If
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("Section_Discount").SectionFormat.EnableSuppress = True
                        End If
                    End If
                ' Types 37 and 58 hide the representative by suppressing a whole section. They
                ' split the paid footer into cash and card parts, each hidden when its own amount
                ' is zero.
                Case 37, 58
                    If TouchScreen_Visible = 0 Then
                        If Rep_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSection_Rep").SectionFormat.EnableSuppress = True
                        End If
                        If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterPAIDcash").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterPAIDcard").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSection_Discount").SectionFormat.EnableSuppress = True
                        End If
                    End If
                Case 39
                    If TouchScreen_Visible = 0 Then
                        If Result = 2 Then
                            ObjField = rptDocument.ReportDefinition.ReportObjects("TermsConditionsText1")
                            ObjField.Width = 0
                            ObjField.Height = 0
                        End If
                    End If
                ' Types 47, 49, 52 and 82 run the same plain-screen steps: previous balance
                ' parameter, representative, balance sections, freight, paid, discount and amount
                ' in words.
                Case 47
                    If TouchScreen_Visible = 0 Then
                        SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                        If Rep_Visible = 0 Then
                            CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Rep")
                            CrDisciplines.Text = ""
                            ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_Rep")
                            ObjField.Width = 0
                            ObjField.Height = 0
                        End If
                        If PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True
                        End If
                        If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                        End If
                        If AmountInWords_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                        End If
                    End If
                Case 48
                    ' Type 48 only hides the representative, and only on the plain screen.
                    If TouchScreen_Visible = 0 Then
                        If Rep_Visible = 0 Then
                            CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Rep")
                            CrDisciplines.Text = ""
                            ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_Rep")
                            ObjField.Width = 0
                            ObjField.Height = 0
                        End If
                    End If
                Case 49
                    If TouchScreen_Visible = 0 Then
                        SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                        If Rep_Visible = 0 Then
                            CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Rep")
                            CrDisciplines.Text = ""
                            ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_Rep")
                            ObjField.Width = 0
                            ObjField.Height = 0
                        End If
                        If PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True
                        End If
                        If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                        End If
                        If AmountInWords_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                        End If
                    End If
                Case 52, 82
                    If TouchScreen_Visible = 0 Then
                        SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                        If Rep_Visible = 0 Then
                            CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Rep")
                            CrDisciplines.Text = ""
                            ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_Rep")
                            ObjField.Width = 0
                            ObjField.Height = 0
                        End If
                        If PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True
                        End If
                        If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                        End If
                        If AmountInWords_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                        End If
                    End If
                ' Type 57 asks about the header in either screen mode and leaves the footer
                ' section untouched.
                Case 57
                    Result = MsgBox("Print Header/Footer?", vbQuestion + vbYesNo)
                    If Result = vbYes Then
                        rptDocument.ReportDefinition.Sections("PageHeader_Company").SectionFormat.EnableSuppress = False
                    Else
                        rptDocument.ReportDefinition.Sections("PageHeader_Company").SectionFormat.EnableSuppress = True
                    End If
                ' These types handle the balance, freight, paid, discount and amount-in-words
                ' sections like type 47 but leave the representative as designed.
                Case 84, 88, 90, 91, 92, 93, 95, 99, 116, 145
                    If TouchScreen_Visible = 0 Then
                        SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                        If PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True
                        End If
                        If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                        End If
                        If AmountInWords_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                        End If
                    End If
                ' Same steps as the previous group, plus a second amount-in-words footer that is
                ' hidden together with the first.
                Case 98, 110, 112, 147, 148
                    If TouchScreen_Visible = 0 Then
                        SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                        If PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True
                        End If
                        If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                        End If
                        If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                        End If
                        If AmountInWords_Visible = 0 Then
                            rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                            rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords1").SectionFormat.EnableSuppress = True
                        End If
                    End If
                ' Type 94 runs in either screen mode and has separate paid footers for cash,
                ' cheque and card, each hidden when its own amount is zero.
                Case 94
                    SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                    If PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                        rptDocument.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True
                    End If
                    If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                    End If
                    If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                    End If
                    If MyConvertToDecimal(Txt_AmountAdjustedChq.Text) = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterPaidChq").SectionFormat.EnableSuppress = True
                    End If
                    If MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text) = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterPaidCC").SectionFormat.EnableSuppress = True
                    End If
                    If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                    End If
                    If AmountInWords_Visible = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                    End If
                ' Types 107 and 128 run in either screen mode. Besides the freight-group steps,
                ' they ask whether to print the company header and swap it with a blank header.
                Case 107, 128
                    SearchString = SearchString + ";PreviousBal=" & MyConvertToDecimal(Txt_PreviousBal.Text)
                    If Rep_Visible = 0 Then
                        CrDisciplines = rptDocument.ReportDefinition.ReportObjects("Lbl_Rep")
                        CrDisciplines.Text = ""
                        ObjField = rptDocument.ReportDefinition.ReportObjects("Txt_Rep")
                        ObjField.Width = 0
                        ObjField.Height = 0
                    End If
                    If PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                        rptDocument.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True
                    End If
                    If FreightVisible = 0 Or Txt_FreightCharges.Text = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                    End If
                    If MyConvertToDecimal(Txt_AmountAdjustedCash.Text) = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True
                    End If
                    If MyConvertToDecimal(Txt_SpecialDiscount.Text) = 0 And MyConvertToDecimal(Txt_SpecialDiscount2.Text) = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True
                    End If
                    If AmountInWords_Visible = 0 Then
                        rptDocument.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                    End If
                    If MyConvertToDecimal(Txt_TotalAfterPaid.Text) = 0 Or (TotalAfterPaid_visible = 1 And PrevBalanceInTrans_Visible = 1) Then
                        rptDocument.ReportDefinition.Sections("ReportFooterTOTALAFTERPAID").SectionFormat.EnableSuppress = True
                    End If
                    Result = MsgBox("Print Header?", vbQuestion + vbYesNo)
                    If Result = vbYes Then
                        rptDocument.ReportDefinition.Sections("PageHeader_Company").SectionFormat.EnableSuppress = False
                        rptDocument.ReportDefinition.Sections("PageHeader_Blank").SectionFormat.EnableSuppress = True
                    Else
                        rptDocument.ReportDefinition.Sections("PageHeader_Company").SectionFormat.EnableSuppress = True
                        rptDocument.ReportDefinition.Sections("PageHeader_Blank").SectionFormat.EnableSuppress = False
                    End If
                ' Sections follow which payment panel is visible on the form. The cash-paid panel
                ' shows the previous-balance sections and hides change return; the amount-tendered
                ' panel does the reverse. The cash panel wins if both are visible, and with
                ' neither visible the sections keep their layout settings.
                Case 108, 135, 137, 151, 155
                    If Tlp_PaidByCash.Visible = True Then
                        rptDocument.ReportDefinition.Sections("ReportHeaderPrevBal").SectionFormat.EnableSuppress = False
                        rptDocument.ReportDefinition.Sections("ReportFooterPrevBal").SectionFormat.EnableSuppress = False
                        rptDocument.ReportDefinition.Sections("ReportFooterChangeReturn").SectionFormat.EnableSuppress = True
                    ElseIf Tlp_AmountTendered.Visible = True Then
                        rptDocument.ReportDefinition.Sections("ReportHeaderPrevBal").SectionFormat.EnableSuppress = True
                        rptDocument.ReportDefinition.Sections("ReportFooterPrevBal").SectionFormat.EnableSuppress = True
                        rptDocument.ReportDefinition.Sections("ReportFooterChangeReturn").SectionFormat.EnableSuppress = False

                    End If
                ' The customer's print_header value decides the company header: 1 shows it, 0
                ' hides it and 2 asks. Any other value, no matching customer row, or
                ' PrintHeader_Visible other than 1 leaves the sections as designed.
                Case 123, 124, 125
                    If PrintHeader_Visible = 1 Then
                        ' The customer id is converted to a number before being concatenated into
                        ' the query text.
                        Dim ds As DataSet = MyDataSet("select print_header from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
                        If ds.Tables(0).Rows.Count > 0 Then
                            If ds.Tables(0).Rows(0).Item(0) = 1 Then
                                rptDocument.ReportDefinition.Sections("PageHeader_Company1").SectionFormat.EnableSuppress = False
                                rptDocument.ReportDefinition.Sections("PageHeader_Company2").SectionFormat.EnableSuppress = False
                            ElseIf ds.Tables(0).Rows(0).Item(0) = 0 Then
                                rptDocument.ReportDefinition.Sections("PageHeader_Company1").SectionFormat.EnableSuppress = True
                                rptDocument.ReportDefinition.Sections("PageHeader_Company2").SectionFormat.EnableSuppress = True
                            ElseIf ds.Tables(0).Rows(0).Item(0) = 2 Then
                                ' The prompt appears only for customers whose print_header is 2; a
                                ' No answer hides both header sections.
                                Result = MsgBox("Print Header?", vbQuestion + vbYesNo)
                                If Result = vbYes Then
                                    rptDocument.ReportDefinition.Sections("PageHeader_Company1").SectionFormat.EnableSuppress = False
                                    rptDocument.ReportDefinition.Sections("PageHeader_Company2").SectionFormat.EnableSuppress = False
                                Else
                                    rptDocument.ReportDefinition.Sections("PageHeader_Company1").SectionFormat.EnableSuppress = True
                                    rptDocument.ReportDefinition.Sections("PageHeader_Company2").SectionFormat.EnableSuppress = True
                                End If
                            End If
                        End If
                    End If


                ' The types listed from here to the end need no change in this pass. Matching one
                ' ends the Select just as an unlisted value would.
                Case 4

                Case 6
                Case 17
                Case 18
                Case 19
                Case 20
                Case 21
                Case 22
                Case 24
                Case 25
                Case 26
                Case 27
                Case 29

                Case 31
                Case 32
                Case 33
                Case 34
                Case 36
                Case 38
                Case 40
                Case 41
                Case 42
                Case 43
                Case 44
                Case 45
                Case 46

                Case 50
                Case 51

                Case 53
                Case 54

                Case 56

                Case 65
                Case 69
                Case 74
                Case 76

                Case 77
                Case 78
                Case 79
                Case 80
                Case 86

                Case 89
                Case 96

                Case 97
                Case 100

                Case 101
                Case 103
                Case 105
                Case 109
                Case 111
                Case 113
                Case 115
                Case 117


                Case 118
                Case 119
                Case 120
                Case 121
                Case 122
                Case 126
                Case 127
                Case 136

                Case 138
                Case 140

                Case 142
                Case 143
                Case 144
                Case 149
                Case 150
                Case 153
                Case 154
            End Select
            ' ApplyNewServer receives the server named in My.Settings.ReportDb_Server together
            ' with account, password and database names. It runs after all layout changes and
            ' before the parameters and any output.
            ApplyNewServer(rptDocument, My.Settings.ReportDb_Server, "dornemex", "YOUR_DB_PASSWORD", "retailer-basic")
            ' The accumulated SearchString, such as "id=42" or "id=42;PreviousBal=1500", is handed
            ' over here as the report's parameter values.
            ApplyParameters(rptDocument, SearchString, True)
            ' PrintWithoutPreview_Enabled selects the output: 2 asks, 1 prints straight away, and
            ' any other value exports a PDF and opens it.
            If PrintWithoutPreview_Enabled = 2 Then
                Result = MsgBox("Preview (Yes)" + vbCrLf + "Print (No)" + vbCrLf + "Do nothing (Cancel)", vbQuestion + vbYesNoCancel)
                Select Case Result
                    Case vbYes
                        ' The preview is a PDF written to temptest.pdf in the application folder
                        ' and opened with the program associated with that file type. Each preview
                        ' overwrites the same file.
                        rptDocument.ExportToDisk(ExportFormatType.PortableDocFormat, Application.StartupPath & "\temptest.pdf")
                        Diagnostics.Process.Start(Application.StartupPath & "\temptest.pdf")
                    Case vbNo
                        ' Prints one collated copy covering pages 1 through 9999 on the report's
                        ' printer.
                        rptDocument.PrintToPrinter(1, True, 1, 9999)
                    Case vbCancel
                        ' Cancel leaves through Exit Sub before Close; the Finally still disposes
                        ' the report.
                        Exit Sub
                End Select
            ElseIf PrintWithoutPreview_Enabled = 1 Then
                rptDocument.PrintToPrinter(1, True, 1, 9999)
            Else
                rptDocument.ExportToDisk(ExportFormatType.PortableDocFormat, Application.StartupPath & "\temptest.pdf")
                Diagnostics.Process.Start(Application.StartupPath & "\temptest.pdf")
            End If
            ' Close releases the loaded report before the Finally disposes the same object.
            rptDocument.Close()
        Finally
            ' The Finally runs on normal completion, on each Exit Sub inside the Try and on any
            ' exception, so the caller's document is disposed in all those cases. The Nothing
            ' check only matters when Report_Name itself was Nothing.
            If Not rptDocument Is Nothing Then
                rptDocument.Dispose()
            End If
        End Try
    End Sub
End Class
