' Renumbers Customer_Type ids in two phases and reports the time taken. Phase one picks a free id
' for each chosen customer type and records each old/new pair in CustomerType_reindex. Phase two
' reads the pairs not yet applied and rewrites every table and column listed in CustomerType_fk,
' then the Customer_Type row itself. The Stop button and the Application.DoEvents calls let the
' user halt phase two between pairs.
Imports System.Data.OleDb
Public Class Frm_Reindex_CustomerType

    Dim ds_CustomerType As DataSet
    Dim StartTime, EndTime As Date
    Dim Status As String = ""

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Start is hidden because DoEvents would otherwise let a second click run this handler again
    ''' inside itself.
    ''' </summary>
    Private Sub Cmd_StartReindex_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_StartReindex.Click
        Cmd_StartReindex.Visible = False
        Status = "Running"
        StartTime = Now
        Dim NewId As Long = 0

        ExecuteQuery("delete from customertype_reindex")
        ' When the user combo's value is 0, no company or fiscal-year filter is added; otherwise
        ' the selected company and fiscal year narrow the rows.
        Dim ds_CustomerType As DataSet = MyDataSet("select CustomerType_id from Customer_Type where CustomerType_id>=2147483647 " & IIf(Cmb_User.SelectedValue = 0, "", " and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) & " order by CustomerType_id desc ", "Customer_Type")
        For i_CustomerType As Integer = 0 To ds_CustomerType.Tables(0).Rows.Count - 1
            Dim ds_CustomerType2 As DataSet
            ' NewId keeps its value across rows, so each pair gets a larger id than the one
            ' before. For example, if ids 1 and 2 exist, the first old id maps to 3 and the next
            ' to 4.
            Do
                NewId += 1
                Label1.Text = i_CustomerType & "/" & ds_CustomerType.Tables(0).Rows.Count - 1 & "      " & "Old:" & ds_CustomerType.Tables(0).Rows(i_CustomerType).Item(0) & "      " & "New: " & NewId
                Application.DoEvents()

                ds_CustomerType2 = MyDataSet("select CustomerType_id from Customer_Type where CustomerType_id=" & NewId, "Customer_Type")
            Loop While ds_CustomerType2.Tables(0).Rows.Count > 0

            ExecuteQuery("insert into CustomerType_reindex (CustomerType_Id_Old,CustomerType_Id_New) values (" & ds_CustomerType.Tables(0).Rows(i_CustomerType).Item(0) & "," & NewId & ")")
        Next

        ' Stop appears only now, so it can only affect phase two.
        Cmd_StopReindex.Visible = True

        Dim ds_Reindex As DataSet = MyDataSet("select * from CustomerType_reindex where done=0", "CustomerType_reindex")
        For i_CustomerType As Integer = 0 To ds_Reindex.Tables(0).Rows.Count - 1
            ' Each CustomerType_fk row names a table and a column that hold customer type ids.
            ' Each one is updated before the Customer_Type row changes.
            Dim ds_fk As DataSet = MyDataSet("select * from CustomerType_fk", "CustomerType_fk")
            For i_fk As Integer = 0 To ds_fk.Tables(0).Rows.Count - 1
                ExecuteQuery("update " & ds_fk.Tables(0).Rows(i_fk).Item("fk_TableName") & " set " & ds_fk.Tables(0).Rows(i_fk).Item("fk_FieldName") & "=" & ds_Reindex.Tables(0).Rows(i_CustomerType).Item("CustomerType_Id_New") & " where " & ds_fk.Tables(0).Rows(i_fk).Item("fk_FieldName") & "=" & ds_Reindex.Tables(0).Rows(i_CustomerType).Item("CustomerType_Id_Old"))
                Label1.Text = i_CustomerType & "-" & i_fk
                Application.DoEvents()
            Next
            ExecuteQuery("update Customer_Type set CustomerType_id=" & ds_Reindex.Tables(0).Rows(i_CustomerType).Item("CustomerType_Id_New") & " where CustomerType_id=" & ds_Reindex.Tables(0).Rows(i_CustomerType).Item("CustomerType_Id_Old"))
            ' A pair is marked done only after all its updates run, so a done flag means the pair
            ' was fully applied.
            ExecuteQuery("update CustomerType_reindex set done=1 where CustomerType_Id_Old=" & ds_Reindex.Tables(0).Rows(i_CustomerType).Item("CustomerType_Id_Old"))

            ' Status is checked only after a whole pair, so Stop never leaves one half applied.
            If Status = "Not Running" Then Exit For
            Application.DoEvents()
        Next

        EndTime = Now
        Cmd_StartReindex.Visible = True
        MsgBox("Started at: " & FormatDateTime(StartTime, DateFormat.ShortTime) & vbCrLf & "Finished at: " & FormatDateTime(EndTime, DateFormat.ShortTime) & vbCrLf & "Time spent: " & DateDiff(DateInterval.Minute, StartTime, EndTime) & " minutes")
    End Sub

    Private Sub Cmd_StopReindex_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_StopReindex.Click
        Cmd_StopReindex.Visible = False
        Status = "Not Running"
    End Sub

    Private Sub Frm_Reindex_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")

        ' Only user 1 gets the extra "-ALL-" entry; any other user sees just their own account.
        If CurrentUser_Id = 1 Then
            FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", "", "-ALL-")
        Else
            FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", " where user_id=" & CurrentUser_Id & " order by users.user_name", "")
        End If
        ' Called directly so the company and fiscal-year combos match the first selected user.
        Cmb_User_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub Cmb_User_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Cmb_User.SelectedIndexChanged
        ' Returns early while the combo's value is not numeric yet, for example during binding.
        If Not IsNumeric(Cmb_User.SelectedValue) Then Exit Sub
        If Cmb_User.SelectedValue = 0 Then
            Cmb_Company.SelectedIndex = -1
            Cmb_FiscalYear.SelectedIndex = -1
        Else
            Dim ds As DataSet = MyDataSet("select * from users where user_id=" & Cmb_User.SelectedValue, "users")
            If ds.Tables(0).Rows.Count > 0 Then
                ShowComboText(Cmb_Company, CLng(ds.Tables(0).Rows(0).Item("company_id")))
                ShowComboText(Cmb_FiscalYear, CLng(ds.Tables(0).Rows(0).Item("fiscalyear_id")))
            End If
        End If
    End Sub
End Class
