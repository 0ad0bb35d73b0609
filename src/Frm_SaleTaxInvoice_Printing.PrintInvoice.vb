' Backs a sale tax invoice printing form. The fiscal year and company combo boxes are rebuilt from
' their tables each time they drop down. The print handler first checks the user's Print right for
' the voucher type held in Me.Tag. It then passes the record id as a Crystal Reports parameter and
' picks a report class from PrintType_Id, in some cases after asking the user for a variant, and
' adjusts text objects and sections from visibility flags. The shared Frm_PrintPreview viewer then
' prints the report directly or shows it as an MDI child, while Search rights gate the list tab
' and the find handler and the voucher range boxes accept only digits and backspace.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_SaleTaxInvoice_Printing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the list each time it is opened rather than once at load, so its contents come from
    ''' the table as it stands when the user clicks.
    ''' </summary>
    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub

    ''' <summary>
    ''' Hands FillComboBox the table, the value column and the display column. Setting SelectedIndex
    ''' to -1 afterwards leaves nothing chosen after every refill, so an earlier pick is cleared
    ''' each time the list opens.
    ''' </summary>
    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_FiscalYear.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Same pattern as fill_fiscalyear, using the companies table's id and name columns; the
    ''' selection is cleared after each refill.
    ''' </summary>
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Cmb_Company.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Reloads the companies on every drop-down through fill_Companies, which also resets the
    ''' selection.
    ''' </summary>
    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub
    ''' <summary>
    ''' The rights query joins rights to vouchertype on the voucher type id in Me.Tag. It matches
    ''' the login name from Connect_to_Application, escaped before it is put in quotes, and the
    ''' access type named 'Search'. The user has the right only if at least one row comes back.
    ''' </summary>
    Private Sub tb_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ds As DataSet
        ds = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & _
            ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")

        ' Only the row count decides access; the HasXs value itself is not inspected.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The FIND action is logged under this voucher type only after the rights check has
        ' passed.
        Log(Me.Tag, "FIND", "")
        Dim id As Integer
        ' The prompt text is built from the form caption label, and the typed reply goes through
        ' MyConvertToDecimal before being stored in an Integer.
        id = MyConvertToDecimal(InputBox("Enter " + Lbl_FormCaption.Text + " to find"))


    End Sub
    ''' <summary>
    ''' Runs the same rights query as the search check, except that the access type name is 'Print';
    ''' no matching row shows the rights message and stops.
    ''' </summary>
    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ds As DataSet
        ds = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & _
                ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", "rights")

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' When Txt_Id converts to 0, the handler leaves without a message and nothing is built or
        ' printed.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then
            Exit Sub
        End If

        ' Each layout receives a single discrete parameter named "id" holding the current record
        ' id; for example, Txt_Id "125" gives id = 125.
        Dim paramFields As New ParameterFields
        Dim paramField As New ParameterField
        Dim discreteValue As New ParameterDiscreteValue
        Dim rangeValue As New ParameterRangeValue


        paramField.ParameterFieldName = "id"
        discreteValue.Value = MyConvertToDecimal(Txt_Id.Text)
        paramField.CurrentValues.Add(discreteValue)

        paramFields.Add(paramField)


        ' The parameter collection is assigned to the viewer before the report source is set
        ' further down. Case 50 later removes the id field from this same collection object.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields

        ' rep_txt holds the user's answer for the cases that prompt for a variant. obj_rpt stays
        ' Nothing when PrintType_Id matches none of the cases.
        Dim rep_txt As String = "0"
        Dim obj_rpt As Object = Nothing
        ' PrintType_Id selects the report layout class. Several numbers lead to the same class: 19
        ' and option 1 of case 20 build the same report, and so do 53 and the No answer of case
        ' 14.
        Select Case PrintType_Id
            Case 1
                obj_rpt = New Dsr_SaleTaxInvoicePrintA4
            Case 2
                obj_rpt = New Dsr_SaleTaxInvoicePrintTortedex
            Case 3
                obj_rpt = New Dsr_SaleTaxInvoicePrintJaldaVo
            Case 4
                obj_rpt = New Dsr_SaleTaxInvoicePrintRALTATIA
            Case 5
                obj_rpt = New Dsr_SaleInvoicePrintRALTATIA
            Case 6
                obj_rpt = New Dsr_OutwardDeliveryPrintRALTATIA_2
            Case 7
                obj_rpt = New Dsr_SaleInvoicePrintFe
            Case 8
                obj_rpt = New Dsr_SaleTaxInvoicePrintPelronia
            Case 9
                obj_rpt = New Dsr_SaleTaxInvoicePrintPelroniaDC
            Case 10
                obj_rpt = New Dsr_SaleTaxInvoicePrintUvDc
            Case 11
                obj_rpt = New Dsr_SaleTaxInvoicePrintUv
            Case 12
                obj_rpt = New Dsr_SaleTaxInvoicePrintTortedexLandedCost
            Case 13
                ' In this Yes/No/Cancel box, Yes picks the DC layout and No picks the invoice
                ' layout. Cancel leaves the handler before any report is created.
                rep_txt = MsgBox("Print:" + vbNewLine + "DC [Yes]," + vbNewLine + "Invoice [No]", MsgBoxStyle.YesNoCancel)
                Select Case rep_txt
                    Case vbYes
                        obj_rpt = New Dsr_SaleTaxInvoicePrintGalriro_Dc
                    Case vbNo
                        obj_rpt = New Dsr_SaleTaxInvoicePrintGalriro
                    Case vbCancel
                        Exit Sub
                End Select
            Case 14
                ' Works the same way as case 13, choosing between this case's DC and invoice
                ' classes; Cancel exits without printing.
                rep_txt = MsgBox("Print:" + vbNewLine + "DC [Yes]," + vbNewLine + "Invoice [No]", MsgBoxStyle.YesNoCancel)
                Select Case rep_txt
                    Case vbYes
                        obj_rpt = New Dsr_SaleTaxInvoicePrintPelsaZa_DC
                    Case vbNo
                        obj_rpt = New Dsr_SaleTaxInvoicePrintPelsaZa
                    Case vbCancel
                        Exit Sub
                End Select
            Case 15
                obj_rpt = New Dsr_SaleTaxInvoicePrintRenteVan
            Case 16
                obj_rpt = New Dsr_SaleTaxInvoicePrintZenritro
            Case 17
                ' The InputBox reply is compared as text, so only "1" to "4" select a layout. Any
                ' other reply exits without printing, including a blank one or Cancel.
                rep_txt = InputBox("Print Options:" + vbNewLine + "1=Invoice (English)" + vbNewLine + "2=D.C. (English)" + vbNewLine + "3=Invoice (French)" + vbNewLine + "4=D.C. (French)").ToString
                Select Case rep_txt
                    Case "1"
                        obj_rpt = New Dsr_SaleTaxInvoicePrintKME
                    Case "2"
                        obj_rpt = New Dsr_SaleTaxInvoicePrintKME_Dc
                    Case "3"
                        obj_rpt = New Dsr_SaleTaxInvoicePrintKMF
                    Case "4"
                        obj_rpt = New Dsr_SaleTaxInvoicePrintKMF_Dc
                    Case ""
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select
            Case 18
                obj_rpt = New Dsr_SaleTaxInvoicePrintPrinoLorDC
            Case 19
                obj_rpt = New Dsr_SaleTaxInvoicePrintPrinoLorTaxInv
            Case 20
                ' Three text options choose the layout here; any reply other than "1", "2" or "3"
                ' ends the handler with nothing printed.
                rep_txt = InputBox("Print Options:" + vbNewLine + "1=Invoice" + vbNewLine + "2=Undertaking" + vbNewLine + "3=Commercial Invoice").ToString
                Select Case rep_txt
                    Case "1"
                        obj_rpt = New Dsr_SaleTaxInvoicePrintPrinoLorTaxInv
                    Case "2"
                        obj_rpt = New Dsr_SaleInvoicePrintMelneToUndertaking
                    Case "3"
                        obj_rpt = New Dsr_SaleTaxInvoicePrintPrinoLorTaxInvCommercialInv
                    Case ""
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select
            Case 21
                obj_rpt = New Dsr_SaleTaxInvoicePrintLEGALdivideby3
            Case 22
                obj_rpt = New Dsr_SaleTaxInvoicePrintBravavoDubai
            Case 23
                ' Deletes the current user's rows from tmp_saleretailprint before MakeItemPackages
                ' runs for this record id. Because the delete comes first, rows left by an earlier
                ' print for the same user are gone before the call. The command runs on the shared
                ' conn, which must already be open for ExecuteNonQuery to succeed.
                Dim cmd As MySql.Data.MySqlClient.MySqlCommand
                cmd = New MySql.Data.MySqlClient.MySqlCommand("delete from tmp_saleretailprint where user_id=" & CurrentUser_Id, conn)
                cmd.ExecuteNonQuery()
                MakeItemPackages(MyConvertToDecimal(Txt_Id.Text))
                obj_rpt = New Dsr_SaleTaxInvoicePrintGalriro2
            Case 24
                obj_rpt = New Dsr_ServiceTaxInvoicePrintRALTATIA
            Case 25
                obj_rpt = New Dsr_SaleTaxInvoicePrintBAYLANthermal_1
            Case 26
                obj_rpt = New Dsr_SaleTaxInvoicePrintBAYLANthermalWoTermsWoSaving_1
            Case 27
                obj_rpt = New Dsr_SaleTaxInvoicePrintEpsonGeneric9Pin
            Case 28
                obj_rpt = New Dsr_SaleTaxInvoicePrintEvdaNix
            Case 29
                obj_rpt = New Dsr_ServiceTaxInvoicePrintGARRETO
            Case 30
                obj_rpt = New Dsr_SaleTaxInvoicePrintZenritroTaxInv
            Case 31
                obj_rpt = New Dsr_SaleTaxInvoicePrintFENNORIA2Inch
            Case 32
                obj_rpt = New Dsr_SaleTaxInvoicePrintUvDc_GS
            Case 33
                obj_rpt = New Dsr_SaleTaxInvoicePrintUv_GS
            Case 34
                obj_rpt = New Dsr_SaleTaxInvoicePrintZenritroDc
            Case 35
                obj_rpt = New Dsr_SaleTaxInvoicePrint_ELabel
            Case 36
                obj_rpt = New Dsr_SaleTaxInvoicePrint_ELabelDc
            Case 37
                obj_rpt = New Dsr_SaleTaxInvoicePrintBAYLANthermal_2
            Case 38
                obj_rpt = New Dsr_OutwardDeliveryPrintMelneTo
            Case 39
                ' Only "1", "2" or "3" produce a report here; any other reply, including Cancel,
                ' exits the handler.
                rep_txt = InputBox("Print Options:" + vbNewLine + "1=Tax Invoice (With SRO)" + vbNewLine + "2=Tax Invoice (Without SRO)" + vbNewLine + "3=Undertaking").ToString
                Select Case rep_txt
                    Case "1"
                        obj_rpt = New Dsr_SaleTaxInvoicePrintMelneTo
                    Case "2"
                        obj_rpt = New Dsr_SaleTaxInvoicePrintMelneTo
                    Case "3"
                        obj_rpt = New Dsr_SaleInvoicePrintMelneToUndertaking
                    Case ""
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select
            Case 40
                ' Offers two choices, invoice or undertaking; any reply other than "1" or "2"
                ' exits without printing.
                rep_txt = InputBox("Print Options:" + vbNewLine + "1=Invoice" + vbNewLine + "2=Undertaking").ToString
                Select Case rep_txt
                    Case "1"
                        obj_rpt = New Dsr_SaleInvoicePrintMelneTo
                    Case "2"
                        obj_rpt = New Dsr_SaleInvoicePrintMelneToUndertaking
                    Case ""
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select
            Case 41
                obj_rpt = New Dsr_ServiceInvoicePrintMelneTo

            Case 42
                obj_rpt = New Dsr_TransferNoteMelneTo
            Case 43
                obj_rpt = New Dsr_PurchaseOrderPrintMelneTo
            Case 44
                obj_rpt = New Dsr_SaleOrderPrintMelneTo
            Case 45
                obj_rpt = New Dsr_PurchaseInvoicePrintMelneTo
            Case 46
                obj_rpt = New Dsr_SaleTaxInvoicePrintZenritroDc2
            Case 47
                obj_rpt = New Dsr_SaleTaxInvoicePrintBeltaNor
            Case 48
                obj_rpt = New Dsr_SaleTaxInvoicePrintSolreLinQuot
            Case 49
                ' Same Yes = DC, No = invoice, Cancel = exit pattern as cases 13 and 14, using
                ' this case's pair of classes.
                rep_txt = MsgBox("Print:" + vbNewLine + "DC [Yes]," + vbNewLine + "Invoice [No]", MsgBoxStyle.YesNoCancel)
                Select Case rep_txt
                    Case vbYes
                        obj_rpt = New Dsr_SaleTaxInvoicePrintSolreLinDC
                    Case vbNo
                        obj_rpt = New Dsr_SaleTaxInvoicePrintSolreLinInv
                    Case vbCancel
                        Exit Sub
                End Select
            Case 50
                ' For the price tag layout, the id field is taken back out of the collection
                ' already given to the viewer, so this report is shown with no id parameter.
                paramFields.Remove(paramField)
                obj_rpt = New Dsr_ItemPriceTagCylera
            Case 51
                obj_rpt = New Dsr_TransferNoteGalriro
            Case 52
                obj_rpt = New Dsr_SaleTaxInvoicePrintSybeNex
            Case 53
                obj_rpt = New Dsr_SaleTaxInvoicePrintPelsaZa
            Case 54
                obj_rpt = New Dsr_SaleTaxInvoicePrintZalmetraTaxInv
            Case 55
                obj_rpt = New Dsr_SaleInvoicePrintZenderio
            Case 56
                obj_rpt = New Dsr_SaleTaxInvoicePrintPrinoLorServiceTaxInv
            Case 57
                obj_rpt = New Dsr_ServiceInvoicePrintGARRETO
            Case 58
                obj_rpt = New Dsr_SaleTaxInvoicePrintBAYLANthermal_TaldeRa
            Case 59
                obj_rpt = New Dsr_SaleTaxInvoicePrintElmeNia
            Case 60
                obj_rpt = New Dsr_SaleTaxInvoicePrintZenderioThermal
            Case 61
                obj_rpt = New Dsr_SaleTaxInvoicePrint_LordaVia
            Case 62
                obj_rpt = New Dsr_SaleTaxInvoicePrint_SG_chocolate

        End Select
        ' Only layout 60 gets this extra step. Its Txt_TermsConditions text object receives
        ' TermsConditions_Text, and the user's Yes/No answer writes ORIGINAL or DUPLICATE into
        ' Txt_OriginalDuplicate. Because obj_rpt is declared as Object, these report object
        ' lookups are resolved at run time.
        Select Case PrintType_Id
            Case 60
                Dim xTextObject As TextObject

                xTextObject = CType(obj_rpt.ReportDefinition.ReportObjects.Item("Txt_TermsConditions"), TextObject)
                xTextObject.Text = TermsConditions_Text


                If MsgBox("Press [Yes] for Original, [No] for Duplicate", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    xTextObject = obj_rpt.ReportDefinition.ReportObjects.Item("Txt_OriginalDuplicate")
                    xTextObject.Text = "ORIGINAL"
                Else
                    xTextObject = obj_rpt.ReportDefinition.ReportObjects.Item("Txt_OriginalDuplicate")
                    xTextObject.Text = "DUPLICATE"
                End If
        End Select

        ' Layouts 52, 60 and 62 follow the visibility flags, where a value of 0 means hide. Any
        ' other value leaves that part of the report as designed.
        Select Case PrintType_Id
            Case 52, 60, 62
                ' The Lbl_Rep text is blanked, and the Txt_Rep field is shrunk to zero width and
                ' height. This hides the value while the object stays in the report.
                If Rep_Visible = 0 Then
                    Dim Label As TextObject = obj_rpt.ReportDefinition.ReportObjects.Item("Lbl_Rep")
                    Label.Text = ""
                    Dim Label2 As FieldObject = obj_rpt.ReportDefinition.ReportObjects("Txt_Rep")
                    Label2.Width = 0
                    Label2.Height = 0
                End If

                ' A single flag covers both the opening previous balance header and the closing
                ' current balance footer, so the two are hidden together.
                If PreviousBalance_Visible = 0 Then
                    obj_rpt.ReportDefinition.Sections("ReportHeaderPreviousBalance").SectionFormat.EnableSuppress = True
                    obj_rpt.ReportDefinition.Sections("ReportFooterCurrentBalance").SectionFormat.EnableSuppress = True

                End If

                ' Each remaining flag suppresses exactly one named report section.
                If FreightVisible = 0 Then
                    obj_rpt.ReportDefinition.Sections("ReportFooterFreight").SectionFormat.EnableSuppress = True
                End If

                If CashAdj_Visible = 0 Then
                    obj_rpt.ReportDefinition.Sections("ReportFooterPAID").SectionFormat.EnableSuppress = True

                End If

                If DiscTender_Visible = 0 Then
                    obj_rpt.ReportDefinition.Sections("ReportFooterSpecialDiscount").SectionFormat.EnableSuppress = True

                End If
                If AmountInWords_Visible = 0 Then
                    obj_rpt.ReportDefinition.Sections("ReportFooterAmountInWords").SectionFormat.EnableSuppress = True
                End If
        End Select

        ' Makes the shared preview form an MDI child of mdiMain and gives its viewer the chosen
        ' report. When PrintWithoutPreview_Enabled is 1, the viewer prints at once without showing
        ' the form. Any other value shows the preview so the user can print from it.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.rpt_Viewer.ReportSource = obj_rpt
        If PrintWithoutPreview_Enabled = 1 Then
            Frm_PrintPreview.rpt_Viewer.PrintReport()
        Else
            Frm_PrintPreview.Show()

        End If


    End Sub

    ''' <summary>
    ''' Runs when Tab_List is clicked and applies the same Search rights query as the find handler.
    ''' A user without the right gets a message and is returned to the Tab_Entry page.
    ''' </summary>
    Private Sub TabPage3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_List.Click
        Dim ds As DataSet
        ds = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & _
            ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_Entry")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Keeps the From voucher id to digits. Asc 8 is backspace and is let through so the user can
    ''' still delete. Any other non-digit key is marked handled, which drops it before it reaches
    ''' the box.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        Dim allowed As String
        allowed = "0123456789"

        If Asc(e.KeyChar) = 8 Then
        Else
            If allowed.IndexOf(e.KeyChar) = -1 Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same digit-and-backspace filter as Txt_VoucherIdFrom, so both ends of the
    ''' voucher id range accept only digits from the keyboard.
    ''' </summary>
    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        Dim allowed As String
        allowed = "0123456789"

        If Asc(e.KeyChar) = 8 Then
        Else
            If allowed.IndexOf(e.KeyChar) = -1 Then e.Handled = True
        End If
    End Sub

End Class
