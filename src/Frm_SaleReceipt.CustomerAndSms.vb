' Looks up customers, chart-of-account entries, buildings and zones for the sale receipt form, and
' queues receipt text messages for selected grid rows. Each lookup filters by the fiscal year and
' company in Cmb_FiscalYear and Cmb_Company and runs on the shared connection conn. It copies the
' first matching row into the form's multi-column combos and text boxes, or clears them when
' nothing matches. The SMS path first checks the current user's Print right for the voucher type
' in the form's Tag. It then builds a preview of qualifying rows, asks for confirmation and
' inserts one sms row per qualifying row.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Management
Imports BarcodeLib
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the customer whose Display_id equals the number in Txt_CustId, limited to the party
    ''' voucher types and, when LetterHead_Id is nonzero, to that letterhead.
    ''' Multidimensional_Address chooses which of two queries runs.
    ''' </summary>
    Private Sub show_CustDetails()
        ' With 0 the address comes from customer_address; any other value uses customer_address1
        ' plus the building name.
        If Multidimensional_Address = 0 Then
            ' Party_VoucherTypeId goes inside IN (...), so it can hold a comma-separated list. The
            ' IIf adds no letterhead condition when LetterHead_Id is 0.
            Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.Display_id=" & MyConvertToDecimal(Txt_CustId.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id) & "", conn)
            Dim da As New MySqlDataAdapter(cmd)
            Dim ds As New DataSet
            da.Fill(ds, "customers")
            ' Only the first row is used if several customers share the display id.
            If ds.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Customer.MyId = ds.Tables(0).Rows(0)("id")
                SlcMultiCombo_Customer.MyText = ds.Tables(0).Rows(0)("name")
                Txt_CustomerCellNo.Text = ds.Tables(0).Rows(0)("Contact")
                Txt_CustomerDetail.Text = ds.Tables(0).Rows(0)("Address")
                ' Cust Type comes through a left outer join and can be null, so it is mapped to an
                ' empty string.
                Txt_CustType.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("Cust Type")), "", ds.Tables(0).Rows(0)("Cust Type"))
                Cmb_LetterHead.SelectedValue = ds.Tables(0).Rows(0)("Hid")
            Else
                ' No match clears every customer field, so details from an earlier customer are
                ' not left on screen.
                SlcMultiCombo_Customer.MyId = ""
                SlcMultiCombo_Customer.MyText = ""
                Txt_CustomerCellNo.Text = ""
                Txt_CustomerDetail.Text = ""
                Txt_CustType.Text = ""
                Cmb_LetterHead.SelectedIndex = -1
            End If
        Else 'Multiple Addresses
            ' customer_type is joined twice; the alias Buildings resolves Building_id to a name
            ' from the same type table.
            Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address1 AS Address, Buildings.customertype_name as 'Building'  ,customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                                 " FROM customers " & _
                                 " LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id " & _
                                 " LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                                 " left outer JOIN customer_type Buildings ON customers.Building_id = Buildings.customertype_id " & _
                                 " WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.Display_id=" & MyConvertToDecimal(Txt_CustId.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id) & "", conn)
            Dim da As New MySqlDataAdapter(cmd)
            Dim ds As New DataSet
            da.Fill(ds, "customers")
            If ds.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Customer.MyId = ds.Tables(0).Rows(0)("id")
                SlcMultiCombo_Customer.MyText = ds.Tables(0).Rows(0)("name")
                Txt_CustomerCellNo.Text = ds.Tables(0).Rows(0)("Contact")
                ' Address and building are joined with a space, so "Street 5" and "Block A" give
                ' "Street 5 Block A".
                Txt_CustomerDetail.Text = ds.Tables(0).Rows(0)("Address") & " " & ds.Tables(0).Rows(0)("Building")
                Txt_CustType.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("Cust Type")), "", ds.Tables(0).Rows(0)("Cust Type"))
                Cmb_LetterHead.SelectedValue = ds.Tables(0).Rows(0)("Hid")
            Else
                SlcMultiCombo_Customer.MyId = ""
                SlcMultiCombo_Customer.MyText = ""
                Txt_CustomerCellNo.Text = ""
                Txt_CustomerDetail.Text = ""
                Txt_CustType.Text = ""
                Cmb_LetterHead.SelectedIndex = -1
            End If
        End If
        ' Returns focus to the id box with its text selected, so the next id can be typed straight
        ' over it.
        Txt_CustId.Focus()
        Txt_CustId.SelectAll()
    End Sub

    ''' <summary>
    ''' Pressing Enter runs the same customer query as show_CustDetails, using the pressed box's own
    ''' text, but fills only the find combo.
    ''' </summary>
    Private Sub Txt_CustFindId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_CustFindId.KeyPress
        ' Keys.Enter has the value 13, the character code of the Enter key, so this test matches
        ' Enter.
        If Asc(e.KeyChar) = Keys.Enter Then
            Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.display_id=" & MyConvertToDecimal(sender.Text) & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id) & "", conn)
            Dim da As New MySqlDataAdapter(cmd)
            Dim ds As New DataSet
            da.Fill(ds, "customers")
            If ds.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_CustomerFind.MyId = ds.Tables(0).Rows(0)("id")
                SlcMultiCombo_CustomerFind.MyText = ds.Tables(0).Rows(0)("name")
            Else
                SlcMultiCombo_CustomerFind.MyId = ""
                SlcMultiCombo_CustomerFind.MyText = ""
            End If
            sender.Focus()
            sender.SelectAll()
        End If
    End Sub

    Private Sub makeTableLayoutPanelReadOnly(ByVal tblPanel As TableLayoutPanel)
    End Sub

    Private Sub dispose_ROPanel()
    End Sub
    Private Sub Txt_ForwardToAnotherAccountFindId_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_ForwardToAnotherAccountFindId.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Matches coa_id directly rather than a display id, through the MyDataSet helper.
            Dim ds As DataSet = MyDataSet("SELECT * from coa WHERE fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND companies_id = " & Cmb_Company.SelectedValue & " and coa_id=" & MyConvertToDecimal(sender.text) & "", "Coa")
            If ds.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_ForwardToAnotherAccountFind.MyId = ds.Tables(0).Rows(0)("coa_id")
                SlcMultiCombo_ForwardToAnotherAccountFind.MyText = ds.Tables(0).Rows(0)("coa_name")
            Else
                SlcMultiCombo_ForwardToAnotherAccountFind.MyId = ""
                SlcMultiCombo_ForwardToAnotherAccountFind.MyText = ""
            End If
            sender.Focus()
            sender.SelectAll()
        End If

    End Sub
    ''' <summary>
    ''' Reloads the building list each time the combo drops down, keeping only names that contain
    ''' the typed text. The method exits when either the fiscal year or the company selection is not
    ''' numeric.
    ''' </summary>
    Private Sub SlcMultiCombo_BuildingFind_Dropdown() Handles SlcMultiCombo_BuildingFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' FROM customer_type WHERE customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.company_id = " & Cmb_Company.SelectedValue & " and vouchertype_id=" & BuildingVoucherType_Id & " and (customer_type.customertype_name like @name)", conn)
        ' The typed text is wrapped in % wildcards for a contains match, and single quotes are
        ' removed, so "Block'A" becomes "%BlockA%".
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_BuildingFind.MyText, "'", "") & "%")
        Dim dt_BuildingFind As New DataTable
        Dim da_BuildingFind As New MySqlDataAdapter
        da_BuildingFind.SelectCommand = cmd
        da_BuildingFind.Fill(dt_BuildingFind)
        SlcMultiCombo_BuildingFind.Table = dt_BuildingFind
        ' DisplayMember is Id, so the box shows the chosen id while the list shows both Id and
        ' Name.
        SlcMultiCombo_BuildingFind.DisplayMember = "Id"
        SlcMultiCombo_BuildingFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    Private Sub SlcMultiCombo_ZoneFind_Dropdown() Handles SlcMultiCombo_ZoneFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Works like the building lookup, but also requires ispostable=1 and uses
        ' ZoneVoucherType_Id.
        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name as 'Name' " & _
                                    "FROM customer_type " & _
                                    "WHERE ispostable=1 and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.company_id = " & Cmb_Company.SelectedValue & " " & _
                                    "and vouchertype_id=" & ZoneVoucherType_Id & " and (customer_type.customertype_name like @name)", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_ZoneFind.MyText, "'", "") & "%")
        Dim dt_ZoneFind As New DataTable
        Dim da_ZoneFind As New MySqlDataAdapter
        da_ZoneFind.SelectCommand = cmd
        da_ZoneFind.Fill(dt_ZoneFind)
        SlcMultiCombo_ZoneFind.Table = dt_ZoneFind
        SlcMultiCombo_ZoneFind.DisplayMember = "Id"
        SlcMultiCombo_ZoneFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    Private Sub Tb_ActionSMS_Click(sender As Object, e As EventArgs) Handles Tb_ActionSMS.Click
        SMSqMultiple()
    End Sub
    Private Sub SMSqMultiple()
        'Check Rights----------------------------
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no row matches, ExecuteScalar returns Nothing, which becomes 0 as an Integer and so
        ' ends in the refusal.
        Dim HasRights As Integer = cmd_rights.ExecuteScalar
        If HasRights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        Dim i, j As Integer
        Dim sms As String = ""
        ' The first pass only builds the preview text; nothing is written here.
        For i = 0 To Grd_Results.RowCount - 1
            Dim isSelected As Boolean = Grd_Results.Rows(i).Cells("Selected").Value
            ' A row qualifies when it is ticked, its cell number is 11 characters long and it
            ' starts with "03". For example, "03001234567" qualifies, but "3001234567" (10
            ' characters) does not.
            If isSelected And Len(Grd_Results.Rows(i).Cells("Cell No").Value) = 11 And Mid(Grd_Results.Rows(i).Cells("Cell No").Value.ToString, 1, 2) = "03" Then
                ' ChqDated_Visible 0 shows the entry Date; any other value shows the cheque date
                ' column.
                If ChqDated_Visible = 0 Then
                    sms = sms & vbCrLf & "Dated: " & Grd_Results.Rows(i).Cells("Date").Value
                Else
                    sms = sms & vbCrLf & "Dated: " & Grd_Results.Rows(i).Cells("Chq. Date").Value
                End If
                ' The cheque detail appears only when ChqDetail_Visible is exactly 1.
                If ChqDetail_Visible = 1 Then
                    sms = sms & vbTab & "Chq Detail: " & Grd_Results.Rows(i).Cells("Chq. Detail").Value
                End If
                sms = sms & vbTab & "Amount: " & Grd_Results.Rows(i).Cells("Chq Amount").Value
            End If
        Next
        ' With no qualifying rows, no prompt is shown and nothing is queued.
        If Len(sms) = 0 Then Exit Sub
        ' MsgBox returns a MsgBoxResult; its Yes value equals DialogResult.Yes (6), so the
        ' comparison below works.
        Dim result As Integer = MsgBox("Do you want to send Receipt-SMS to the following ?" & vbCrLf & sms, vbYesNo + vbQuestion)
        '~~~~~~~~~~~~~Sending SMS
        If result = DialogResult.Yes Then
            ' The second pass repeats the same filter, so the queued rows match the preview as
            ' long as the grid has not changed.
            For j = 0 To Grd_Results.RowCount - 1
                Dim isSelected As Boolean = Grd_Results.Rows(j).Cells("Selected").Value
                If isSelected And Len(Grd_Results.Rows(j).Cells("Cell No").Value) = 11 And Mid(Grd_Results.Rows(j).Cells("Cell No").Value.ToString, 1, 2) = "03" Then
                    ' The message always uses the entry Date column, even when the preview showed
                    ' the cheque date.
                    Dim message As String = "Dear Sir," & vbCrLf & "GARRETO has received Rs." & Grd_Results.Rows(j).Cells("Chq Amount").Value & " from " & Grd_Results.Rows(j).Cells("Party").Value & " [" & Grd_Results.Rows(j).Cells("Party Id").Value & "] against receipt # " & Grd_Results.Rows(j).Cells("Trans Id").Value & " dated " & Grd_Results.Rows(j).Cells("Date").Value & vbCrLf & "For further information call: 000-55501000 / 55501001"
                    ' Each row gets its own id from NextAvailableID. The number and text are
                    ' passed as parameters, and the row is only stored in the sms table for
                    ' another process to send.
                    Dim cmdSMSq As New MySqlCommand("insert into sms (sms_id,number,message)values (" & NextAvailableID("sms", "sms_id", "") & ",@number,@message)", conn)
                    cmdSMSq.Parameters.AddWithValue("@number", Grd_Results.Rows(j).Cells("Cell No").Value.ToString)
                    cmdSMSq.Parameters.AddWithValue("@message", message)
                    cmdSMSq.ExecuteNonQuery()
                End If
            Next
            ' The success message appears after the loop, however many rows were inserted.
            MessageBox.Show("SMS Sent to SMS-Engine successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
