' Configures the complaint voucher form from setup rows stored per company and fiscal year, read
' over the shared MySQL connection conn. Setup_Vouchertype first checks the user's Setup right,
' then loads the vouchertype_Complain row into form-level fields. It then reads vouchertype_cust
' for the party voucher type named there, and reads vouchertype_trans for the subscription voucher
' type when subscriptions are switched on. The stored fields then set captions, visibility,
' enabled states, role panels and grid column layouts, and the method ends by calling
' Tb_Refresh_Click so the form reloads under the new settings. The order matters because each
' later query uses ids stored by the one before it.
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices ' For using 'DllImport' 
Imports System.Math
Imports BarcodeLib.Barcode
Imports System.Data.SqlClient
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Graphics
Imports System.Drawing.Imaging
Imports System.Drawing.Color
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Win32


Partial Public Class Frm_Complain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole form layout from the database each time it runs, for the voucher type
    ''' held in Me.Tag and the company and fiscal year picked in the two combos.
    ''' </summary>
    Sub Setup_Vouchertype()

        ' Calls made before the form has been created return here, so setting combo values during
        ' construction runs no queries.
        If Me.Created = False Then Exit Sub

        ' Both selections are pasted straight into the SQL text below, so the method does nothing
        ' while either combo has no selection or holds a non-numeric value.
        If Not (IsNumeric(Cmb_FiscalYear.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue)) Then Exit Sub

        ' Matches three things: the voucher type in Me.Tag, the logged-in user looked up by name,
        ' and the access type named 'Setup'. Me.Tag is joined into the text, while the user name
        ' is passed as a parameter.
        Dim cmd_Rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                            "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") " & _
                                            "AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                                            "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd_Rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        ' ExecuteScalar gives Nothing when no row matches, and assigning Nothing to an Integer
        ' yields 0. A missing rights row therefore counts the same as a right_id of 0 (ifnull
        ' turns a null into 0).
        Dim HasXs As Integer = cmd_Rights.ExecuteScalar

        ' Lacking the right only removes the Setup tab, and the rest of the setup still runs.
        ' Nothing in this method adds the tab back, so it stays removed on later calls.
        If HasXs = 0 Then Tab_Main.TabPages.Remove(Tab_Setup)

        '----------------------------------------------------------
        '    For Modifying Setups
        '----------------------------------------------------------

        Dim cmd_Master As New MySqlCommand("select * from vouchertype_Complain where vouchertype_id=(" & Me.Tag & ") and vouchertype_Complain.company_id=" & Cmb_Company.SelectedValue & " and vouchertype_Complain.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        ' The adapter fills a fresh DataSet on each call, so rows from a previous company or year
        ' do not carry over.
        Dim Da_Master As New MySqlDataAdapter
        Dim Ds_Master As New DataSet
        Da_Master.SelectCommand = cmd_Master
        Da_Master.Fill(Ds_Master, "vouchertype_Complain")

        ' Every matching row is copied into the fields in turn, so if several rows match, the
        ' values of the last one win.
        For i = 0 To Ds_Master.Tables(0).Rows.Count - 1
            With Ds_Master.Tables(0).Rows(i)
                ' These form-level fields are the only link between the query and the layout code
                ' below, which reads them after the loop ends.
                BaseComplain_VoucherTypeId = .Item("BaseComplain_VoucherTypeId")
                Party_VoucherTypeId = .Item("Party_VoucherTypeId")
                PrintType_Id = .Item("PrintType_Id")
                LetterHead_Id = .Item("LetterHead_Id")
                LetterHeadEnabled = .Item("LetterHeadEnabled")
                PartyHistory_Visible = .Item("PartyHistory_Visible")
                PartyBalance_Visible = .Item("PartyBalance_Visible")
                LocationEnabled = .Item("LocationEnabled")
                Location_Id = .Item("Location_Id")
                NatureOfComplainEnabled = .Item("NatureOfComplainEnabled")
                NatureOfComplain_Id = .Item("NatureOfComplain_Id")
                TechnicianEnabled = .Item("TechnicianEnabled")
                Technician_Id = .Item("Technician_Id")
                LetterHead_Visible = .Item("LetterHead_Visible")
                Ref_Visible = .Item("Ref_Visible")
                Date_Visible = .Item("Date_Visible")
                PartyCodeSearch_Visible = .Item("PartyCodeSearch_Visible")
                PartySearch_Visible = .Item("PartySearch_Visible")
                PartyDetail_Visible = .Item("PartyDetail_Visible")
                PartyCellNo_Visible = .Item("PartyCellNo_Visible")
                PartyType_Visible = .Item("PartyType_Visible")
                Location_Visible = .Item("Location_Visible")

                LetterHead_Caption = .Item("LetterHead_Caption")
                Ref_Caption = .Item("Ref_Caption")
                Date_Caption = .Item("Date_Caption")
                PartyCodeSearch_Caption = .Item("PartyCodeSearch_Caption")
                PartySearch_Caption = .Item("PartySearch_Caption")
                PartyDetail_Caption = .Item("PartyDetail_Caption")
                PartyCellNo_Caption = .Item("PartyCellNo_Caption")
                PartyType_Caption = .Item("PartyType_Caption")
                Location_Caption = .Item("Location_Caption")

                ' BuildingVoucherType_Id is overwritten below from vouchertype_cust whenever that
                ' query returns a row.
                BuildingVoucherType_Id = .Item("BuildingVoucherType_Id")
                LocationVoucherType_Id = .Item("LocationVoucherType_Id")
                NatureOfComplainVoucherType_Id = .Item("NatureOfComplainVoucherType_Id")
                TechnicianVoucherType_Id = .Item("TechnicianVoucherType_Id")
                HowComplainSolvedVouchertype_Id = .Item("HowComplainSolvedVouchertype_Id")

                NatureOfComplain_Visible = .Item("NatureOfComplain_Visible")
                Technician_Visible = .Item("Technician_Visible")
                TechnicianDateTime_Visible = .Item("TechnicianDateTime_Visible")
                ComplainVisited_Visible = .Item("ComplainVisited_Visible")
                VisitDateTime_Visible = .Item("VisitDateTime_Visible")
                ComplainSolved_Visible = .Item("ComplainSolved_Visible")
                HowComplainSolved_Visible = .Item("HowComplainSolved_Visible")
                ComplainSolvedDateTime_Visible = .Item("ComplainSolvedDateTime_Visible")
                SubscriptionStatus_Visible = .Item("SubscriptionStatus_Visible")
                SubscribedUpto_Visible = .Item("SubscribedUpto_Visible")
                SubscribedPackage_Visible = .Item("SubscribedPackage_Visible")
                LastReceiptNumber_Visible = .Item("LastReceiptNumber_Visible")
                LastReceiptDate_Visible = .Item("LastReceiptDate_Visible")
                LastReceivedAmount_Visible = .Item("LastReceivedAmount_Visible")

                NatureOfComplain_Caption = .Item("NatureOfComplain_Caption")
                Technician_Caption = .Item("Technician_Caption")
                TechnicianDateTime_Caption = .Item("TechnicianDateTime_Caption")
                ComplainVisited_Caption = .Item("ComplainVisited_Caption")
                VisitDateTime_Caption = .Item("VisitDateTime_Caption")
                ComplainSolved_Caption = .Item("ComplainSolved_Caption")
                HowComplainSolved_Caption = .Item("HowComplainSolved_Caption")
                ComplainSolvedDateTime_Caption = .Item("ComplainSolvedDateTime_Caption")
                SubscriptionStatus_Caption = .Item("SubscriptionStatus_Caption")
                SubscribedUpto_Caption = .Item("SubscribedUpto_Caption")
                SubscribedPackage_Caption = .Item("SubscribedPackage_Caption")
                LastReceiptNumber_Caption = .Item("LastReceiptNumber_Caption")
                LastReceiptDate_Caption = .Item("LastReceiptDate_Caption")
                LastReceivedAmount_Caption = .Item("LastReceivedAmount_Caption")

                ComplainOfAsset_VoucherTypeId = .Item("ComplainOfAsset_VoucherTypeId")
                ComplainOfAsset_Visible = .Item("ComplainOfAsset_Visible")
                ItemType_VoucherTypeId = .Item("ItemType_VoucherTypeId")
                NatureOfComplains_Visible = .Item("NatureOfComplains_Visible")
                Technicians_Visible = .Item("Technicians_Visible")
                MaintenanceParameters_Visible = .Item("MaintenanceParameters_Visible")

                Building_Caption = .Item("Building_Caption")

                ' ComplainRole_Id picks which of the three Flp panels are shown and editable in
                ' the role section below.
                ComplainRole_Id = .Item("ComplainRole_Id")

            End With

        Next

        ' This check comes after the loop, so with no row the fields keep whatever they held
        ' before. The main tab, navigation bar and toolbar are hidden and the method stops, and a
        ' later call that finds a row shows them again.
        If Ds_Master.Tables(0).Rows.Count = 0 Then
            MsgBox("Voucher parameters not properly setup.", MsgBoxStyle.Critical)
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            Tb_Main.Visible = False
            Exit Sub
        Else
            Tab_Main.Visible = True
            Tb_Navigation.Visible = True
            Tb_Main.Visible = True
        End If

        ' Party_VoucherTypeId comes from the complaint setup row just read and goes through
        ' Common.MyConvertToDecimal before it is joined into the query.
        Dim Cmd_CustMaster As New MySqlCommand("select * from vouchertype_cust where vouchertype_id=" & Common.MyConvertToDecimal(Party_VoucherTypeId) & "  and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        Dim Ds_Custmaster As New DataSet
        Dim Da_custMaster As New MySqlDataAdapter
        Da_custMaster.SelectCommand = Cmd_CustMaster
        Da_custMaster.Fill(Ds_Custmaster, "vouchertype_cust")

        For Z = 0 To Ds_Custmaster.Tables(0).Rows.Count - 1
            With Ds_Custmaster.Tables(0).Rows(Z)
                ' If no vouchertype_cust row matches, the zone, address, building and subscription
                ' fields keep their earlier values.
                ZoneVoucherType_Id = .Item("ZoneVoucherType_Id")
                Zone_Caption = .Item("Zone_Caption")
                Multidimensional_Address = .Item("Multidimensional_Address")
                ' This replaces the building voucher type taken from the complaint setup.
                BuildingVoucherType_Id = .Item("BuildingVoucherType_Id")

                ' Subscription_visible decides two things below: whether the subscription tab is
                ' present, and whether the subscription grid is built.
                Subscription_visible = .Item("Subscription_visible")
                Subscription_VoucherTypeId = .Item("Subscription_VoucherTypeId")

            End With
        Next Z

        '--------------- For Creating Subscription Grid -------------------------------------

        If Subscription_visible = 0 Then
            ' Removing the page hides the subscription tab. A later call with subscriptions
            ' turned on adds it back.
            Tab_Main.TabPages.Remove(TabMain_Subscription)
        ElseIf Not Tab_Main.TabPages.Contains(TabMain_Subscription) Then
            ' The Contains check stops the page from being added twice on repeated calls. Add puts
            ' it at the end of the tab order, not back in its first position.
            Tab_Main.TabPages.Add(TabMain_Subscription)
        End If


        '-----If Setup of Customer is multidimensional then show MltiCombo Box OFF, other wise ON-------
        Lbl_ZoneFind.Text = Zone_Caption

        ' A value of 1 swaps the plain customer-detail panel for the building panel and building
        ' filter. Tlp_CustomerDetail is set again later from PartyDetail_Visible, and that later
        ' setting is its final state.
        If Multidimensional_Address = 1 Then
            Tlp_CustomerDetail.Visible = False
            Tlp_Building.Visible = True

            SlcMultiCombo_BuildingFind.Visible = True
            Chk_BuildingFind.Visible = True

        Else
            Tlp_CustomerDetail.Visible = True
            Tlp_Building.Visible = False
            SlcMultiCombo_BuildingFind.Visible = False
            Chk_BuildingFind.Visible = False

        End If

        '------ Reading Master Sub -----------------------------------------------------
        If Subscription_visible = 1 Then
            ' The subscription grid is configured from the transaction setup of
            ' Subscription_VoucherTypeId for the same company and year.
            Dim cmd_MasterSub As New MySqlCommand("select * from vouchertype_trans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Subscription_VoucherTypeId, conn)
            Dim Da_MasterSub As New MySqlDataAdapter
            Dim Ds_MasterSub As New DataSet

            Da_MasterSub.SelectCommand = cmd_MasterSub
            Da_MasterSub.Fill(Ds_MasterSub, "vouchertype_trans")

            '-----------------------

            For S = 0 To Ds_MasterSub.Tables(0).Rows.Count - 1
                With Ds_MasterSub.Tables(0).Rows(S)

                    ' These three flags decide which subscription grid columns are shown.
                    BarcodeActive = .Item("BarcodeActive")
                    RateColumnVisible = .Item("RateColumnVisible")
                    TaxColumnVisible = .Item("TaxColumnVisible")


                End With
            Next S


            ' Without a subscription setup row the method returns here. On that call, none of the
            ' later captions, visibility settings, role panels, grid setup or refresh happen.
            If Ds_MasterSub.Tables(0).Rows.Count = 0 Then
                MsgBox("Subcription Voucher parameters not properly setup.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Setting ColumnCount to 16 gives columns 0 to 15, and the last one (ColumnCount - 1)
            ' becomes Edit_Status below.
            With Grd_Subscription
                .ColumnCount = 16
                .RowHeadersVisible = False

                ' Column 0 holds the transaction id. It is narrowed rather than hidden, and it is
                ' skipped by the auto-size loop further down.
                .Columns(0).HeaderText = "Trans #"
                ' The least width the grid takes (it refuses 0) keeps the transaction id column on
                ' the grid but out of sight.
                .Columns(0).Width = .Columns(0).MinimumWidth

                .Columns(1).HeaderText = "Item #"

                .Columns(2).HeaderText = "Barcode"
                ' The barcode column is hidden only when the flag is 0. There is no branch here
                ' that sets it visible.
                If BarcodeActive = 0 Then
                    .Columns(2).Visible = False
                End If

                .Columns(3).HeaderText = "Item / Product Name"
                .Columns(4).HeaderText = "Detail"

                .Columns(5).HeaderText = "From"
                .Columns(6).HeaderText = "To"
                .Columns(7).HeaderText = "Qty"
                ' A flag of 1 titles rate, discount %, discount value and amount (columns 8, 9,
                ' 10, 13) and leaves them visible. A flag of 0 titles and hides them. Any other
                ' value sets neither headers nor visibility.
                If RateColumnVisible = 1 Then
                    .Columns(8).HeaderText = "Rate"
                    .Columns(9).HeaderText = "Disc.%"
                    .Columns(10).HeaderText = "Disc. Value"
                    .Columns(13).HeaderText = "Amount"
                ElseIf RateColumnVisible = 0 Then
                    .Columns(8).HeaderText = "Rate"
                    .Columns(8).Visible = False
                    .Columns(9).HeaderText = "Disc.%"
                    .Columns(9).Visible = False
                    .Columns(10).HeaderText = "Disc. Value"
                    .Columns(10).Visible = False
                    .Columns(13).HeaderText = "Amount"
                    .Columns(13).Visible = False

                End If

                ' Tax % and tax value (columns 11 and 12) show only for a flag of 1, and any other
                ' value hides them.
                If TaxColumnVisible = 1 Then
                    .Columns(11).HeaderText = "Tax %"
                    .Columns(12).HeaderText = "Tax Value"
                Else
                    .Columns(11).HeaderText = "Tax %"
                    .Columns(11).Visible = False
                    .Columns(12).HeaderText = "Tax Value"
                    .Columns(12).Visible = False
                End If

                ' Seq_Id and Edit_Status are kept as hidden bookkeeping columns at indexes 14 and
                ' 15.
                .Columns(14).HeaderText = "Seq_Id"
                .Columns(14).Visible = False
                .Columns(Grd_Subscription.ColumnCount - 1).HeaderText = "Edit_Status"
                .Columns(Grd_Subscription.ColumnCount - 1).Visible = False

                ' Clears any rows left from an earlier company or year.
                .RowCount = 0

            End With

        End If


        ' This runs whether or not subscriptions are enabled. Only visible columns after the
        ' transaction id are auto-sized, so hidden ones and column 0 keep their widths.
        For i As Integer = 0 To Grd_Subscription.ColumnCount - 1
            ' Example: BarcodeActive 0, RateColumnVisible 0 and TaxColumnVisible 1 leave columns
            ' 1, 3 to 7, 11 and 12 visible. Those columns get AllCells sizing and top-centre
            ' alignment.
            If Grd_Subscription.Columns(i).Visible = True And i <> 0 Then
                Grd_Subscription.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Grd_Subscription.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            End If
        Next i

        Grd_Subscription.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Subscription.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        ' Sorting is turned off on every column, so users cannot reorder the rows by clicking a
        ' header.
        For Each Col As DataGridViewColumn In Grd_Subscription.Columns    '-- this is for grid Purchase 
            Col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Resets the building and zone filter checkboxes, so a change of setup starts with no
        ' filter applied.
        Chk_BuildingFind.Checked = False
        Chk_ZoneFind.Checked = False

        '-----------------For Setting Captions---------------

        Lbl_LetterHead.Text = LetterHead_Caption
        ' Captions come from the setup rows, so the same form can label its fields differently for
        ' each voucher type, company and year.
        Lbl_Ref.Text = Ref_Caption
        Lbl_DtSaleReceipt.Text = Date_Caption
        Lbl_CustId.Text = PartyCodeSearch_Caption
        Lbl_SlcMultiComboCustomer.Text = PartySearch_Caption
        Lbl_CustomerDetail.Text = PartyDetail_Caption
        Lbl_CustomerCellNo.Text = PartyCellNo_Caption
        Lbl_CustType.Text = PartyType_Caption
        Lbl_Location.Text = Location_Caption

        Lbl_NatureOfComplain.Text = NatureOfComplain_Caption
        Lbl_Technician1.Text = Technician_Caption
        Lbl_ComplainVisited.Text = ComplainVisited_Caption
        Lbl_VisitDateTime.Text = VisitDateTime_Caption
        Lbl_TechnicianDateTime.Text = TechnicianDateTime_Caption

        Lbl_ComplainSolved.Text = ComplainSolved_Caption
        Lbl_HowComplainSolved.Text = HowComplainSolved_Caption
        Lbl_ComplainSolvedDateTime.Text = ComplainSolvedDateTime_Caption

        Lbl_SubscriptionStatus.Text = SubscriptionStatus_Caption
        Lbl_SubscribedUpto.Text = SubscribedUpto_Caption
        Lbl_SubscribedPackage.Text = SubscribedPackage_Caption
        Lbl_LastReceiptNumber.Text = LastReceiptNumber_Caption
        Lbl_LastReceiptDate.Text = LastReceiptDate_Caption
        Lbl_LastReceivedAmount.Text = LastReceivedAmount_Caption

        Lbl_Building.Text = Building_Caption

        '-----------------------For Role----------------------
        Select Case ComplainRole_Id
            ' Role 0 enables all three panels. Role 1 shows only Flp_1. Role 2 shows Flp_1
            ' read-only, enables Flp_2 and hides Flp_3. Role 3 shows Flp_1 and Flp_2 read-only and
            ' enables Flp_3. Any other id leaves the panels as they were.
            Case 0
                Flp_1.Enabled = True
                Flp_1.Visible = True
                Flp_2.Enabled = True
                Flp_2.Visible = True
                Flp_3.Enabled = True
                Flp_3.Visible = True
            Case 1
                Flp_1.Enabled = True
                Flp_1.Visible = True
                Flp_2.Enabled = False
                Flp_2.Visible = False
                Flp_3.Enabled = False
                Flp_3.Visible = False
            Case 2
                Flp_1.Enabled = False
                Flp_1.Visible = True
                Flp_2.Enabled = True
                Flp_2.Visible = True
                Flp_3.Enabled = False
                Flp_3.Visible = False
            Case 3
                Flp_1.Enabled = False
                Flp_1.Visible = True
                Flp_2.Enabled = False
                Flp_2.Visible = True
                Flp_3.Enabled = True
                Flp_3.Visible = True
        End Select

        '---------------------For Visible or Invisible for fields----------------

        If LetterHeadEnabled = 0 Then
            ' For each of these Enabled flags, 0 disables the control and any other value enables
            ' it.
            Cmb_LetterHead.Enabled = False
        Else
            Cmb_LetterHead.Enabled = True
        End If

        If LocationEnabled = 0 Then
            SlcMultiCombo_Location.Enabled = False
        Else
            SlcMultiCombo_Location.Enabled = True
        End If
        If NatureOfComplainEnabled = 0 Then
            Cmb_NatureOfComplain.Enabled = False
        Else
            Cmb_NatureOfComplain.Enabled = True
        End If

        If TechnicianEnabled = 0 Then
            Cmb_Technician1.Enabled = False
            Cmb_Technician2.Enabled = False
        Else
            Cmb_Technician1.Enabled = True
            Cmb_Technician2.Enabled = True
        End If

        '---------------------For Visible or Invisible for fields----------------

        If LetterHead_Visible = 0 Then
            Lbl_LetterHead.Visible = False
            Cmb_LetterHead.Visible = False
            ' GetPositionFromControl returns row -1 for a control outside Tlp1. The Row > 0 test
            ' skips that case and also row 0, so only rows below the first are collapsed to height
            ' 0 or restored to 26. The Height only takes effect when that row style is
            ' absolute-sized.
            If Tlp1.GetPositionFromControl(Lbl_LetterHead).Row > 0 Then
                Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_LetterHead).Row).Height = 0
            End If
        Else
            Lbl_LetterHead.Visible = True
            Cmb_LetterHead.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_LetterHead).Row > 0 Then
                Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_LetterHead).Row).Height = 26
            End If

        End If

        ' Same collapse-or-restore rule as the letterhead row, applied to the reference row.
        If Ref_Visible = 0 Then
            Lbl_Ref.Visible = False
            Txt_Ref.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_Ref).Row > 0 Then
                Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Ref).Row).Height = 0
            End If
        Else
            Lbl_Ref.Visible = True
            Txt_Ref.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_Ref).Row > 0 Then
                Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Ref).Row).Height = 26
            End If

        End If

        ' Same rule again for the date row, keyed on the date label's position.
        If Date_Visible = 0 Then
            Lbl_DtSaleReceipt.Visible = False
            Dt_Complain.Visible = False
            If Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row > 0 Then
                Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row).Height = 0
            End If
        Else
            Lbl_DtSaleReceipt.Visible = True
            Dt_Complain.Visible = True
            If Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row > 0 Then
                Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_DtSaleReceipt).Row).Height = 26
            End If

        End If

        ' From here on, whole Tlp panels are hidden or shown instead of resizing table rows, using
        ' the same 0-means-hidden rule.
        If PartyCodeSearch_Visible = 0 Then
            Tlp_CustId.Visible = False
        Else
            Tlp_CustId.Visible = True
        End If

        If PartySearch_Visible = 0 Then
            Tlp_Customer.Visible = False
        Else
            Tlp_Customer.Visible = True
        End If
        ' This overrides the Tlp_CustomerDetail visibility set earlier from
        ' Multidimensional_Address.
        If PartyDetail_Visible = 0 Then
            Tlp_CustomerDetail.Visible = False
        Else
            Tlp_CustomerDetail.Visible = True
        End If


        If PartyCellNo_Visible = 0 Then
            Tlp_CustomerCellNo.Visible = False
        Else
            Tlp_CustomerCellNo.Visible = True
        End If

        If PartyType_Visible = 0 Then
            Tlp_CustType.Visible = False
        Else
            Tlp_CustType.Visible = True
        End If

        If Location_Visible = 0 Then
            Tlp_Location.Visible = False
        Else
            Tlp_Location.Visible = True
        End If


        If NatureOfComplain_Visible = 0 Then
            Tlp_NatureOfComplain.Visible = False
        Else
            Tlp_NatureOfComplain.Visible = True
        End If

        ' A single flag controls both technician panels together.
        If Technician_Visible = 0 Then
            Tlp_Technician1.Visible = False
            Tlp_Technician2.Visible = False
        Else
            Tlp_Technician1.Visible = True
            Tlp_Technician2.Visible = True
        End If

        If TechnicianDateTime_Visible = 0 Then
            Tlp_TechnicianDateTime.Visible = False
        Else
            Tlp_TechnicianDateTime.Visible = True
        End If

        If ComplainVisited_Visible = 0 Then
            Tlp_ComplainVisited.Visible = False
        Else
            Tlp_ComplainVisited.Visible = True
        End If

        If VisitDateTime_Visible = 0 Then
            Tlp_VisitDateTime.Visible = False
        Else
            Tlp_VisitDateTime.Visible = True
        End If


        If ComplainSolved_Visible = 0 Then
            Tlp_ComplainSolved.Visible = False
        Else
            Tlp_ComplainSolved.Visible = True
        End If

        If HowComplainSolved_Visible = 0 Then
            Tlp_HowComplainSolved.Visible = False
        Else
            Tlp_HowComplainSolved.Visible = True
        End If

        If ComplainSolvedDateTime_Visible = 0 Then
            Tlp_ComplainSolvedDateTime.Visible = False
        Else
            Tlp_ComplainSolvedDateTime.Visible = True
        End If


        ' The subscription status and receipt panels follow their own flags, not
        ' Subscription_visible.
        If SubscriptionStatus_Visible = 0 Then
            Tlp_SubscriptionStatus.Visible = False
        Else
            Tlp_SubscriptionStatus.Visible = True
        End If

        If SubscribedUpto_Visible = 0 Then
            Tlp_SubscribedUpto.Visible = False
        Else
            Tlp_SubscribedUpto.Visible = True
        End If

        If SubscribedPackage_Visible = 0 Then
            Tlp_SubscribedPackage.Visible = False
        Else
            Tlp_SubscribedPackage.Visible = True
        End If


        If LastReceiptNumber_Visible = 0 Then
            Tlp_LastReceiptNumber.Visible = False
        Else
            Tlp_LastReceiptNumber.Visible = True
        End If

        If LastReceiptDate_Visible = 0 Then
            Tlp_LastReceiptDate.Visible = False
        Else
            Tlp_LastReceiptDate.Visible = True
        End If

        If LastReceivedAmount_Visible = 0 Then
            Tlp_LastReceivedAmount.Visible = False
        Else
            Tlp_LastReceivedAmount.Visible = True
        End If

        ' The asset, complaints, technicians and maintenance-parameter panels each follow their
        ' own flag.
        If ComplainOfAsset_Visible = 0 Then
            Tlp_ComplainOfAsset.Visible = False
        Else
            Tlp_ComplainOfAsset.Visible = True
        End If

        If NatureOfComplains_Visible = 0 Then
            Tlp_Complains.Visible = False
        Else
            Tlp_Complains.Visible = True
        End If

        If Technicians_Visible = 0 Then
            Tlp_Technicians.Visible = False
        Else
            Tlp_Technicians.Visible = True
        End If

        If MaintenanceParameters_Visible = 0 Then
            Tlp_MaintenanceParameters.Visible = False
        Else
            Tlp_MaintenanceParameters.Visible = True
        End If

        ' These three blocks run in order, and each can override the label set by the one before.
        ' History only ends as "Party History", visible. Balance only ends as "Party Balance",
        ' visible. Both flags end as "History & Balance". Neither flag hides the label, grid,
        ' balance and show-ledger button.
        If PartyHistory_Visible = 1 Then
            Lbl_PartyLedger.Visible = True
            Grd_PartyLedger.Visible = True
            Lbl_PartyLedger.Text = "Party History"
        Else
            Lbl_PartyLedger.Visible = False
            Grd_PartyLedger.Visible = False
        End If

        If PartyBalance_Visible = 1 Then
            Lbl_PartyLedger.Visible = True
            Lbl_PartyBalance.Visible = True
            Lbl_PartyLedger.Text = "Party Balance"
        Else
            Lbl_PartyLedger.Visible = False
            Lbl_PartyBalance.Visible = False
        End If

        ' The doubled ampersand is how a WinForms label with mnemonics enabled shows a single &.
        If PartyHistory_Visible = 1 And PartyBalance_Visible = 1 Then
            Lbl_PartyLedger.Text = "History && Balance"
            Lbl_PartyLedger.Visible = True
        Else
            If PartyHistory_Visible = 1 Or PartyBalance_Visible = 1 Then
                Lbl_PartyLedger.Visible = True
            Else
                Lbl_PartyLedger.Visible = False
                Cmd_ShowPartyLedger.Visible = False
            End If
        End If

        '------------------------- For Party Ledger History Grid ------------------
        With Grd_PartyLedger
            ' The party ledger grid is rebuilt with four fixed-width columns and no rows on every
            ' call. The amount column is right-aligned.
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False

            .RowCount = 0
            .ColumnCount = 4
            .RowHeadersVisible = False

            .Columns(0).HeaderText = "Date"
            .Columns(0).Width = 70

            .Columns(1).HeaderText = "Type"
            .Columns(1).Width = 100

            .Columns(2).HeaderText = "V.No."
            .Columns(2).Width = 70

            .Columns(3).HeaderText = "Amount"
            .Columns(3).Width = 110
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With

        '------------------------- For Maintenance Parameters ------------------

        With Grd_MaintenanceParameters
            ' Nine columns: the transaction and parameter ids are hidden at 0 and 1, and Seq_Id
            ' and Edit_Status are hidden at 7 and 8. Only columns 2 to 6 are shown to the user.
            .ColumnCount = 9
            .RowHeadersVisible = False

            .Columns(0).HeaderText = "Trans #"
            .Columns(0).Visible = False

            .Columns(1).HeaderText = "Parameter_Id"
            .Columns(1).Visible = False

            .Columns(2).HeaderText = "Parameter"
            .Columns(2).Width = 100
            .Columns(3).HeaderText = "Status (C/R/X)"
            .Columns(3).Width = 50
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).HeaderText = "Value"
            .Columns(4).Width = 50
            .Columns(5).HeaderText = "Unit"
            .Columns(5).Width = 50
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(6).HeaderText = "Detail"
            .Columns(6).Width = 150
            .Columns(7).HeaderText = "Seq_Id"
            .Columns(7).Visible = False
            .Columns(8).HeaderText = "Edit_Status"
            .Columns(8).Visible = False

            ' Clears any maintenance rows left from an earlier setup.
            .RowCount = 0

        End With

        ' The refresh runs last, after every flag, caption and grid layout has been applied. The
        ' form is passed as sender and Nothing as the event arguments.
        Tb_Refresh_Click(Me, Nothing)

    End Sub

End Class
