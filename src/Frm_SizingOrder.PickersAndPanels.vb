' Runs the form's customer lookup, its setup grid, three pickers and the movable, resizable
' Flp_Master panel. Pressing Enter in the customer id box fills the customer fields, and each
' picker reloads its list from customer_type whenever it drops down; both are filtered by the
' selected company and fiscal year. Dragging the move or resize button changes the panel live
' through the shared dragging, beginX and beginY fields. Releasing the mouse saves the panel's
' bounds per user and voucher type in vouchertype_sizelocation. Double-clicking the setup grid
' edits one setting and writes it straight to vouchertype_sizingorder.
Option Explicit On
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SizingOrder
    Inherits System.Windows.Forms.Form

    Private Sub Txt_CustId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_CustId.KeyPress
        ' Acts only on Enter (character 13) when the typed id converts to a value other than
        ' Nothing; And does not short-circuit, so both sides are always evaluated. The query
        ' matches display_id, the number typed, rather than customer_id.
        If Asc(e.KeyChar) = 13 And MyConvertToDecimal(Txt_CustId.Text) <> Nothing Then
            Dim ObjCmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type' FROM            customers LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.display_id=" & MyConvertToDecimal(sender.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") ", conn)
            Dim aptr As New MySql.Data.MySqlClient.MySqlDataAdapter(ObjCmd)
            Dim ds As New DataSet
            aptr.Fill(ds, "customers")
            ' Only the first matching row is used; with no match every customer field is cleared
            ' so values from an earlier lookup do not remain.
            If ds.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Customer.MyId = ds.Tables(0).Rows(0).Item("id")
                SlcMultiCombo_Customer.MyText = ds.Tables(0).Rows(0).Item("name")
                Txt_CustomerCellNo.Text = ds.Tables(0).Rows(0).Item("Contact").ToString()
                Txt_CustomerDetail.Text = ds.Tables(0).Rows(0).Item("Address").ToString()
            Else
                SlcMultiCombo_Customer.MyId = ""
                SlcMultiCombo_Customer.MyText = ""
                Txt_CustomerCellNo.Text = ""
                Txt_CustomerDetail.Text = ""
            End If
            ' Keeping focus and selecting the text lets the next id be typed straight over the
            ' current one.
            sender.Focus()
            sender.SelectAll()
        End If
    End Sub
    Private Sub Grd_Results_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_Results.RowEnter
        ' RowIndex is zero-based, so entering the first row shows 1.
        ToolStripLabel8.Text = e.RowIndex + 1
    End Sub
    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt is the setting name from column 0 and the default answer is the current value
        ' from column 1.
        Dim obj As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' Cancelling returns an empty string, which VB treats as equal to Nothing, so nothing is
        ' saved.
        If obj <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = obj
            ' Column 0 supplies the column name to set, so each grid row maps to one column of
            ' vouchertype_sizingorder; Me.Tag supplies the voucher type id and the new value goes
            ' in as a parameter.
            Dim ObjCmd As New MySqlCommand("update vouchertype_sizingorder set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@Value where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
            ObjCmd.Parameters.AddWithValue("@Value", obj)
            ObjCmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Cmd_MoveFlpMaster_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'begin dragging
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub
    Private Sub Cmd_MoveFlpMaster_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'move control
        If dragging Then
            ' Shifts the button by how far the pointer moved from its press point. It then places
            ' the panel at the button's bottom-right corner, the label on the panel and the resize
            ' button at the panel's bottom-right, so all of them travel together. Example: a 20x20
            ' button at (10,10) puts the panel at (30,30).
            Cmd_MoveFlpMaster.Location = New Point(Cmd_MoveFlpMaster.Location.X + e.X - beginX, Cmd_MoveFlpMaster.Location.Y + e.Y - beginY)
            Flp_Master.Location = New Point(Cmd_MoveFlpMaster.Location.X + Cmd_MoveFlpMaster.Width, Cmd_MoveFlpMaster.Location.Y + Cmd_MoveFlpMaster.Height)
            ULabelX1.Location = Flp_Master.Location
            Cmd_ResizeFlpMaster.Left = Flp_Master.Left + Flp_Master.Width - 0
            Cmd_ResizeFlpMaster.Top = Flp_Master.Top + Flp_Master.Height - 0
            Cmd_ResizeFlpMaster.BringToFront()
            Refresh()
        End If
    End Sub
    Private Sub Cmd_MoveFlpMaster_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'stop dragging
        dragging = False
        ' Looks for a saved layout row for this login, voucher type and object 1 to choose between
        ' update and insert.
        Dim ds As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=1 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If ds.Tables(0).Rows.Count > 0 Then
            ' Width is saved 230 smaller unless the menu button reads "Hide &Menu", so an 900-wide
            ' panel is stored as 670. Right and bottom are gaps to the parent's edges: a parent
            ' 1000 wide with the panel at left 50 and width 800 gives right 150.
            Dim objCmd As New MySqlCommand("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Master.Width, Flp_Master.Width - 230) & ",Height=" & Flp_Master.Height & ",Top=" & Flp_Master.Top & ",`Left`=" & Flp_Master.Left & ",`right`=" & Flp_Master.Parent.Width - (Flp_Master.Width + Flp_Master.Left) & ",`bottom`=" & Flp_Master.Parent.Height - (Flp_Master.Height + Flp_Master.Top) & " where object_id=1 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name=@UserName)", conn)
            objCmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            objCmd.ExecuteNonQuery()
        Else
            ' The insert writes the same values as the update, taking the user id from the login
            ' name.
            Dim objCmd As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values ((select user_id from users where user_name=@UserName)," & Me.Tag & ",1," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Master.Width, Flp_Master.Width - 230) & "," & Flp_Master.Height & "," & Flp_Master.Top & "," & Flp_Master.Left & "," & Flp_Master.Parent.Width - (Flp_Master.Width + Flp_Master.Left) & "," & Flp_Master.Parent.Height - (Flp_Master.Height + Flp_Master.Top) & ") ", conn)
            objCmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            objCmd.ExecuteNonQuery()
        End If

    End Sub
    Private Sub Cmd_ResizeFlpMaster_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'begin dragging
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub
    Private Sub Cmd_ResizeFlpMaster_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'move control
        If dragging Then
            Cmd_ResizeFlpMaster.Location = New Point(Cmd_ResizeFlpMaster.Location.X + e.X - beginX, Cmd_ResizeFlpMaster.Location.Y + e.Y - beginY)
            ' Sizes the panel so its bottom-right corner meets the handle's top-left: with the
            ' handle at (900,600) and the panel at (100,50), the panel becomes 800x550.
            Flp_Master.Size = New Size(Cmd_ResizeFlpMaster.Location.X - Flp_Master.Left, Cmd_ResizeFlpMaster.Location.Y - Flp_Master.Top)
            Refresh()
        End If
    End Sub
    Private Sub Cmd_ResizeFlpMaster_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'stop dragging
        dragging = False
        Dim ds As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=1 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If ds.Tables(0).Rows.Count > 0 Then
            ' Unlike the move handler, right and bottom here are the panel's far-edge coordinates
            ' rather than gaps to the parent: left 50 and width 800 store right 850.
            Dim objCmd As New MySqlCommand("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Master.Width, Flp_Master.Width - 230) & ",Height=" & Flp_Master.Height & ",Top=" & Flp_Master.Top & ",`Left`=" & Flp_Master.Left & ",`right`=" & Flp_Master.Width + Flp_Master.Left & ",`bottom`=" & Flp_Master.Height + Flp_Master.Top & " where object_id=1 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name=@UserName)", conn)
            objCmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            objCmd.ExecuteNonQuery()
        Else
            Dim objCmd As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values ((select user_id from users where user_name=@UserName)," & Me.Tag & ",1," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Master.Width, Flp_Master.Width - 230) & "," & Flp_Master.Height & "," & Flp_Master.Top & "," & Flp_Master.Left & "," & Flp_Master.Width + Flp_Master.Left & "," & Flp_Master.Height + Flp_Master.Top & ") ", conn)
            objCmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            objCmd.ExecuteNonQuery()
        End If
    End Sub
    Private Function MyConvertToCurrency(ByVal DecimalFigure As Decimal) As String
        On Error GoTo Errgo
        Dim Zeros As String
        Zeros = New String("0"c, 2) ' fill string with 2 "0"s 

        ' The 2 = 0 test is always false, so the pattern has group separators and two decimals:
        ' 1234.5 becomes "1,234.50".
        Return Format(Decimal.Parse(MyConvertToDecimal(DecimalFigure)), "###,###,###,###,##0" & IIf(2 = 0, "", "." & Zeros))
Errgo:
        ' Any conversion or formatting error lands here and returns 0, which the String return
        ' type turns into "0".
        Return 0
    End Function
    Private Sub SlcMultiCombo_BeamBrand_Dropdown() Handles SlcMultiCombo_BeamBrand.Dropdown
        ' Does nothing until both company and fiscal year hold numeric ids, because both are
        ' concatenated into the query.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then
        Else
            ' Rebuilds the list on every dropdown: postable customer types for the chosen year and
            ' company, whose names contain the typed text, limited to the BeamBrand_VoucherTypeId
            ' list and sorted by name.
            Dim ObjCmd As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.ispostable=1 and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & " and customertype_name like @Name and customer_type.vouchertype_id in (" & BeamBrand_VoucherTypeId & ")  order by customer_type.customertype_name", conn)
            ' Single quotes are stripped and the text is wrapped in % so LIKE matches it anywhere
            ' in the name; empty text matches every name.
            ObjCmd.Parameters.AddWithValue("@Name", "%" & Replace(SlcMultiCombo_BeamBrand.MyText, "'", "") & "%")
            Dim dv As New DataTable
            Dim aptr As New MySqlDataAdapter
            aptr.SelectCommand = ObjCmd
            aptr.Fill(dv)
            SlcMultiCombo_BeamBrand.Table = dv
            SlcMultiCombo_BeamBrand.DisplayMember = "id"
            ' The picker shows both Id and Name, with Id as its display member.
            SlcMultiCombo_BeamBrand.ColumnsToDisplay = {"Id", "Name"}
        End If
    End Sub
    Private Sub SlcMultiCombo_YarnBrand_Dropdown() Handles SlcMultiCombo_YarnBrand.Dropdown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then
        Else
            ' Same filtering as the beam brand picker, limited to the YarnBrand_VoucherTypeId
            ' list.
            Dim ObjCmd As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.ispostable=1 and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & " and customertype_name like @Name and customer_type.vouchertype_id in (" & YarnBrand_VoucherTypeId & ")  order by customer_type.customertype_name", conn)
            ObjCmd.Parameters.AddWithValue("@Name", "%" & Replace(SlcMultiCombo_YarnBrand.MyText, "'", "") & "%")
            Dim dv As New DataTable
            Dim aptr As New MySqlDataAdapter
            aptr.SelectCommand = ObjCmd
            aptr.Fill(dv)
            SlcMultiCombo_YarnBrand.Table = dv
            SlcMultiCombo_YarnBrand.DisplayMember = "id"
            SlcMultiCombo_YarnBrand.ColumnsToDisplay = {"Id", "Name"}
        End If
    End Sub
    Private Sub SlcMultiCombo_YarnCount_Dropdown() Handles SlcMultiCombo_YarnCount.Dropdown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then
        Else
            ' Same filtering again, limited to the YarnCount_VoucherTypeId list.
            Dim ObjCmd As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.ispostable=1 and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & " and customertype_name like @Name and customer_type.vouchertype_id in (" & YarnCount_VoucherTypeId & ")  order by customer_type.customertype_name", conn)
            ObjCmd.Parameters.AddWithValue("@Name", "%" & Replace(SlcMultiCombo_YarnCount.MyText, "'", "") & "%")
            Dim dv As New DataTable
            Dim aptr As New MySqlDataAdapter
            aptr.SelectCommand = ObjCmd
            aptr.Fill(dv)
            SlcMultiCombo_YarnCount.Table = dv
            SlcMultiCombo_YarnCount.DisplayMember = "id"
            SlcMultiCombo_YarnCount.ColumnsToDisplay = {"Id", "Name"}
        End If
    End Sub
End Class
