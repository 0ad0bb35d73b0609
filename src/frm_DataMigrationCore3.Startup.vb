' Runs when the form is shown. It first checks that the logged-in user has the "Open" right for
' the voucher type whose id is held in Tag, and closes the form if they do not. It then fills the
' fiscal-year and company combos and loads three grids with the voucher types linked to items,
' transactions and customers for the selected company and year. The combos must be filled and
' selected first, because the grid queries read their SelectedValue. The third grid column holds
' an Excel file path, picked by double-clicking a cell on the items grid. The menu button toggles
' the main window's side panel and keeps that button's caption in step on every open form.
Imports CrystalDecisions.CrystalReports.Engine
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.File


Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    Private Sub Frm_HandleCreated(sender As Object, e As System.EventArgs) Handles Me.HandleCreated
        ' Places the form at the top-left of the main window and sizes it to the main window's
        ' display area less 7 pixels each way.
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_SaleTaxInvoice_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim myds, dtvouchertypeitems, dtvouchertypetrans, dtvouchertypecust As DataSet
        ' Stops if the handle is gone, for example after the form has been disposed.
        If Not Me.Created Then Exit Sub
        ' Lets pending paint messages run so the form draws before the database queries block the
        ' UI thread.
        Application.DoEvents()
        ' Returns a row only when the user named in the login box holds the "Open" access type for
        ' this voucher type. Backslashes and single quotes in the name are doubled so the MySQL
        ' string literal still parses.
        myds = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights" &
                   " INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" &
                   " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" &
                   " AND (rights.user_id = (select user_id from users where user_name='" & Connect_to_Application.Txt_Id.Text.Replace("\", "\\").Replace("'", "''") & "') )" &
                   " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))" _
                    , "rights")
        If myds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' The form is disposed and the sub exits, so none of the setup below runs for a user
            ' without access.
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        Lbl_FormCaption.Text = Text
        Cursor.Current = Cursors.WaitCursor
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        fill_fiscalyear()
        ' When the fiscal year is bound, the combo is locked to FiscalYear_id. Otherwise it starts
        ' on the global fiscal year. Companies follow the same rule just below.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        fill_Companies()
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        '' Setup VoucherType
        Setup_VoucherType()

        '' Setup VoucherType for Items
        Grd_VType_Items.ColumnCount = 0
        ' Each grid has three read-only text columns. Setting ColumnCount to 0 first removes any
        ' earlier columns, so showing the form again does not duplicate them.
        CreateTextBoxCol(Grd_VType_Items, "Module Id", True, 0)
        CreateTextBoxCol(Grd_VType_Items, "Module Name", True, 0)
        CreateTextBoxCol(Grd_VType_Items, "Import from Excel file", True, 0)

        ' Lists the voucher types linked to items for the chosen company and fiscal year. Both
        ' SelectedValue values are placed straight into the SQL, so the combos must already hold
        ' numeric selections.
        dtvouchertypeitems = MyDataSet("select vouchertype_item.vouchertype_id,vouchertype.vouchertype_name from vouchertype_item" &
            " inner join vouchertype on vouchertype.vouchertype_id=vouchertype_item.vouchertype_id" &
            " where vouchertype_item.company_id=" & Cmb_Company.SelectedValue & " and vouchertype_item.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "vouchertype_item")
        For I As Integer = 0 To dtvouchertypeitems.Tables(0).Rows.Count - 1
            Dim row As DataRow = dtvouchertypeitems.Tables(0).Rows(I)
            ' Only two values are passed, so the "Import from Excel file" cell stays empty. For
            ' example, id 5 named Sales becomes the row [5, Sales, empty].
            Grd_VType_Items.Rows.Add(row.Item("vouchertype_id"), row.Item("vouchertype_name"))
            row = Nothing
        Next
        Set_GridColumnAutoSizeMode(Grd_VType_Items)
        Grd_VType_Items.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_VType_Items.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Grd_VType_Items.RowHeadersVisible = False
        '' Setup VoucherType for Trans
        Grd_VType_Trans.ColumnCount = 0
        CreateTextBoxCol(Grd_VType_Trans, "Module Id", True, 0)
        CreateTextBoxCol(Grd_VType_Trans, "Module Name", True, 0)
        CreateTextBoxCol(Grd_VType_Trans, "Import from Excel file", True, 0)
        ' Same pattern as the items grid, but read from vouchertype_trans.
        dtvouchertypetrans = MyDataSet("select vouchertype_trans.vouchertype_id,vouchertype.vouchertype_name from vouchertype_trans" &
            " inner join vouchertype on vouchertype.vouchertype_id=vouchertype_trans.vouchertype_id" &
            " where vouchertype_trans.company_id=" & Cmb_Company.SelectedValue & " and vouchertype_trans.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "vouchertype_trans")
        For I As Integer = 0 To dtvouchertypetrans.Tables(0).Rows.Count - 1
            Dim row As DataRow = dtvouchertypetrans.Tables(0).Rows(I)
            Grd_VType_Trans.Rows.Add(row.Item("vouchertype_id"), row.Item("vouchertype_name"))
            row = Nothing
        Next
        Set_GridColumnAutoSizeMode(Grd_VType_Trans)
        Grd_VType_Trans.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_VType_Trans.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Grd_VType_Trans.RowHeadersVisible = False

        '' Setup VoucherType for Cust
        Grd_VType_Cust.ColumnCount = 0
        CreateTextBoxCol(Grd_VType_Cust, "Module Id", True, 0)
        CreateTextBoxCol(Grd_VType_Cust, "Module Name", True, 0)
        CreateTextBoxCol(Grd_VType_Cust, "Import from Excel file", True, 0)

        ' Same pattern again, read from vouchertype_cust.
        dtvouchertypecust = MyDataSet("select vouchertype_cust.vouchertype_id,vouchertype.vouchertype_name from vouchertype_cust" &
               " inner join vouchertype on vouchertype.vouchertype_id=vouchertype_cust.vouchertype_id" &
               " where vouchertype_cust.company_id=" & Cmb_Company.SelectedValue & " and vouchertype_cust.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "vouchertype_cust")
        For I As Integer = 0 To dtvouchertypecust.Tables(0).Rows.Count - 1
            Dim row As DataRow = dtvouchertypecust.Tables(0).Rows(I)
            Grd_VType_Cust.Rows.Add(row.Item("vouchertype_id"), row.Item("vouchertype_name"))
            row = Nothing
        Next
        Set_GridColumnAutoSizeMode(Grd_VType_Cust)
        Grd_VType_Cust.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_VType_Cust.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Grd_VType_Cust.RowHeadersVisible = False
    End Sub
    ''' <summary>
    ''' Only checks that both combos hold numeric values. Past those checks it does nothing further.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
    End Sub
    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub tb_Close_Click(sender As System.Object, e As System.EventArgs) Handles tb_Close.Click
        ' When just two forms are open, this one and one other, the left padding of 230 and the
        ' side panel are restored as the form closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
    End Sub
    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click

        ' The visibility of TableLayoutPanel1 decides the direction. A padding of 230 reserves
        ' room for the panel, and 0 gives the full width back to child forms.
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As New Padding
            p.Left = 0
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Searches only each form's top-level controls, skipping the main window. On the first control
    ''' whose name matches, it sets the text and then re-lays out that form. Exit For leaves only
    ''' the inner loop, so every form is still visited.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ControlName As String, NewText As String)
        For Each f As Form In My.Application.OpenForms
            If UCase(f.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In f.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        ' With cascading on, the main window cascades all child windows, once per
                        ' matching form. Otherwise the form is resized to fill the main display
                        ' area, the same way as in HandleCreated.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            f.Left = 0
                            f.Top = 0
                            f.Width = mdiMain.DisplayRectangle.Width - 7

                            f.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub Grd_VType_Items_DoubleClick(sender As Object, e As EventArgs) Handles Grd_VType_Items.DoubleClick
        Dim ofd As OpenFileDialog
        Dim FileColIdx As Integer
        Dim HeaderValue As String

        ' X is -1 when there is no current cell, which the check below catches.
        FileColIdx = Grd_VType_Items.CurrentCellAddress.X
        If FileColIdx < 0 Then Exit Sub

        HeaderValue = Grd_VType_Items.Columns(FileColIdx).HeaderText
        ' Only the file column opens the dialog. The filter accepts .xls, .xlsx and any other
        ' extension that begins with .xls.
        If HeaderValue = "Import from Excel file" Then

            ofd = New OpenFileDialog
            ofd.Filter = "Excel Files|*.xls*"
            ofd.ShowDialog()

            ' A cancelled dialog leaves FileName empty, so the cell keeps its old value.
            If ofd.FileName = "" Then
                ofd.Dispose()
                Exit Sub
            End If
            ' Writes the chosen path into the current cell, which is the file column checked
            ' above.
            Grd_VType_Items.Rows(Grd_VType_Items.CurrentCellAddress.Y).Cells(Grd_VType_Items.CurrentCellAddress.X).Value = ofd.FileName
            ofd.Dispose()
        End If
    End Sub

End Class
