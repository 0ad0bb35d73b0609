' Gates the form on the logged-in user's rights for the voucher type stored in Me.Tag, fills and
' optionally locks the company and fiscal-year pickers, and loads subscribable records for the
' chosen pair. Frm_subscribables_Shown sets Loading to True. Setup_VoucherType clears it only once
' configuration rows exist, and Fill_Master does nothing while Loading is True, so records load
' only after that setup. makeGroupBoxReadOnly covers the editable group box with a look-alike made
' of labels, so the user sees values but cannot edit them.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Subscribables
    Inherits System.Windows.Forms.Form

    Private Sub makeGroupBoxReadOnly(ByVal groupbx As GroupBox)
        ' A previous overlay is disposed first, so calling this again replaces the cover instead
        ' of stacking another one.
        If Not IsNothing(groupbx_ro) Then groupbx_ro.Dispose()
        groupbx_ro = New GroupBox
        groupbx_ro.Left = groupbx.Left + 0
        groupbx_ro.Top = groupbx.Top + 0
        groupbx_ro.Width = groupbx.Width
        groupbx_ro.Height = groupbx.Height
        groupbx_ro.Visible = True
        ' The overlay takes the same bounds and parent as the source box, and BringToFront draws
        ' it on top, hiding the editable controls underneath.
        groupbx_ro.Parent = groupbx.Parent
        groupbx_ro.BringToFront()
        groupbx_ro.Name = "GroupBx_Ro"

        For Each create_controls In groupbx_ro.Controls
            create_controls.dispose()
        Next

        Dim Ctrl
        Dim Index As Integer = 0
        Dim C As Integer = 0

        ' rb_ is resized to one slot more than the source control count. Index advances only for
        ' the control kinds handled below, so it never passes that count.
        C = groupbx.Controls.Count

        ReDim rb_(C)

        For Each Ctrl In groupbx.Controls

            ' Type checks run before the name check, so a ComboBox whose name contains
            ' "slcmulticombo" takes this branch. AutoSize is off so the label keeps the input's
            ' exact size, and the white fill with a 3D border keeps it looking like a field.
            If TypeOf (Ctrl) Is ComboBox Or TypeOf (Ctrl) Is TextBox Then
                rb_(Index) = New Label()
                rb_(Index).Name = "rb_" & Index
                rb_(Index).Text = Ctrl.text
                rb_(Index).AutoSize = False
                rb_(Index).Top = Ctrl.top
                rb_(Index).Left = Ctrl.left
                rb_(Index).Width = Ctrl.width
                rb_(Index).Height = Ctrl.height
                rb_(Index).BorderStyle = BorderStyle.Fixed3D
                rb_(Index).Font = Ctrl.font
                rb_(Index).TextAlign = ContentAlignment.MiddleLeft
                rb_(Index).BackColor = Color.White
                groupbx_ro.Controls.Add(rb_(Index))
                Index = Index + 1

            ElseIf Not InStr(LCase(Ctrl.name), "slcmulticombo") = 0 Then
                rb_(Index) = New Label()
                rb_(Index).Name = "rb_" & Index
                rb_(Index).Text = Ctrl.text
                rb_(Index).Top = Ctrl.top
                rb_(Index).Left = Ctrl.left
                rb_(Index).Width = Ctrl.width
                rb_(Index).Height = Ctrl.height
                rb_(Index).BorderStyle = BorderStyle.Fixed3D
                rb_(Index).Font = Ctrl.font
                rb_(Index).TextAlign = ContentAlignment.MiddleLeft
                rb_(Index).BackColor = Color.White
                groupbx_ro.Controls.Add(rb_(Index))
                Index = Index + 1

            ElseIf TypeOf (Ctrl) Is Label Then
                ' Plain labels are copied with their own border, alignment, colour and autosize,
                ' so they look unchanged.
                rb_(Index) = New Label()
                rb_(Index).Name = "rb_" & Index
                rb_(Index).Text = Ctrl.text
                rb_(Index).AutoSize = Ctrl.autosize
                rb_(Index).Width = Ctrl.width
                rb_(Index).Height = Ctrl.height
                rb_(Index).Top = Ctrl.top
                rb_(Index).Left = Ctrl.left
                rb_(Index).BorderStyle = Ctrl.borderstyle
                rb_(Index).Font = Ctrl.font
                rb_(Index).TextAlign = Ctrl.textalign
                rb_(Index).BackColor = Ctrl.backcolor
                groupbx_ro.Controls.Add(rb_(Index))
                Index = Index + 1

            ElseIf TypeOf (Ctrl) Is PictureBox Then
                ' Pictures are not copied; a centred "?" label of the same size stands in their
                ' place.
                rb_(Index) = New Label()
                rb_(Index).Name = "rb_" & Index
                rb_(Index).Text = "?"
                rb_(Index).AutoSize = False
                rb_(Index).Width = Ctrl.width
                rb_(Index).Height = Ctrl.height
                rb_(Index).Top = Ctrl.top
                rb_(Index).Left = Ctrl.left
                rb_(Index).BorderStyle = BorderStyle.Fixed3D
                rb_(Index).Font = Ctrl.font
                rb_(Index).TextAlign = ContentAlignment.MiddleCenter
                groupbx_ro.Controls.Add(rb_(Index))
                Index = Index + 1
            ElseIf TypeOf (Ctrl) Is Panel Then
                ' A Panel is rebuilt as a real panel, and only its RadioButton children come
                ' across, as centred labels carrying their text. No rb_ slot is filled here,
                ' although Index still advances.
                Dim pb As New Panel
                pb.Width = Ctrl.width
                pb.Height = Ctrl.height
                pb.Top = Ctrl.top
                pb.Left = Ctrl.left
                pb.BorderStyle = Ctrl.borderstyle
                pb.BackColor = Ctrl.backcolor
                pb.Visible = True
                groupbx_ro.Controls.Add(pb)
                Index = Index + 1
                For Each grd In Ctrl.controls
                    If TypeOf (grd) Is RadioButton Then
                        Dim l As New Label
                        l.Width = grd.width
                        l.Height = grd.height
                        l.Top = grd.top
                        l.Left = grd.left
                        l.Text = grd.text()
                        l.TextAlign = ContentAlignment.MiddleCenter
                        pb.Controls.Add(l)
                    End If
                Next

            End If
        Next
        groupbx_ro.BringToFront()
    End Sub

    Private Sub Frm_subscribables_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        ' ifnull turns a missing right_id into 0. If no row matches, ExecuteScalar returns
        ' Nothing, which also converts to 0 as an Integer, so either case denies access.
        Dim sqlCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                         "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                               "WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND " & _
                               "(rights.user_id = (select user_id from users where user_name=@user_name) ) AND " & _
                                "(rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        sqlCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim bHasRight As Integer = sqlCmd.ExecuteScalar
        ' Without the 'Open' right the form disposes itself before joining the MDI parent or
        ' loading any data.
        If bHasRight = 0 Then MsgBox("Dont have enough rights", vbOKOnly + vbCritical) : Me.Dispose() : Exit Sub
        Cursor.Current = Cursors.WaitCursor

        Me.MdiParent = mdiMain

        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        Lbl_FormCaption.Text = Me.Text

        ' With AutoCascadeWindow set to 1 the parent cascades its children. Otherwise the form
        ' fills the parent's client area, less 7 pixels in each dimension.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        ' Loading stays True until Setup_VoucherType finds configuration rows, which blocks
        ' Fill_Master while the pickers are being filled.
        Loading = True

        fill_Companies()
        fill_fiscalyear()
        ' The global ids are applied first, and the bounded ids below override them. If
        ' FiscalYear_Bounded is 1, FiscalYear_id wins, and that picker is then disabled.
        ShowComboText(Tb_CmbFiscalYear, Global_FiscalYearId)
        ShowComboText(Tb_CmbCompany, Global_CompanyId)


        If FiscalYear_Bounded = 1 Then ShowComboText(Tb_CmbFiscalYear, FiscalYear_id)
        If Company_Bounded = 1 Then ShowComboText(Tb_CmbCompany, Company_Id)

        If FiscalYear_Bounded = 1 Then Tb_CmbFiscalYear.Enabled = False
        If Company_Bounded = 1 Then Tb_CmbCompany.Enabled = False


    End Sub

    Private Sub Setup_VoucherType()
        ' Returns early until the form's window exists and both pickers hold numeric selections,
        ' so the queries below never get an empty id.
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then Exit Sub

        Dim sqlCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                                       "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                        "WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND " & _
                                                                    "(rights.user_id = (select user_id from users where user_name=@user_name) ) AND " & _
                                                                      "(rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        sqlCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim bHasRight As Integer = sqlCmd.ExecuteScalar
        ' A user with the 'Open' right but not the 'Setup' right keeps the form but loses the
        ' Setup tab.
        If bHasRight = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        End If


        Dim voucherTypeCmd As MySqlCommand = New MySqlCommand("select * from vouchertype_item where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=(@vouchertype_id)", conn)
        voucherTypeCmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        voucherTypeCmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        voucherTypeCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)

        Dim dataset_vouchertype_items As DataSet = New DataSet
        Dim data_adapter As MySqlDataAdapter = New MySqlDataAdapter
        data_adapter.SelectCommand = voucherTypeCmd
        data_adapter.Fill(dataset_vouchertype_items, "vouchertype_item")

        ' Each row overwrites the same four fields, so with several rows the values of the last
        ' row remain.
        For i = 0 To dataset_vouchertype_items.Tables(0).Rows.Count - 1
            Dim row = dataset_vouchertype_items.Tables(0).Rows(i)
            Vouchertype_id = row.Item("vouchertype_id")
            CategoryVoucherType_Id = row.Item("CategoryVoucherType_Id")
            LedgerAcc_CoaId = row.Item("LedgerAcc_CoaId")
            ValuationVoucherType_Id = row.Item("ValuationVoucherType_Id")
        Next


        ' With no vouchertype_item row for this company, fiscal year and voucher type, the tabs
        ' and toolbars are hidden and Loading stays True, so Fill_Master keeps returning early.
        If dataset_vouchertype_items.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            Tb_Main.Visible = False
            Exit Sub
        Else
            Tab_Main.Visible = True
            Tb_Navigation.Visible = True
            Tb_Main.Visible = True
            ' The record is locked and the read-only cover built before Loading is cleared. Only
            ' then can the refresh call fill the form.
            SetRecordStatus("lock")
            makeGroupBoxReadOnly(GroupBox1)
            Loading = False
            Dim e As Object = Nothing
            Tb_Refresh_Click(Me, e)
            Cursor.Current = Cursors.Arrow

        End If

    End Sub

    Private Sub fill_fiscalyear()

        FillComboBox(Tb_CmbFiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' Setting SelectedIndex to -1 leaves the picker empty until ShowComboText selects an id.
        Tb_CmbFiscalYear.SelectedIndex = -1
    End Sub


    Private Sub fill_Companies()

        FillComboBox(Tb_CmbCompany, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Tb_CmbCompany.SelectedIndex = -1

    End Sub

    Public Sub Fill_Master(ByVal VOucher_Id As Long, ByVal rowPosition As Long, ByVal FiscalYear_Name As Integer, ByVal Companies_Name As Integer)
        If Loading = True Then Exit Sub
        ' These two arguments act only as a zero guard. The query takes its fiscal year and
        ' company from the pickers' SelectedValue instead.
        If FiscalYear_Name = 0 Or Companies_Name = 0 Then Exit Sub

        ' When VOucher_Id is -1, the subscribable_id condition is left out and every subscribable
        ' for this voucher type, fiscal year and company is loaded. The right outer join keeps
        ' subscribables with no matching coa row, and their item_coaname comes back null.
        sqlCmd_subscribables = New MySqlCommand("SELECT subscribables.*, " &
                "customer_type.customertype_name, coa.coa_name AS item_coaname " &
                                            "FROM coa RIGHT OUTER JOIN " &
                                               "subscribables ON " &
                                        "coa.coa_id = subscribables.subscribable_coaid " &
                                       "LEFT OUTER JOIN customer_type ON " &
                                        "subscribables.itemscategory_id = customer_type.customertype_id " &
                                             "WHERE 1=1 and subscribables.vouchertype_id=(@vouchertype_id) " & IIf(VOucher_Id = -1, "", " and subscribables.subscribable_id=@subscribable_id") &
                                             " and " &
                                               "subscribables.fiscalyear_id=@fiscalyear_id and " &
                                               "subscribables.companies_id=@companies_id", conn)
        sqlCmd_subscribables.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_subscribables.Parameters.AddWithValue("@subscribable_id", VOucher_Id)
        sqlCmd_subscribables.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        sqlCmd_subscribables.Parameters.AddWithValue("@companies_id", Tb_CmbCompany.SelectedValue)

        da_subscribables.SelectCommand = sqlCmd_subscribables
        ' Reset clears the tables and schema from the previous fill, so each call starts from an
        ' empty "subscribables" table before Fill_All positions on rowPosition.
        ds_subscribables.Reset()
        da_subscribables.Fill(ds_subscribables, "subscribables")
        Fill_All(rowPosition)
    End Sub


End Class
