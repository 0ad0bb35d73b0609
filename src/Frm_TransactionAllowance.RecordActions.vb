' Handles the record actions of the transaction allowance form: saving and deleting its detail
' rows, checking user rights before edit, delete and search, moving between records, and filling
' its combo boxes. Each Save_Detail_ routine walks one selection grid and inserts one row per grid
' row, keyed by the id in Txt_TransAllowanceId. Edit, delete and find first query the rights table
' for the form's voucher type, taken from Me.Tag, and the logged-in user name, and stop on a zero
' result. Navigation keeps RowPosition inside the rows of ds_TransAllowance's first table view and
' hands it to Fill_All, which the delete path also calls to redisplay.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_TransactionAllowance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one transallowance_item row per row of Grd_ItemSelected; an empty grid inserts
    ''' nothing.
    ''' </summary>
    Private Sub Save_Detail_Item()
        For i As Integer = 0 To Grd_ItemSelected.RowCount - 1 Step 1
            Dim MyTableArray As Object(,)
            ' Only the first two rows and columns of this array are used: row 0 holds the column
            ' names and row 1 holds the matching values.
            MyTableArray = New Object(2, 2) {}
            MyTableArray(0, 0) = "TransAllowance_Id"
            MyTableArray(1, 0) = Txt_TransAllowanceId.Text
            MyTableArray(0, 1) = "Item_Id"
            ' The item id comes from the first cell of the grid row.
            MyTableArray(1, 1) = Grd_ItemSelected.Rows(i).Cells(0).Value

            Dim strsql As String = ""
            Dim strValues As String = ""
            ' Builds the column list and the matching parameter list, so the two entries give
            ' "TransAllowance_Id,Item_Id" and "@TransAllowance_Id,@Item_Id"; the comma is added
            ' only once a name is already present.
            For p As Integer = 0 To 1 Step 1
                strsql += IIf(strsql = "", "", ",") & MyTableArray(0, p)
                strValues += IIf(strValues = "", "", ",") & "@" & MyTableArray(0, p)
            Next
            Dim MyComm As New MySqlCommand("insert into transallowance_item (" & strsql & ") values (" & strValues & ")", conn)
            ' Binds each value under the same "@" name used in the values list, so the names in
            ' both loops must stay identical.
            For p As Integer = 0 To 1 Step 1
                MyComm.Parameters.AddWithValue("@" & MyTableArray(0, p), MyTableArray(1, p))
            Next
            ' Runs once per grid row, so a grid of three rows sends three separate inserts.
            MyComm.ExecuteNonQuery()
            MyTableArray = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Follows the same steps as Save_Detail_Item, but reads Grd_ItemClassesSelected and writes to
    ''' transallowance_itemhead, still under the column name Item_Id.
    ''' </summary>
    Private Sub Save_Detail_ItemClasses()
        For i As Integer = 0 To Grd_ItemClassesSelected.RowCount - 1 Step 1
            Dim MyTableArray As Object(,)
            MyTableArray = New Object(2, 2) {}
            MyTableArray(0, 0) = "TransAllowance_Id"
            MyTableArray(1, 0) = Txt_TransAllowanceId.Text
            MyTableArray(0, 1) = "Item_Id"
            MyTableArray(1, 1) = Grd_ItemClassesSelected.Rows(i).Cells(0).Value

            Dim strsql As String = ""
            Dim strValues As String = ""
            For p As Integer = 0 To 1 Step 1
                strsql += IIf(strsql = "", "", ",") & MyTableArray(0, p)
                strValues += IIf(strValues = "", "", ",") & "@" & MyTableArray(0, p)
            Next
            Dim MyComm As New MySqlCommand("insert into transallowance_itemhead (" & strsql & ") values (" & strValues & ")", conn)
            For p As Integer = 0 To 1 Step 1
                MyComm.Parameters.AddWithValue("@" & MyTableArray(0, p), MyTableArray(1, p))
            Next
            MyComm.ExecuteNonQuery()
            MyTableArray = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Follows the same steps as Save_Detail_Item, but reads Grd_ItemCategoriesSelected and writes
    ''' to transallowance_itemcategory, also under the column name Item_Id.
    ''' </summary>
    Private Sub Save_Detail_ItemCategories()
        For i As Integer = 0 To Grd_ItemCategoriesSelected.RowCount - 1 Step 1
            Dim MyTableArray As Object(,)
            MyTableArray = New Object(2, 2) {}
            MyTableArray(0, 0) = "TransAllowance_Id"
            MyTableArray(1, 0) = Txt_TransAllowanceId.Text
            MyTableArray(0, 1) = "Item_Id"
            MyTableArray(1, 1) = Grd_ItemCategoriesSelected.Rows(i).Cells(0).Value

            Dim strsql As String = ""
            Dim strValues As String = ""
            For p As Integer = 0 To 1 Step 1
                strsql += IIf(strsql = "", "", ",") & MyTableArray(0, p)
                strValues += IIf(strValues = "", "", ",") & "@" & MyTableArray(0, p)
            Next
            Dim MyComm As New MySqlCommand("insert into transallowance_itemcategory (" & strsql & ") values (" & strValues & ")", conn)
            For p As Integer = 0 To 1 Step 1
                MyComm.Parameters.AddWithValue("@" & MyTableArray(0, p), MyTableArray(1, p))
            Next
            MyComm.ExecuteNonQuery()
            MyTableArray = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Inserts the selected customers into transallowance_cust; the only change from the item
    ''' version is the Customer_Id column.
    ''' </summary>
    Private Sub Save_Detail_Cust()
        For i As Integer = 0 To Grd_CustSelected.RowCount - 1 Step 1
            Dim MyTableArray As Object(,)
            MyTableArray = New Object(2, 2) {}
            MyTableArray(0, 0) = "TransAllowance_Id"
            MyTableArray(1, 0) = Txt_TransAllowanceId.Text
            MyTableArray(0, 1) = "Customer_Id"
            MyTableArray(1, 1) = Grd_CustSelected.Rows(i).Cells(0).Value

            Dim strsql As String = ""
            Dim strValues As String = ""
            For p As Integer = 0 To 1 Step 1
                strsql += IIf(strsql = "", "", ",") & MyTableArray(0, p)
                strValues += IIf(strValues = "", "", ",") & "@" & MyTableArray(0, p)
            Next
            Dim MyComm As New MySqlCommand("insert into transallowance_cust (" & strsql & ") values (" & strValues & ")", conn)
            For p As Integer = 0 To 1 Step 1
                MyComm.Parameters.AddWithValue("@" & MyTableArray(0, p), MyTableArray(1, p))
            Next
            MyComm.ExecuteNonQuery()
            MyTableArray = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Removes every item row of the current allowance in one statement, matching on the id after
    ''' MyConvertToDecimal converts the text box value.
    ''' </summary>
    Private Sub Delete_Detail_Item()
        Dim mycomm As New MySqlCommand("delete from transallowance_item where TransAllowance_Id=" & MyConvertToDecimal(Txt_TransAllowanceId.Text), conn)
        mycomm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Removes every customer row of the current allowance in the same way.
    ''' </summary>
    Private Sub Delete_Detail_cust()
        Dim mycomm As New MySqlCommand("delete from transallowance_cust where TransAllowance_Id=" & MyConvertToDecimal(Txt_TransAllowanceId.Text), conn)
        mycomm.ExecuteNonQuery()
    End Sub
    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_TransAllowance()
    End Sub
    ''' <summary>
    ''' Opens the shown record for editing only when the user holds the Edit right for this form's
    ''' voucher type.
    ''' </summary>
    Private Sub Edit_TransAllowance()
        ' The query yields right_id, or 0 where it is null, from a rights row matching the voucher
        ' type in Me.Tag, the current user's id and the Edit access type.
        Dim mycomm As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM" & _
                                            " rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                                            " WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & _
                                            " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        mycomm.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        mycomm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim i As Integer = mycomm.ExecuteScalar
        ' A zero result means no usable right was found, so the user is told and nothing else
        ' changes.
        If i = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' With no record loaded there is nothing to edit.
        If Txt_TransAllowanceId.Text = "" Then
            Exit Sub
        End If
        ' Switches from the list tab to the entry tab, so the fields being unlocked are the ones
        ' on screen.
        If Me.Tab_Main.SelectedTab Is Me.Tab_Main.TabPages("Tab_mainList") Then
            Me.Tab_Main.SelectedTab = Me.Tab_Main.TabPages("Tab_mainEntry")
        End If
        dispose_ROPanel()

        SetRecordStatus("unlock")
        ' Sets the shared AddorEdit flag to "Edit" after the record has been unlocked.
        AddorEdit = "Edit"

        'locate focus to the second control
        Txt_TransName.Focus()
    End Sub
    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_TransAllowance()
    End Sub
    ''' <summary>
    ''' Deletes the shown allowance and its detail rows after the same rights check, here for the
    ''' Delete access type.
    ''' </summary>
    Private Sub Delete_TransAllowance()

        Dim mycomm As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM" & _
                                            " rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                                            " WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & _
                                            " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        mycomm.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        mycomm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim i As Integer = mycomm.ExecuteScalar
        If i = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Txt_TransAllowanceId.Text = "" Then
            Exit Sub
        End If
        ' The delete also requires both a fiscal year and a company to be chosen.
        If Tb_CmbFiscalYear.Text = "" Or Tb_CmbCompany.Text = "" Then
            Exit Sub
        End If
        Dim reply As Integer
        reply = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Nothing is deleted unless the user answers Yes.
        If reply = Windows.Forms.DialogResult.Yes Then

            ' Deletes the header row first, then the customer, item, and class and category rows
            ' that share its id.
            Dim mysql = "delete from transallowance where TransAllowance_Id=" & MyConvertToDecimal(Txt_TransAllowanceId.Text)
            Dim deletecomm As MySqlCommand = New MySqlCommand(mysql)
            deletecomm.Connection = conn
            deletecomm.ExecuteNonQuery()
            Delete_Detail_cust()
            Delete_Detail_Item()
            Delete_Detail_ItemClassesAndCategories()

            MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Refreshes the form before Fill_All redisplays the record at the current RowPosition.
            Tb_Refresh_Click(Me, New System.EventArgs) ' to refresh the combobox
            Fill_All(0, RowPosition, 0, 0)
        Else
            Exit Sub
        End If
    End Sub
  
    Private Sub Tb_CmbFiscalYear_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_CmbFiscalYear.DropDown
        fill_fiscalyear()
    End Sub
    Private Sub fill_fiscalyear()
        ' Fills the fiscal year combo from fiscalyear, with the id column first and the name
        ' column second and no extra filter.
        FillComboBox(Tb_CmbFiscalYear, "fiscalyear", _
                  "fiscalyear.fiscalyear_id", _
                  "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        ' Fills the company combo from the companies table in the same way.
        FillComboBox(Tb_CmbCompany, "companies", _
                  "companies.companies_id", _
                  "companies.companies_name", "", "")
    End Sub
    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        ' Jumps to the first row of the view.
        RowPosition = 0
        Fill_All(0, RowPosition, 0, 0)
    End Sub
    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' Steps back one row; from row 0 the position becomes -1, so the user is warned and it is
        ' reset to 0 without reloading.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", , "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0, 0)
        End If
    End Sub
    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        ' With five rows in the view, moving on from row 4 gives 5, which is past the last index
        ' of 4, so the user is warned and the position is clamped back to 4.
        RowPosition = RowPosition + 1
        If RowPosition > ds_TransAllowance.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", , "Belralix Accounting")
            RowPosition = ds_TransAllowance.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0, 0)
        End If
    End Sub
    Private Sub Move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' The last index is one less than the view's row count.
        RowPosition = ds_TransAllowance.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0, 0)
    End Sub
    Private Sub Tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_TransAllowance()
    End Sub

    '   ADD/EDIT STATUS ----------------------------------------------

    Private Sub Tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_TransAllowance()
    End Sub

    '   FIND ROUTINE -------------------------------------------------
    Private Sub Tb_CmbCompany_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_CmbCompany.DropDown
        fill_Companies()
    End Sub

    Private Sub Tb_CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_CmbCompany.SelectedIndexChanged
        ' Acts only when both the company and the fiscal year combos hold numeric selected values.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then
            Exit Sub
        End If
        ' Hides all four navigation buttons once a valid company and fiscal year pair is selected.
        Move_First.Visible = False
        Move_Last.Visible = False
        Move_Next.Visible = False
        Move_Previous.Visible = False
    End Sub
    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        ' Searching needs the Search right, checked the same way as for edit and delete.
        Dim mycomm As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM" & _
                                         " rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                                         " WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & _
                                         " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        mycomm.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        mycomm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim i As Integer = mycomm.ExecuteScalar
        If i = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim findid As Integer
        ' Convert.ToInt32 on a Decimal rounds half to even, so 2.5 finds 2 and 3.5 finds 4, and a
        ' value beyond the Integer range is treated as 0.
        Try
            findid = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Me.Lbl_FormCaption.Text & " to find")))
        Catch ex As OverflowException
            findid = 0
        End Try
        ' An id of 0, which is also what overflow produces, starts no search; any other id goes to
        ' Fill_All as its third argument.
        If findid <> 0 Then
            Fill_All(0, 0, findid, 0)
        End If
    End Sub
    Private Sub Cmb_TransType_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_TransType.DropDown
        ' The transaction type list depends on the selected company and fiscal year, so it is not
        ' filled until both are numeric.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then
            Exit Sub
        End If
        ' Limits the list to postable customer types of this company, fiscal year and
        ' transallowancetype_vouchertypeId, and the descending sort on defa puts higher defa
        ' values first.
        FillComboBox(Cmb_TransType, "customer_type", _
                                           "customer_type.customertype_id", _
                                           "customer_type.customertype_name", _
                                           " where ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and VoucherType_Id=" & transallowancetype_vouchertypeId & " order by defa desc", "")
    End Sub
    Private Sub Cmb_TransTypeFind_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_TransTypeFind.DropDown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then
            Exit Sub
        End If
        ' Fills the find-tab combo with the same filter and order as Cmb_TransType.
        FillComboBox(Cmb_TransTypeFind, "customer_type", _
                                           "customer_type.customertype_id", _
                                           "customer_type.customertype_name", _
                                           " where ispostable=1 and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and VoucherType_Id=" & transallowancetype_vouchertypeId & " order by defa desc", "")
    End Sub
    ''' <summary>
    ''' Keeps typed input in Txt_IdFrom to digits: Backspace passes through, and any other non-digit
    ''' key is dropped by setting Handled.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_IdFrom.KeyPress
        Dim numbers As String = "0123456789"

        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Back Then
            Exit Sub
        Else
            'Return the index of the first occurrence of any character in key press
            If numbers.IndexOf(e.KeyChar) = -1 Then e.Handled = True

        End If
    End Sub
    ''' <summary>
    ''' Applies the same digit-only key filter to Txt_IdTo.
    ''' </summary>
    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_IdTo.KeyPress
        Dim numbers As String = "0123456789"
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Back Then
            Exit Sub
        Else
            'Return the index of the first occurrence of any character in key press
            If numbers.IndexOf(e.KeyChar) = -1 Then e.Handled = True

        End If
    End Sub
End Class
