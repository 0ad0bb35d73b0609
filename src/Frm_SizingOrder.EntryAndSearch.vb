' Entry form for sizing orders of one voucher type (the form's Tag) within the selected fiscal
' year and company. On first show it checks the Open right and loads per-voucher settings that set
' captions, hide fields and filter unit lists. It then caches every matching order in
' ds_SizingOrder; Fill_All displays one row of that cache's DefaultView, and SetRecordStatus
' switches between locked browsing and unlocked editing. Add and Edit set the shared AddorEdit
' flag that Tb_Save_Click reads, and the navigation buttons share RowPosition. The Measures and
' Pickers tables drive filling, locking and saving, so their names must match sizingorder columns.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SizingOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the current login holds the named access type for this voucher type;
    ''' otherwise it shows the refusal message itself, so callers only need to exit. A rights row
    ''' whose right_id is null yields 0 through ifnull and counts as no right.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessType)
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ' The order's measures with their unit boxes: column, value box, unit combo.
    Private ReadOnly Property Measures As Object()()
        Get
            ' Fill_All reads the column named by the first element and the same name with _Unit
            ' appended, and Tb_Save_Click writes both. A new entry therefore needs both
            ' sizingorder columns, e.g. YarnBags and YarnBags_Unit. The array is rebuilt on each
            ' read.
            Return New Object()() {New Object() {"YarnBags", Txt_YarnBags, Cmb_YarnBags}, New Object() {"ConesInAbag", txt_ConesInAbag, Cmb_ConesInAbag}, New Object() {"BeamSpace", Txt_BeamSpace, Cmb_BeamSpace}, New Object() {"BagsUseInWarping", Txt_BagsUseInWarping, Cmb_BagsUseInWarping}, New Object() {"ConeLength", Txt_ConeLength, Cmb_ConeLength}, New Object() {"WarpingBeam", Txt_WarpingBeam, Cmb_WarpingBeam}, New Object() {"WarpingLength", Txt_WarpingLength, Cmb_WarpingLength}, New Object() {"RequiredSizedBeam", Txt_RequiredSizedBeam, Cmb_RequiredSizedBeam}, New Object() {"RequiredLengthPerBeam", Txt_RequiredLengthPerBeam, Cmb_RequiredLengthPerBeam}, New Object() {"YarnWeight", Txt_YarnWeight, Cmb_YarnWeight}}
        End Get
    End Property

    ' The pickers of the order: column prefix, picker.
    Private ReadOnly Property Pickers As Object()()
        Get
            ' Tb_Save_Click writes the prefix plus _Id, and Fill_All reads the prefix plus _Id and
            ' _Name. The _Name values exist only as aliases in the Tb_Refresh_Click query, so a
            ' new picker needs a join there too.
            Return New Object()() {New Object() {"YarnBrand", SlcMultiCombo_YarnBrand}, New Object() {"YarnCount", SlcMultiCombo_YarnCount}, New Object() {"YarnType", SlcMultiCombo_YarnType}, New Object() {"BeamBrand", SlcMultiCombo_BeamBrand}}
        End Get
    End Property

    ''' <summary>
    ''' Places the form at the top-left of the parent window's display area, 7 pixels narrower and
    ''' shorter than it.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_SizingOrder_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Skips setup if the form is no longer created.
        If Not Me.Created Then Exit Sub
        ' Lets the form paint before the database work below.
        Application.DoEvents()
        ' Without the Open right the form is disposed before any data is loaded.
        If Not HasRight("Open") Then
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        VoucherType_Id = Me.Tag
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' When FiscalYear_Bounded is 1 the combo is fixed to FiscalYear_id and disabled; otherwise
        ' the global default is preselected. Company works the same way below.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If
        ' Setup_VoucherType and Tb_Refresh_Click both exit unless both combos hold numeric values,
        ' so the combos are filled first. The settings loaded here decide the startup tab and auto
        ' results below.
        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)
        ' Data is loaded first, then the entry tab starts blank and locked.
        Blank_All()
        SetRecordStatus("lock")
        If StartupTab_Name <> "" AndAlso Tab_Main.TabPages.ContainsKey(StartupTab_Name) Then Tab_Main.SelectedTab = Tab_Main.TabPages(StartupTab_Name)
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Loads this voucher type's settings for the company and fiscal year into the form's fields,
    ''' then applies captions, visibility and unit filters. It also builds the Setup grid for users
    ''' with the Setup right.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim dsSettings As DataSet = MyDataSet("select * from vouchertype_sizingorder where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_sizingorder")
        ' Without the Setup right the Setup tab is removed. With it, the grid lists each column of
        ' vouchertype_sizingorder beside this voucher's stored value, or blank when no settings
        ' row exists.
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim dsFields As DataSet = MyDataSet("DESCRIBE  vouchertype_sizingorder", "vouchertype_sizingorder")
            For c As Integer = 0 To dsFields.Tables(0).Rows.Count - 1
                Dim Vl As String = ""
                If dsSettings.Tables(0).Rows.Count > 0 Then Vl = dsSettings.Tables(0).Rows(0).Item(dsFields.Tables(0).Rows(c)("Field"))
                Grd_Setup.Rows.Add(dsFields.Tables(0).Rows(c)("Field"), Vl)
            Next
            Call Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If
        ' With more than one settings row, the last row's values win.
        For i = 0 To dsSettings.Tables(0).Rows.Count - 1
            With dsSettings.Tables(0).Rows(i)
                RequiredQuality_Caption = .Item("RequiredQuality_Caption")
                RequiredQuality_Visible = .Item("RequiredQuality_Visible")
                YarnBrand_Caption = .Item("YarnBrand_Caption")
                YarnBrand_Visible = .Item("YarnBrand_Visible")
                YarnCount_Caption = .Item("YarnCount_Caption")
                YarnCount_Visible = .Item("YarnCount_Visible")
                YarnType_Caption = .Item("YarnType_Caption")
                YarnType_Visible = .Item("YarnType_Visible")
                YarnBags_Caption = .Item("YarnBags_Caption")
                YarnBags_Visible = .Item("YarnBags_Visible")
                ConesInAbag_Caption = .Item("ConesInAbag_Caption")
                ConesInAbag_Visible = .Item("ConesInAbag_Visible")
                BeamSpace_Caption = .Item("BeamSpace_Caption")
                BeamSpace_Visible = .Item("BeamSpace_Visible")
                BeamBrand_Caption = .Item("BeamBrand_Caption")
                BeamBrand_Visible = .Item("BeamBrand_Visible")
                BagsUseInWarping_Caption = .Item("BagsUseInWarping_Caption")
                BagsUseInWarping_Visible = .Item("BagsUseInWarping_Visible")
                Ends_Caption = .Item("Ends_Caption")
                Ends_Visible = .Item("Ends_Visible")
                ConeLength_Caption = .Item("ConeLength_Caption")
                ConeLength_Visible = .Item("ConeLength_Visible")
                WarpingBeam_Caption = .Item("WarpingBeam_Caption")
                WarpingBeam_Visible = .Item("WarpingBeam_Visible")
                WarpingLength_Caption = .Item("WarpingLength_Caption")
                WarpingLength_Visible = .Item("WarpingLength_Visible")
                RequiredSizedBeam_Caption = .Item("RequiredSizedBeam_Caption")
                RequiredSizedBeam_Visible = .Item("RequiredSizedBeam_Visible")
                RequiredLengthPerBeam_Caption = .Item("RequiredLengthPerBeam_Caption")
                RequiredLengthPerBeam_Visible = .Item("RequiredLengthPerBeam_Visible")
                YarnWeight_Caption = .Item("YarnWeight_Caption")
                YarnWeight_Visible = .Item("YarnWeight_Visible")
                NavigationBar_Visible = .Item("NavigationBar_Visible")
                StartupTab_Name = .Item("StartupTab_Name")
                ShowResult_Auto = .Item("ShowResult_Auto")
                AutoRefreshAfterDataManipulation = .Item("AutoRefreshAfterDataManipulation")
                PrintType_Id = .Item("PrintType_Id")
                Party_VoucherTypeId = .Item("Party_VoucherTypeId")
                YarnBrand_VoucherTypeId = .Item("YarnBrand_VoucherTypeId")
                YarnCount_VoucherTypeId = .Item("YarnCount_VoucherTypeId")
                YarnType_VoucherTypeId = .Item("YarnType_VoucherTypeId")
                BeamBrand_VoucherTypeId = .Item("BeamBrand_VoucherTypeId")
                YarnBagsEqualunit_id = .Item("YarnBagsEqualunit_id")
                ConesInAbagEqualunit_id = .Item("ConesInAbagEqualunit_id")
                BeamSpaceEqualunit_id = .Item("BeamSpaceEqualunit_id")
                BagsUseInWarpingEqualunit_id = .Item("BagsUseInWarpingEqualunit_id")
                ConeLengthEqualunit_id = .Item("ConeLengthEqualunit_id")
                WarpingBeamEqualunit_id = .Item("WarpingBeamEqualunit_id")
                WarpingLengthEqualunit_id = .Item("WarpingLengthEqualunit_id")
                RequiredSizedBeamEqualunit_id = .Item("RequiredSizedBeamEqualunit_id")
                RequiredLengthPerBeamEqualunit_id = .Item("RequiredLengthPerBeamEqualunit_id")
                YarnWeightEqualunit_id = .Item("YarnWeightEqualunit_id")
            End With
        Next
        ' With no settings row, the fields keep whatever values they held, and the labels, panels
        ' and unit lists stay as designed.
        If dsSettings.Tables(0).Rows.Count = 0 Then Exit Sub
        Lbl_RequiredQuality.Text = RequiredQuality_Caption
        Lbl_YarnBrand.Text = YarnBrand_Caption
        Lbl_YarnCount.Text = YarnCount_Caption
        Lbl_YarnType.Text = YarnType_Caption
        Lbl_YarnBags.Text = YarnBags_Caption
        lbl_ConesInAbag.Text = ConesInAbag_Caption
        Lbl_BeamSpace.Text = BeamSpace_Caption
        Lbl_BeamBrand.Text = BeamBrand_Caption
        Lbl_BagsUseInWarping.Text = BagsUseInWarping_Caption
        Lbl_Ends.Text = Ends_Caption
        Lbl_ConeLength.Text = ConeLength_Caption
        Lbl_WarpingBeam.Text = WarpingBeam_Caption
        Lbl_WarpingLength.Text = WarpingLength_Caption
        Lbl_RequiredSizedBeam.Text = RequiredSizedBeam_Caption
        Lbl_RequiredLengthPerBeam.Text = RequiredLengthPerBeam_Caption
        Lbl_YarnWeight.Text = YarnWeight_Caption
        ' Hiding the label's parent hides its whole container, so each label shares a container
        ' with its input.
        If RequiredQuality_Visible = 0 Then Lbl_RequiredQuality.Parent.Visible = False
        If YarnBrand_Visible = 0 Then Lbl_YarnBrand.Parent.Visible = False
        If YarnCount_Visible = 0 Then Lbl_YarnCount.Parent.Visible = False
        If YarnType_Visible = 0 Then Lbl_YarnType.Parent.Visible = False
        If YarnBags_Visible = 0 Then Lbl_YarnBags.Parent.Visible = False
        If ConesInAbag_Visible = 0 Then lbl_ConesInAbag.Parent.Visible = False
        If BeamSpace_Visible = 0 Then Lbl_BeamSpace.Parent.Visible = False
        If BeamBrand_Visible = 0 Then Lbl_BeamBrand.Parent.Visible = False
        If BagsUseInWarping_Visible = 0 Then Lbl_BagsUseInWarping.Parent.Visible = False
        If Ends_Visible = 0 Then Lbl_Ends.Parent.Visible = False
        If ConeLength_Visible = 0 Then Lbl_ConeLength.Parent.Visible = False
        If WarpingBeam_Visible = 0 Then Lbl_WarpingBeam.Parent.Visible = False
        If WarpingLength_Visible = 0 Then Lbl_WarpingLength.Parent.Visible = False
        If RequiredSizedBeam_Visible = 0 Then Lbl_RequiredSizedBeam.Parent.Visible = False
        If RequiredLengthPerBeam_Visible = 0 Then Lbl_RequiredLengthPerBeam.Parent.Visible = False
        If YarnWeight_Visible = 0 Then Lbl_YarnWeight.Parent.Visible = False
        ' An Equalunit_id of 0 lists every unit; otherwise only units whose equalunit_id equals it
        ' are listed, e.g. 3 adds " where units.equalunit_id=3".
        FillComboBox(Cmb_YarnBags, "units", "units.unit_id", "units.unit_name", IIf(YarnBagsEqualunit_id = 0, "", " where units.equalunit_id=" & YarnBagsEqualunit_id), "")
        FillComboBox(Cmb_ConesInAbag, "units", "units.unit_id", "units.unit_name", IIf(ConesInAbagEqualunit_id = 0, "", " where units.equalunit_id=" & ConesInAbagEqualunit_id), "")
        FillComboBox(Cmb_BeamSpace, "units", "units.unit_id", "units.unit_name", IIf(BeamSpaceEqualunit_id = 0, "", " where units.equalunit_id=" & BeamSpaceEqualunit_id), "")
        FillComboBox(Cmb_BagsUseInWarping, "units", "units.unit_id", "units.unit_name", IIf(BagsUseInWarpingEqualunit_id = 0, "", " where units.equalunit_id=" & BagsUseInWarpingEqualunit_id), "")
        FillComboBox(Cmb_ConeLength, "units", "units.unit_id", "units.unit_name", IIf(ConeLengthEqualunit_id = 0, "", " where units.equalunit_id=" & ConeLengthEqualunit_id), "")
        FillComboBox(Cmb_WarpingBeam, "units", "units.unit_id", "units.unit_name", IIf(WarpingBeamEqualunit_id = 0, "", " where units.equalunit_id=" & WarpingBeamEqualunit_id), "")
        FillComboBox(Cmb_WarpingLength, "units", "units.unit_id", "units.unit_name", IIf(WarpingLengthEqualunit_id = 0, "", " where units.equalunit_id=" & WarpingLengthEqualunit_id), "")
        FillComboBox(Cmb_RequiredSizedBeam, "units", "units.unit_id", "units.unit_name", IIf(RequiredSizedBeamEqualunit_id = 0, "", " where units.equalunit_id=" & RequiredSizedBeamEqualunit_id), "")
        FillComboBox(Cmb_RequiredLengthPerBeam, "units", "units.unit_id", "units.unit_name", IIf(RequiredLengthPerBeamEqualunit_id = 0, "", " where units.equalunit_id=" & RequiredLengthPerBeamEqualunit_id), "")
        FillComboBox(Cmb_YarnWeight, "units", "units.unit_id", "units.unit_name", IIf(YarnWeightEqualunit_id = 0, "", " where units.equalunit_id=" & YarnWeightEqualunit_id), "")
        Tb_Navigation.Visible = NavigationBar_Visible <> 0
    End Sub

    ''' <summary>
    ''' When this is one of only two open forms, the side menu is shown again with 230 pixels of
    ''' left padding before the form closes.
    ''' </summary>
    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb_Close.Click
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Left padding of 230 pixels makes room for the menu panel; 0 gives the parent's client area
    ''' the full width.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowMenu.Click
        Dim p As New Padding
        If mdiMain.TableLayoutPanel1.Visible = False Then
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            p.Left = 0
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = False
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
    End Sub

    ''' <summary>
    ''' Needs the Search right. Filters the cached orders by the first non-zero of SizingOrder_Id,
    ''' Display_Id and Customer_Id, in that order, or clears the filter when all are zero. It then
    ''' shows the row at RowPosition of the filtered view and locks the form, so Fill_All(0, 3, 0,
    ''' 0) shows the fourth order by display_id. The filter stays on the view after return.
    ''' </summary>
    Private Sub Fill_All(ByVal SizingOrder_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal Customer_Id As Integer)
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        If Not HasRight("Search") Then Exit Sub
        If SizingOrder_Id > 0 Then
            ds_SizingOrder.Tables(0).DefaultView.RowFilter = "sizingorder_id=" & SizingOrder_Id
        ElseIf Display_Id > 0 Then
            ds_SizingOrder.Tables(0).DefaultView.RowFilter = "display_id=" & Display_Id
        ElseIf Customer_Id > 0 Then
            ds_SizingOrder.Tables(0).DefaultView.RowFilter = "customer_id=" & Customer_Id
        Else
            ds_SizingOrder.Tables(0).DefaultView.RowFilter = ""
        End If
        ' An empty view or a position outside 0 to Count - 1 blanks the form instead.
        If ds_SizingOrder.Tables(0).DefaultView.Count = 0 Or RowPosition < 0 Or RowPosition > ds_SizingOrder.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        With ds_SizingOrder.Tables(0).DefaultView(RowPosition)
            RecordOwner_UserId = .Item("Owner_Id")
            Txt_Id.Text = .Item("sizingorder_id")
            Txt_DisplayId.Text = .Item("display_id")
            Dt_SizingOrder.Value = .Item("dated")
            Txt_Ref.Text = .Item("ref")
            SlcMultiCombo_Customer.MyId = .Item("customer_id")
            SlcMultiCombo_Customer.MyText = .Item("customer_name")
            Txt_CustId.Text = .Item("CustDisplay_Id")
            Txt_CustomerCellNo.Text = .Item("customer_cellno")
            Txt_CustomerDetail.Text = .Item("customer_address")
            Txt_RequiredQuality.Text = .Item("RequiredQuality")
            Txt_Ends.Text = .Item("Ends")
            Txt_Remarks.Text = .Item("Remarks")
            For Each P In Pickers
                ' The picker keeps both the id and the display text, read from the prefix _Id and
                ' _Name columns.
                CType(P(1), slcMultiCombo.slcMultiCombo).MyId = .Item(P(0) & "_Id")
                CType(P(1), slcMultiCombo.slcMultiCombo).MyText = .Item(P(0) & "_Name")
            Next
            For Each M In Measures
                CType(M(1), TextBox).Text = .Item(M(0))
                ShowComboText(CType(M(2), ComboBox), .Item(M(0) & "_Unit"))
            Next
        End With
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Accepts only "lock" or "unlock"; any other text returns with nothing changed.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Dim Editable As Boolean
        Select Case Status
            Case "lock" : Editable = False
            Case "unlock" : Editable = True
            Case Else : Exit Sub
        End Select
        ' The two id boxes stay locked in both modes, since their values come from
        ' NextAvailableID.
        LockTextbox(Txt_Id)
        LockTextbox(Txt_DisplayId)
        Dt_SizingOrder.Enabled = Editable
        SlcMultiCombo_Customer.Enabled = Editable
        For Each Box As TextBox In {Txt_Ref, Txt_CustId, Txt_RequiredQuality, Txt_Ends, Txt_Remarks}
            If Editable Then UnLockTextbox(Box) Else LockTextbox(Box)
        Next
        For Each P In Pickers
            CType(P(1), slcMultiCombo.slcMultiCombo).Enabled = Editable
        Next
        For Each M In Measures
            If Editable Then UnLockTextbox(M(1)) Else LockTextbox(M(1))
            CType(M(2), ComboBox).Enabled = Editable
        Next
        ' Locked mode shows the record commands; unlocked mode shows only Save and Revert.
        ' Grd_Results_DoubleClick uses Tb_Revert's visibility to tell that a record is being
        ' edited.
        Tb_Add.Visible = Not Editable : Tb_Delete.Visible = Not Editable : Tb_Edit.Visible = Not Editable : Tb_find.Visible = Not Editable : Tb_Print.Visible = Not Editable
        Tb_Revert.Visible = Editable : Tb_Save.Visible = Editable
        ' Navigation shows only while locked and when the settings enable it.
        Tb_Navigation.Visible = Not Editable And NavigationBar_Visible <> 0
    End Sub

    ''' <summary>
    ''' Reloads every order of this voucher type, fiscal year and company, joined with customer
    ''' details and the four picker names. ifnull turns missing joins into empty strings so Fill_All
    ''' can assign them to text boxes. Sorting by display_id defines what RowPosition points at.
    ''' </summary>
    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        sqlCmd_SizingOrder = New MySqlCommand("SELECT sizingorder.*, ifnull(customers.customer_name,'') as customer_name, ifnull(customers.display_id,'') as CustDisplay_Id, ifnull(customers.customer_cellno,'') as customer_cellno, ifnull(customers.customer_address,'') as customer_address, " &
                                              "ifnull(YarnBrand.customertype_name,'') as YarnBrand_Name, ifnull(YarnCount.customertype_name,'') as YarnCount_Name, ifnull(YarnType.customertype_name,'') as YarnType_Name, ifnull(BeamBrand.customertype_name,'') as BeamBrand_Name " &
                                              "FROM sizingorder LEFT JOIN customers ON customers.customer_id = sizingorder.customer_id " &
                                              "LEFT JOIN customer_type YarnBrand ON YarnBrand.customertype_id = sizingorder.YarnBrand_Id LEFT JOIN customer_type YarnCount ON YarnCount.customertype_id = sizingorder.YarnCount_Id " &
                                              "LEFT JOIN customer_type YarnType ON YarnType.customertype_id = sizingorder.YarnType_Id LEFT JOIN customer_type BeamBrand ON BeamBrand.customertype_id = sizingorder.BeamBrand_Id " &
                                              "WHERE sizingorder.vouchertype_id=@vouchertype_id and sizingorder.fiscalyear_id=@fiscalyear_id and sizingorder.company_id=@company_id order by sizingorder.display_id", conn)
        sqlCmd_SizingOrder.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_SizingOrder.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_SizingOrder.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_SizingOrder.SelectCommand = sqlCmd_SizingOrder
        ' Reset drops the old table, including any RowFilter set by Fill_All, before Fill rebuilds
        ' it.
        ds_SizingOrder.Reset()
        da_SizingOrder.Fill(ds_SizingOrder, "sizingorder")
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        Blank_All()
        SetRecordStatus("unlock")
        ' These ids are only a preview; Tb_Save_Click computes them again at insert time.
        Txt_Id.Text = NextAvailableID("sizingorder", "sizingorder_id", "")
        ' display_id is numbered within the fiscal year, company and voucher type, while
        ' sizingorder_id is numbered across the whole table.
        Txt_DisplayId.Text = NextAvailableID("sizingorder", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        AddorEdit = "Add"
        Txt_CustId.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    ''' <summary>
    ''' Writes the form to sizingorder, inserting when AddorEdit is Add and updating when it is
    ''' Edit; any other value saves nothing.
    ''' </summary>
    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Save.Click
        If Txt_Id.Text = "" Then Exit Sub
        ' An order without a chosen customer id is not saved.
        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            MsgBox("Please select proper value from dropdown list")
            Exit Sub
        End If
        Dim cmd As New MySqlCommand("", conn)
        ' The same SET list serves both the MySQL insert ... set form and the update. The loops
        ' below append, for example, ",YarnBrand_Id=@YarnBrand_Id" and
        ' ",YarnBags=@YarnBags,YarnBags_Unit=@YarnBags_Unit".
        Dim SetList As String = "vouchertype_id=@vouchertype_id,fiscalyear_id=@fiscalyear_id,company_id=@company_id,Owner_Id=@Owner_Id,dated=@dated,ref=@ref,customer_id=@customer_id,RequiredQuality=@RequiredQuality,Ends=@Ends,Remarks=@Remarks"
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        ' Owner_Id is set to the current user on edits as well as inserts.
        cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
        cmd.Parameters.AddWithValue("@dated", Dt_SizingOrder.Value)
        cmd.Parameters.AddWithValue("@ref", Txt_Ref.Text)
        cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_Customer.MyId))
        cmd.Parameters.AddWithValue("@RequiredQuality", Txt_RequiredQuality.Text)
        cmd.Parameters.AddWithValue("@Ends", MyConvertToDecimal(Txt_Ends.Text))
        cmd.Parameters.AddWithValue("@Remarks", Txt_Remarks.Text)
        For Each P In Pickers
            SetList &= "," & P(0) & "_Id=@" & P(0) & "_Id"
            cmd.Parameters.AddWithValue("@" & P(0) & "_Id", MyConvertToDecimal(CType(P(1), slcMultiCombo.slcMultiCombo).MyId))
        Next
        For Each M In Measures
            SetList &= "," & M(0) & "=@" & M(0) & "," & M(0) & "_Unit=@" & M(0) & "_Unit"
            cmd.Parameters.AddWithValue("@" & M(0), MyConvertToDecimal(CType(M(1), TextBox).Text))
            cmd.Parameters.AddWithValue("@" & M(0) & "_Unit", MyConvertToDecimal(CType(M(2), ComboBox).SelectedValue))
        Next
        Select Case AddorEdit
            Case "Add"
                ' The ids are recomputed just before inserting, so the saved numbers can differ
                ' from the ones shown when Add was pressed.
                Txt_Id.Text = NextAvailableID("sizingorder", "sizingorder_id", "")
                Txt_DisplayId.Text = NextAvailableID("sizingorder", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.CommandText = "insert into sizingorder set sizingorder_id=@id,display_id=@display_id," & SetList
            Case "Edit"
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
                cmd.CommandText = "update sizingorder set " & SetList & " where sizingorder_id=@id"
            Case Else
                Exit Sub
        End Select
        cmd.ExecuteNonQuery()
        Log(Me.Tag, AddorEdit.ToUpper, Txt_DisplayId.Text)
        ' Clearing AddorEdit makes a second Save click do nothing until Add or Edit is pressed
        ' again.
        AddorEdit = ""
        ' The cache is reloaded so the new or changed row exists in it, then that row is shown by
        ' its id and locked.
        Tb_Refresh_Click(Me, e)
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0, 0)
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Revert.Click
        ' The id is read before revert_SizingOrder runs. When AutoRefreshAfterDataManipulation is
        ' 0, that record is reloaded from the cache. After an Add the preview id is not in the
        ' cache, so Fill_All blanks the form.
        Dim Id As Integer = MyConvertToDecimal(Txt_Id.Text)
        revert_SizingOrder()
        If AutoRefreshAfterDataManipulation = 0 And Id > 0 Then Fill_All(Id, 0, 0, 0)
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim cmd As New MySqlCommand("delete from sizingorder where sizingorder_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
        cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' After reloading, the order now at RowPosition is shown; if the deleted order was the
        ' last one, that position is past the end and the form goes blank.
        Tb_Refresh_Click(Me, e)
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_First.Click
        ' Navigation passes zero ids, so Fill_All clears any filter and RowPosition indexes the
        ' whole sorted list.
        RowPosition = 0
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Previous.Click
        RowPosition = RowPosition - 1
        ' Going before the first record clamps RowPosition to 0 and leaves the current record on
        ' screen.
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' Going past the end clamps to the last index without reloading; with no orders this sets
        ' RowPosition to -1.
        If RowPosition > ds_SizingOrder.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_SizingOrder.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Last.Click
        ' With no orders this is -1, which Fill_All turns into a blank form.
        RowPosition = ds_SizingOrder.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "FIND", "")
        ' The user types a display_id, not a sizingorder_id; a value of 0 does nothing.
        Dim Id As Integer = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        ' The display_id filter stays on the view until navigation, a refresh or a double-click
        ' clears it.
        If Not Id = 0 Then Fill_All(0, 0, Id, 0)
    End Sub

    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Print.Click
        If Not HasRight("Print") Then Exit Sub
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        ' The report is limited to the current record by sizingorder_id.
        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_SizingOrder
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{sizingorder.sizingorder_id} = " & MyConvertToDecimal(Txt_Id.Text)
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    ''' <summary>
    ''' Builds the result query, adding each optional condition only when its input is filled. Every
    ''' parameter is still supplied; ones the text does not reference are unused.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        Cmd_Results = New MySqlCommand("SELECT sizingorder.sizingorder_id, sizingorder.display_id as Id, DATE_FORMAT(sizingorder.dated,'%M %d, %Y') as Dated, sizingorder.ref as 'Ref.', customers.customer_name as Party, sizingorder.RequiredQuality as 'Quality', sizingorder.Ends, sizingorder.YarnWeight as 'Yarn Weight', sizingorder.Remarks " &
                                       "FROM sizingorder LEFT JOIN customers ON customers.customer_id = sizingorder.customer_id WHERE sizingorder.vouchertype_id=@vouchertype_id and sizingorder.fiscalyear_id=@fiscalyear_id and sizingorder.company_id=@company_id" &
                                       IIf(Txt_VoucherIdFrom.Text = "", "", " and sizingorder.display_id>=@IdFrom") & IIf(Txt_VoucherIdTo.Text = "", "", " and sizingorder.display_id<=@IdTo") &
                                       IIf(Dt_From.Checked Or Dt_To.Checked, " and sizingorder.dated between @DtFrom and @DtTo", "") &
                                       IIf(MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId) = 0, "", " and sizingorder.customer_id=@CustomerFind") &
                                       IIf(Txt_RefFind.Text = "", "", " and sizingorder.ref like @RefFind") & IIf(Txt_RemarksFind.Text = "", "", " and sizingorder.Remarks like @RemarksFind") & " order by sizingorder.display_id", conn)
        Cmd_Results.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd_Results.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@IdFrom", MyConvertToDecimal(Txt_VoucherIdFrom.Text))
        Cmd_Results.Parameters.AddWithValue("@IdTo", MyConvertToDecimal(Txt_VoucherIdTo.Text))
        ' If either date box is checked, BETWEEN uses the checked bound and a wide default for the
        ' other. For example, checking only Dt_From gives dated between that date and 2999/1/1.
        Cmd_Results.Parameters.AddWithValue("@DtFrom", IIf(Dt_From.Checked, Dt_From.Value, CDate("1901/1/1")))
        Cmd_Results.Parameters.AddWithValue("@DtTo", IIf(Dt_To.Checked, Dt_To.Value, CDate("2999/1/1")))
        Cmd_Results.Parameters.AddWithValue("@CustomerFind", MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId))
        ' Reference and remarks match anywhere in the text through the surrounding % wildcards.
        Cmd_Results.Parameters.AddWithValue("@RefFind", "%" & Txt_RefFind.Text & "%")
        Cmd_Results.Parameters.AddWithValue("@RemarksFind", "%" & Txt_RemarksFind.Text & "%")
        da_Results.SelectCommand = Cmd_Results
        ds_Results.Reset()
        da_Results.Fill(ds_Results, "sizingorder")
        Grd_Results.DataSource = Nothing
        Grd_Results.DataSource = ds_Results.Tables(0)
        Grd_Results.RowHeadersVisible = False
        ' The hidden sizingorder_id column is the value Grd_Results_DoubleClick opens.
        Grd_Results.Columns("sizingorder_id").Visible = False
        Call Set_GridColumnAutoSizeMode(Grd_Results)
        Tb_StatusTotalCount.Text = Grd_Results.Rows.Count
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Results.DoubleClick
        ' A record being added or edited, shown by the visible Revert button, cannot be replaced.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("sizingorder_id").Value, 0, 0, 0)
        ' After the record is shown, the id filter is cleared so the cached view holds all orders
        ' again; RowPosition is not moved to this record.
        ds_SizingOrder.Tables(0).DefaultView.RowFilter = ""
    End Sub

    ''' <summary>
    ''' Each time a picker drops down, requeries active customers of Party_VoucherTypeId for this
    ''' fiscal year and company whose name contains the picker's current text. The list therefore
    ''' follows what was typed.
    ''' </summary>
    Private Sub Fill_CustomerPicker(ByVal Picker As slcMultiCombo.slcMultiCombo)
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address FROM customers WHERE customers.active=1 and customers.vouchertype_id=@vouchertype_id and customers.fiscalyear_id=@fiscalyear_id and customers.companies_id=@company_id and customer_name like @SearchText order by customers.customer_name", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Party_VoucherTypeId)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@SearchText", "%" & Picker.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Picker.Table = dt
        ' The picker takes the Id column as its displayed value and lists four columns.
        Picker.DisplayMember = "Id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address"}
    End Sub

    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        Fill_CustomerPicker(SlcMultiCombo_Customer)
    End Sub

    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_CustomerFind.Dropdown
        Fill_CustomerPicker(SlcMultiCombo_CustomerFind)
    End Sub

    ' Enter moves to the next field (the screen previews the keys).
    Private Sub Frm_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Grids are left out so Enter keeps its normal grid behaviour; setting Handled stops the
        ' keypress from also reaching the control.
        If e.KeyChar = Chr(Keys.Enter) And Not TypeOf Me.ActiveControl Is DataGridView And Not Me.ActiveControl Is Nothing Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub
End Class
