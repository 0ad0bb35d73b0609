' Shows, for one company and fiscal year, which sale-tax voucher headers have no matching
' financials or stocks rows, and which ledger rows have no header. On load the form checks the
' user's 'Setup' right to show Tb_Setup and fills its three lists; on show it checks the 'Open'
' right and disposes itself if that right is missing. Picking a user preselects that user's
' company and fiscal year. The detail button reads the company's own table names, quotes them, and
' fills four grids. The menu button toggles mdiMain's left padding and menu panel, and relabels
' the same button on other open forms.
Imports MySql.Data.MySqlClient
Public Class Frm_UnlinkedData
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' The branch follows TableLayoutPanel1's visibility; 230 pixels of left padding leave room
        ' for the menu panel when it is shown.
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim temppadding As New Padding
            temppadding.Left = 230
            mdiMain.Padding = temppadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim temppadding As New Padding
            temppadding.Left = 0
            mdiMain.Padding = temppadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only direct children of each form are searched, so a button inside a nested container is not
    ''' found; mdiMain is skipped by a case-insensitive name match.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each ChildForm As Form In My.Application.OpenForms
            If UCase(ChildForm.Name) = "MDIMAIN" Then
            Else
                For Each ctrl As Control In ChildForm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        ' AutoCascadeWindow = 1 cascades all MDI children; otherwise the form
                        ' fills the client area less 7 pixels each way, e.g. a 1000x700 display
                        ' rectangle gives 993x693.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            ChildForm.Left = 0
                            ChildForm.Top = 0
                            ChildForm.Width = mdiMain.DisplayRectangle.Width - 7
                            ChildForm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Leaving after the first match relabels and lays out each form once.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means only mdiMain and this form are open, so the menu is brought back
        ' before the last child closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim temppadding As New Padding
            temppadding.Left = 230
            mdiMain.Padding = temppadding
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Rights As Integer
        ' ExecuteScalar returns Nothing when no rights row matches, and assigning that to an
        ' Integer gives 0. A missing row therefore hides Setup, just as a null right_id does.
        Dim cmdRight As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        ' The rights table's module_id is matched to vouchertype_id, so Tag must hold this form's
        ' voucher type id.
        cmdRight.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmdRight.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Rights = cmdRight.ExecuteScalar
        If Rights = 0 Then
            Tb_Setup.Visible = False
        Else
            Tb_Setup.Visible = True
        End If

        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        ' The extra clause limits the list to users with user_type 1, ordered by name.
        FillComboBox(Cmb_UserName, "users", "users.user_id", "users.user_name", " where user_type=1 order by user_name", "")

    End Sub

    Private Sub Frm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Rights As Integer
        ' This is the same lookup as in Load but for 'Open' access. Failing it shows a message and
        ' disposes the form before any layout is done.
        Dim cmdRight As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmdRight.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmdRight.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Rights = cmdRight.ExecuteScalar
        If Rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
        Else
            Lbl_FormCaption.Text = Me.Text
            ' This keeps the button label in step with the labels set on other forms by
            ' ChangeTextofControlOnAllOpenForms.
            If mdiMain.TableLayoutPanel1.Visible Then
                Cmd_ShowMenu.Text = "Hide &Menu"
            Else
                Cmd_ShowMenu.Text = "Show &Menu"
            End If
            If AutoCascadeWindow = 1 Then
                mdiMain.LayoutMdi(MdiLayout.Cascade)
            Else
                Me.Left = 0
                Me.Top = 0
                Me.Width = mdiMain.DisplayRectangle.Width - 7
                Me.Height = mdiMain.DisplayRectangle.Height - 7
            End If
        End If
    End Sub

    Private Sub Cmb_UserName_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_UserName.SelectedValueChanged
        ' Non-numeric selections are ignored, so only a number is concatenated into the query
        ' below.
        If Not IsNumeric(Cmb_UserName.SelectedValue) Then Exit Sub
        Dim DS As DataSet
        DS = MyDataSet("select * from users where user_id=" & CLng(Cmb_UserName.SelectedValue), "users")
        ' If the user row is not found, the company and year selections stay as they were.
        If DS.Tables(0).Rows.Count > 0 Then
            ShowComboText(Cmb_Company, CLng(DS.Tables(0).Rows(0).Item("company_id")))
            ShowComboText(Cmb_FiscalYear, CLng(DS.Tables(0).Rows(0).Item("fiscalyear_id")))
        End If
    End Sub

    Private Sub Cmd_ShowDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowDetail.Click
        Dim DS As DataSet
        Dim FinancialsTable_Name As String
        Dim StocksTable_Name As String
        Dim Company_Id As Long = CLng(Cmb_Company.SelectedValue)
        Dim FiscalYear_Id As Long = CLng(Cmb_FiscalYear.SelectedValue)

        ' Each company keeps its own financials and stocks tables; their names come from this row
        ' and are quoted before being spliced into the queries below.
        DS = MyDataSet("select FinancialsTable_Name,StocksTable_Name from companies where companies_id=" & Company_Id, "companies")
        FinancialsTable_Name = QuoteIdentifier(CStr(DS.Tables(0).Rows(0).Item(0)))
        StocksTable_Name = QuoteIdentifier(CStr(DS.Tables(0).Rows(0).Item(1)))

        ' These are headers of this company and year whose saletaxm_id appears as no m_id in the
        ' financials table.
        DS = MyDataSet("select saletax_m.saletaxm_id, vouchertype.vouchertype_name, saletax_m.Display_Id, saletax_m.dated " & _
                       " FROM saletax_m inner join vouchertype on saletax_m.VoucherType_Id=vouchertype.vouchertype_id " & _
                       " where saletax_m.companies_id = " & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_Id & " and saletaxm_id not in (select m_id from " & FinancialsTable_Name & ")", "saletax_m")
        ' Both properties are cleared before the new DataSet is bound, because the member name is
        ' the same on every click.
        Grd_ST_Yes_Fin_No.DataSource = Nothing
        Grd_ST_Yes_Fin_No.DataMember = Nothing
        Grd_ST_Yes_Fin_No.DataSource = DS
        Grd_ST_Yes_Fin_No.DataMember = "saletax_m"
        Grd_ST_Yes_Fin_No.RowHeadersVisible = False

        ' This is the reverse check: financials rows whose m_id is not a header of this company
        ' and year. The financials table itself is not filtered by year. Coa is left-joined, so
        ' rows with an unknown account still appear with an empty coa_name.
        DS = MyDataSet("select " & FinancialsTable_Name & ".Dated, " & FinancialsTable_Name & ".m_id, coa.coa_name, " & FinancialsTable_Name & ".ref, " & FinancialsTable_Name & ".Detail, " & _
                       FinancialsTable_Name & ".Narration, " & FinancialsTable_Name & ".Amount " & _
                       " from " & FinancialsTable_Name & " left outer join coa on " & FinancialsTable_Name & ".coa_id = coa.coa_id " & _
                       " where m_id not in " & _
                       " (select saletax_m.saletaxm_id FROM saletax_m where saletax_m.companies_id=" & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_Id & ")", "saletax_m")
        Grd_ST_No_Fin_Yes.DataSource = Nothing
        Grd_ST_No_Fin_Yes.DataMember = Nothing
        Grd_ST_No_Fin_Yes.DataSource = DS
        ' The member is "saletax_m" because that is the table name given to MyDataSet, even though
        ' the rows come from the financials table.
        Grd_ST_No_Fin_Yes.DataMember = "saletax_m"
        Grd_ST_No_Fin_Yes.RowHeadersVisible = False

        ' This is the same header check as the first grid, but against the stocks table.
        DS = MyDataSet("select saletax_m.saletaxm_id, vouchertype.vouchertype_name, saletax_m.Display_Id, saletax_m.dated " & _
                       " FROM saletax_m inner join vouchertype on saletax_m.VoucherType_Id= vouchertype.vouchertype_id " & _
                       " where saletax_m.companies_id = " & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_Id & " and  saletaxm_id not in (select m_id from " & StocksTable_Name & ")", "saletax_m")
        Grd_ST_Yes_Stk_No.DataSource = Nothing
        Grd_ST_Yes_Stk_No.DataMember = Nothing
        Grd_ST_Yes_Stk_No.DataSource = DS
        Grd_ST_Yes_Stk_No.DataMember = "saletax_m"
        Grd_ST_Yes_Stk_No.RowHeadersVisible = False

        ' These are all stock columns for rows whose m_id is not a header of this company and
        ' year.
        DS = MyDataSet("select * from " & StocksTable_Name & " where m_id not in (select saletax_m.saletaxm_id FROM saletax_m where saletax_m.companies_id=" & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_Id & ")", "saletax_m")
        Grd_ST_No_Stk_Yes.DataSource = Nothing
        Grd_ST_No_Stk_Yes.DataMember = Nothing
        Grd_ST_No_Stk_Yes.DataSource = DS
        Grd_ST_No_Stk_Yes.DataMember = "saletax_m"
        Grd_ST_No_Stk_Yes.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Each dot-separated part is wrapped in backticks and any backtick inside it is doubled. For
    ''' example, db.sales`x becomes `db`.`sales``x`, so a schema-qualified name stays valid MySQL.
    ''' </summary>
    Private Function QuoteIdentifier(ByVal Name As String) As String
        Dim Parts() As String = Name.Split("."c)
        For i As Integer = 0 To Parts.Length - 1
            Parts(i) = "`" & Parts(i).Replace("`", "``") & "`"
        Next
        Return String.Join(".", Parts)
    End Function
End Class
