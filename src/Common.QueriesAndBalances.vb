' Helpers that run MySQL statements and show item and party balances. ItemBal_CPL reads an item's
' four unit multipliers and renders a balance in all four units. ExecuteQuery and
' ExecuteQueryWithConn run statements that return nothing and offer Retry or Cancel when one
' fails. The two party-balance subs call a stored procedure that fills a temp table, then read
' their rows back by account id and CurrentUser_Id on the shared conn. The procedure call must
' come before that select, and both must use the same connection.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports iGreen.Controls
Imports Microsoft.VisualBasic.FileIO
Imports System.Management

Partial Module Common

#Region "Import CSV "

#End Region


    ''' <summary>
    ''' Each of the four levels is read in its own query; ifnull turns a null multiplier into 1, and
    ''' a missing level row also falls back to 1. The sign is stripped and written once as a leading
    ''' "- ", so every converter gets the absolute value. For example, -12 gives "- " and then the
    ''' level 4, 3, 2 and 1 conversions of 12, joined by " / ".
    ''' </summary>
    Public Function ItemBal_CPL(ByVal Item_id As Long, ByVal ItemBal As Decimal) As String
        Dim U0, U1, U2, U3 As DataSet
        U3 = MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=4", "items_unit")
        U2 = MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=3", "items_unit")
        U1 = MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=2", "items_unit")
        U0 = MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=1", "items_unit")
        Dim U0Value, U1Value, U2Value, U3Value
        If U3.Tables(0).Rows.Count > 0 Then
            U3Value = U3.Tables(0).Rows(0)(0)
        Else
            U3Value = 1
        End If
        If U2.Tables(0).Rows.Count > 0 Then
            U2Value = U2.Tables(0).Rows(0)(0)
        Else
            U2Value = 1
        End If
        If U1.Tables(0).Rows.Count > 0 Then
            U1Value = U1.Tables(0).Rows(0)(0)
        Else
            U1Value = 1
        End If
        If U0.Tables(0).Rows.Count > 0 Then
            U0Value = U0.Tables(0).Rows(0)(0)
        Else
            U0Value = 1
        End If
        Return IIf(MyConvertToDecimal(ItemBal) < 0, "- ", "") & ConvertToUnit4(U0Value, U1Value, U2Value, U3Value, Math.Abs(MyConvertToDecimal(ItemBal))) & " / " & ConvertToUnit3(U0Value, U1Value, U2Value, U3Value, Math.Abs(MyConvertToDecimal(ItemBal))) & " / " & ConvertToUnit2(U0Value, U1Value, U2Value, U3Value, Math.Abs(MyConvertToDecimal(ItemBal))) & " / " & ConvertToUnit1(U0Value, U1Value, U2Value, U3Value, Math.Abs(MyConvertToDecimal(ItemBal)))

    End Function

    Public Function ItemBal_CPL2(ByVal Item_id As Long, ByVal ItemBal As Decimal) As String
        Dim Ds As DataSet
        Ds = MyDataSet("", "")

    End Function
#Region "Execute Qry without reply"
    ''' <summary>
    ''' Exits silently when check_Conn reports False, so the caller gets no sign that the statement
    ''' did not run.
    ''' </summary>
    Public Sub ExecuteQuery(ByVal Qry As String)
        On Error GoTo ExecuteQueryErr
ExecuteQuery_1:
        If check_Conn() = False Then
            Exit Sub
        End If
        Dim Cmd As New MySqlCommand(Qry, conn)
        ' A timeout of 0 makes the command wait with no time limit, so long updates are not cut
        ' off.
        Cmd.CommandTimeout = 0
        Cmd.ExecuteNonQuery()
        Exit Sub
ExecuteQueryErr:
        Dim msg As MsgBoxResult
        ' The prompt shows the error description, its number and the full query text.
        msg = MsgBox(Err.Description & "(" & Err.Number & ")" & vbCrLf & Qry, MsgBoxStyle.RetryCancel)
        Select Case msg
            ' Retry resumes at ExecuteQuery_1, so the connection check runs again before the
            ' statement is retried; Cancel returns without raising the error.
            Case MsgBoxResult.Retry : Resume ExecuteQuery_1
            Case MsgBoxResult.Cancel : Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' The first Open runs before any handler is set, so a failure there goes to the caller rather
    ''' than to the prompt.
    ''' </summary>
    Public Sub ExecuteQueryWithConn(ByVal Qry As String, ByVal Conne As MySqlConnection)
        If Conne.State = ConnectionState.Closed Then Conne.Open()
ExecuteQuery_1:
        ' The handler is armed after the label, so jumping back to ExecuteQuery_1 arms it again
        ' for the retried statement.
        On Error GoTo ExecuteQueryErr
        Dim Cmd As New MySqlCommand(Qry, Conne)
        Cmd.CommandTimeout = 0
        Cmd.ExecuteNonQuery()
        Exit Sub
ExecuteQueryErr:
        ' Progress is written to the main window's alert list, not to a dialog.
        mdiMain.Lst_Alerts.Items.Add("Reconnecting ...")
        ' A closed connection is reopened and the failed statement is run again. If the connection
        ' is still open, the error is not treated as a lost link, so it goes straight to the
        ' Retry/Cancel prompt.
        If Conne.State = ConnectionState.Closed Then
            On Error GoTo ReconnectErr
            Conne.Open()
            mdiMain.Lst_Alerts.Items.Add("Connected")
        Else
            GoTo ReconnectErr
        End If
        ' Plain Resume re-executes the very statement that raised the error.
        Resume
' Reached when reopening inside the handler fails or the connection is still open. On Retry the connection is opened once
' more and the query restarts from ExecuteQuery_1.
ReconnectErr:
        Dim msg As MsgBoxResult
        msg = MsgBox(Err.Description & "(" & Err.Number & ")" & vbCrLf & Qry, MsgBoxStyle.RetryCancel)
        Select Case msg
            Case MsgBoxResult.Retry
                If Conne.State = ConnectionState.Closed Then
                    ' This Open runs inside an active handler, so if it fails the error goes to
                    ' the caller instead of back to this prompt.
                    Conne.Open()
                End If
                Resume ExecuteQuery_1
            Case MsgBoxResult.Cancel : Exit Sub
        End Select
    End Sub

#End Region
#Region "Show Party Balance In Label"
    ''' <summary>
    ''' Shows one account's closing balance up to UpTo in TargetLabel. When both ids are zero, the
    ''' label is set to 0 and no query runs. FinancialEntries 0 uses the base procedure and 1 uses
    ''' the _v4 procedure.
    ''' </summary>
    Public Sub show_partybalance(ByVal TargetLabel As System.Windows.Forms.Label, ByVal UpTo As DateTime, ByVal Cust_Id As Long, ByVal Cust_Coaid As Long, ByVal FinancialEntries As Integer)
        If Cust_Id = 0 And Cust_Coaid = 0 Then
            TargetLabel.Text = 0
            Cursor.Current = Cursors.Arrow
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim Cmd As MySqlCommand = Nothing
        If FinancialEntries = 0 Then
            Cmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc", conn)
        ElseIf FinancialEntries = 1 Then
            Cmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc_v4", conn)
        End If

        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandTimeout = 0
        Dim v_coa_id As MySqlParameter = Cmd.Parameters.Add("v_coa_id", MySqlDbType.Int64)
        Dim v_dt_to As MySqlParameter = Cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim v_UserId As MySqlParameter = Cmd.Parameters.Add("v_UserId", MySqlDbType.Int32)
        Dim v_InsertIntoTempTable As MySqlParameter = Cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        ' When no account id is given, it is taken from the customer row, which must exist. The
        ' resolved value is used both for the parameter and for the later temp-table select.
        If Cust_Coaid = 0 Then
            Dim Ds As DataSet
            Ds = MyDataSet("select customer_coaid from customers where customer_id=" & Cust_Id, "customers")
            Cust_Coaid = Ds.Tables(0).Rows(0)(0)
            v_coa_id.Value = Cust_Coaid

        Else
            v_coa_id.Value = Cust_Coaid
        End If

        v_dt_to.Value = MySqlDateTime(UpTo)
        v_UserId.Value = CurrentUser_Id
        v_InsertIntoTempTable.Value = 1
        ' The _v4 procedure takes four more inputs, read from module-level inclusion flags and a
        ' table name.
        If FinancialEntries = 1 Then
            Dim V_GL As MySqlParameter = Cmd.Parameters.Add("V_GL", MySqlDbType.Int16)
            Dim v_Inventory As MySqlParameter = Cmd.Parameters.Add("v_Inventory", MySqlDbType.Int16)
            Dim v_subscription As MySqlParameter = Cmd.Parameters.Add("v_subscription", MySqlDbType.Int16)
            Dim v_FinancialsTable_Name As MySqlParameter = Cmd.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String)
            V_GL.Value = GL_Included
            v_Inventory.Value = Inventory_Included
            v_subscription.Value = Subscription_Included
            v_FinancialsTable_Name.Value = FinancialsTable_Name
            Cmd.ExecuteNonQuery()

        Else
            Cmd.ExecuteNonQuery()
        End If
        ' The sum covers every temp row for this account and user. A null sum, meaning no matching
        ' rows, is shown as 0 with two decimals.
        Dim BalanceDs As DataSet = MyDataSetWithConn("select sum(balance) from tmp_acctrialclosingbalonly where coa_id=" & Cust_Coaid & " and user_id=" & CurrentUser_Id, "tmp_acctrialclosingbalonly", conn)
        If BalanceDs.Tables(0).Rows.Count > 0 Then
            TargetLabel.Text = MyConvertToCurrency_X(IIf(IsDBNull(BalanceDs.Tables(0).Rows(0)(0)), 0, BalanceDs.Tables(0).Rows(0)(0)), 2)
        Else
            TargetLabel.Text = 0
        End If

        ' DoEvents lets the label repaint before the cursor is restored.
        Application.DoEvents()
        Cursor.Current = Cursors.Arrow
    End Sub
#End Region
#Region "Show Party Balance In 4 Labels"
    ''' <summary>
    ''' Fills opening, debit, credit and closing labels for one account. Zero ids and missing rows
    ''' both show 0 in all four labels.
    ''' </summary>
    Public Sub show_partybalance4Col(ByVal Lbl_OB As System.Windows.Forms.Label, ByVal Lbl_Dr As System.Windows.Forms.Label, ByVal Lbl_Cr As System.Windows.Forms.Label, ByVal Lbl_CB As System.Windows.Forms.Label, ByVal UpTo As DateTime, ByVal Cust_Id As Long, ByVal Cust_Coaid As Long, ByVal FinancialEntries As Integer)
        If Cust_Id = 0 And Cust_Coaid = 0 Then
            Lbl_OB.Text = 0
            Lbl_Dr.Text = 0
            Lbl_Cr.Text = 0
            Lbl_CB.Text = 0
            Cursor.Current = Cursors.Arrow
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim Cmd As MySqlCommand = Nothing
        If FinancialEntries = 0 Then
            Cmd = New MySqlCommand("proc_accTrial4Col_Multicurrency_All", conn)
        ElseIf FinancialEntries = 1 Then
            Cmd = New MySqlCommand("proc_accTrial4Col_Multicurrency_All_v4", conn)
        End If


        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandTimeout = 0
        Dim v_dt_from As MySqlParameter = Cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        Dim v_dt_to As MySqlParameter = Cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim v_UserId As MySqlParameter = Cmd.Parameters.Add("v_UserId", MySqlDbType.Int32)
        Dim v_InsertIntoTempTable As MySqlParameter = Cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)

        Dim v_companyid As MySqlParameter = Cmd.Parameters.Add("v_companyid", MySqlDbType.Int16)
        Dim v_fiscalyearid As MySqlParameter = Cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)

        ' The period runs from today to UpTo, and the procedure is also scoped by company and
        ' fiscal year.
        v_dt_from.Value = MySqlDateTime(Today)
        v_dt_to.Value = MySqlDateTime(UpTo)
        v_UserId.Value = CurrentUser_Id
        v_InsertIntoTempTable.Value = 1
        v_companyid.Value = Company_Id
        v_fiscalyearid.Value = FiscalYear_id
        If FinancialEntries = 1 Then
            Dim V_GL As MySqlParameter = Cmd.Parameters.Add("V_GL", MySqlDbType.Int16)
            Dim v_Inventory As MySqlParameter = Cmd.Parameters.Add("v_Inventory", MySqlDbType.Int16)
            Dim v_subscription As MySqlParameter = Cmd.Parameters.Add("v_subscription", MySqlDbType.Int16)
            Dim v_FinancialsTable_Name As MySqlParameter = Cmd.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String)
            V_GL.Value = GL_Included
            v_Inventory.Value = Inventory_Included
            v_subscription.Value = Subscription_Included
            v_FinancialsTable_Name.Value = FinancialsTable_Name
            Cmd.ExecuteNonQuery()

        Else
            Cmd.ExecuteNonQuery()
        End If
        ' No account id is passed to this procedure, so the id can be resolved after it has run;
        ' the temp table is then filtered to one account.
        Dim TrialDs As DataSet
        ' A zero account id is looked up from the customer.
        If Cust_Coaid = 0 Then
            Dim CoaCmd As New MySqlCommand("select customer_coaid from customers where customer_id=@id", conn)
            CoaCmd.Parameters.AddWithValue("@id", Cust_Id)
            ' This lookup is parameterised, and it must run on the same conn as the procedure and
            ' the select that follows.
            Cust_Coaid = CoaCmd.ExecuteScalar()
        End If
        TrialDs = MyDataSetWithConn("select * from tmp_acctrial4col where coa_id=" & Cust_Coaid & " and user_id=" & CurrentUser_Id, "tmp_acctrial4col", conn)
        If TrialDs.Tables(0).Rows.Count > 0 Then
            ' Only the first matching row is used.
            Lbl_OB.Text = MyConvertToCurrency4(IIf(IsDBNull(TrialDs.Tables(0).Rows(0)("ob")), 0, TrialDs.Tables(0).Rows(0)("ob")))
            Lbl_Dr.Text = MyConvertToCurrency4(IIf(IsDBNull(TrialDs.Tables(0).Rows(0)("dr")), 0, TrialDs.Tables(0).Rows(0)("dr")))
            Lbl_Cr.Text = MyConvertToCurrency4(IIf(IsDBNull(TrialDs.Tables(0).Rows(0)("cr")), 0, TrialDs.Tables(0).Rows(0)("cr")))
            ' The closing balance is worked out from the already formatted label texts, so any
            ' rounding in MyConvertToCurrency4 carries into it. For example, ob 100, dr 50 and cr
            ' 30 give 120.
            Lbl_CB.Text = MyConvertToDecimal(Lbl_OB.Text) + MyConvertToDecimal(Lbl_Dr.Text) - MyConvertToDecimal(Lbl_Cr.Text)
        Else
            Lbl_OB.Text = 0
            Lbl_Dr.Text = 0
            Lbl_Cr.Text = 0
            Lbl_CB.Text = 0
        End If

        ' DoEvents lets all four labels repaint before the cursor goes back to the arrow.
        Application.DoEvents()
        Cursor.Current = Cursors.Arrow
    End Sub

#End Region
End Module
