' Opens voucher forms and builds print rows for sale invoices. A voucher type id is looked up
' across a fixed list of per-module tables for the current fiscal year and company. The Form
' subclass named by that row is then created by reflection, shown inside mdiMain and listed in its
' open-forms grid. The package routines read saletax_d lines and write per-user rows into
' tmp_saleretailprint, which a later print step reads. The helpers depend on module-level conn,
' CurrentUser_Id, FiscalYear_id and Company_Id. Smaller helpers size grids, check tree nodes, open
' the connection and split a quantity into unit levels.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Linq
Imports System.Xml.Linq
Imports System
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports MySql.Data.MySqlClient
Partial Module Common

#Region "Public Variables"

#End Region

#Region "Call Required Form "


    Public Function Open_Voucher(ByVal Voucher_Id As Int64)
        ' On an error the handler below offers Retry, which re-runs the failing statement, or
        ' Cancel, which lets the function end and return Nothing.
        On Error GoTo Err_Handler

        Dim dT_VoucherType As DataSet = Nothing
        Dim vTable_Variable(62) As String

        vTable_Variable(0) = "vouchertype_books"
        vTable_Variable(1) = "vouchertype_coa"
        vTable_Variable(2) = "vouchertype_complain"
        vTable_Variable(3) = "vouchertype_cust"
        vTable_Variable(4) = "vouchertype_daybook"
        vTable_Variable(5) = "vouchertype_dept"
        vTable_Variable(6) = "vouchertype_emp"
        vTable_Variable(7) = "vouchertype_employeeprofile"
        vTable_Variable(8) = "vouchertype_coa"
        vTable_Variable(9) = "vouchertype_extraexp"
        vTable_Variable(10) = "vouchertype_item"
        vTable_Variable(11) = "vouchertype_itemcommission"
        vTable_Variable(12) = "vouchertype_rates"
        vTable_Variable(13) = "vouchertype_receipt"
        vTable_Variable(14) = "vouchertype_reports"
        vTable_Variable(15) = "vouchertype_reversestock"
        vTable_Variable(16) = "vouchertype_setup"
        vTable_Variable(17) = "vouchertype_sizingworkorder"
        vTable_Variable(18) = "vouchertype_sms"
        vTable_Variable(19) = "vouchertype_trans"
        vTable_Variable(20) = "vouchertype_transacc"
        vTable_Variable(21) = "vouchertype_transfer"
        vTable_Variable(22) = "vouchertype_users"
        vTable_Variable(23) = "vouchertype_cheque"
        vTable_Variable(24) = "vouchertype_transallowance"
        vTable_Variable(25) = "vouchertype_veh"
        vTable_Variable(26) = "vouchertype_vehinsurance"
        vTable_Variable(27) = "vouchertype_vehfitness"
        vTable_Variable(28) = "vouchertype_vehlicensetotransport"
        vTable_Variable(29) = "vouchertype_vehcalibrationchart"
        vTable_Variable(30) = "vouchertype_vehexportinvoice"
        vTable_Variable(31) = "vouchertype_vehtransportpermit"
        vTable_Variable(32) = "vouchertype_contprod"
        vTable_Variable(33) = "vouchertype_posshifts"
        vTable_Variable(34) = "vouchertype_trans_singlepage"
        vTable_Variable(35) = "vouchertype_yarninward"
        vTable_Variable(36) = "vouchertype_beaminward"
        vTable_Variable(37) = "vouchertype_schtrans"
        vTable_Variable(38) = "vouchertype_dashboard"
        vTable_Variable(39) = "vouchertype_oep"
        vTable_Variable(40) = "vouchertype_contract"
        vTable_Variable(41) = "vouchertype_tenders"
        vTable_Variable(42) = "vouchertype_tenderquotation"
        vTable_Variable(43) = "vouchertype_purchaserice"
        vTable_Variable(44) = "vouchertype_processrice"
        vTable_Variable(45) = "vouchertype_transferrice"
        vTable_Variable(46) = "vouchertype_salerice"
        vTable_Variable(47) = "vouchertype_repairorder"
        vTable_Variable(48) = "vouchertype_reportpurchaserice"
        vTable_Variable(49) = "vouchertype_reportrepairorder"
        vTable_Variable(50) = "vouchertype_balancesheet"
        vTable_Variable(51) = "vouchertype_opdfeed"
        vTable_Variable(52) = "vouchertype_patientadmission"
        vTable_Variable(53) = "vouchertype_comparison"
        vTable_Variable(54) = "vouchertype_traveltrans"
        vTable_Variable(55) = "vouchertype_lab"
        vTable_Variable(56) = "vouchertype_couriershipments"
        vTable_Variable(57) = "vouchertype_samplecollection"
        vTable_Variable(58) = "vouchertype_masterdata"
        vTable_Variable(59) = "vouchertype_belts"
        vTable_Variable(60) = "vouchertype_currencyrate"
        vTable_Variable(61) = "vouchertype_report_battclaim_gainloss"

        ' Tables are tried in array order, and the loop stops at the first one holding a row for
        ' this voucher id, fiscal year and company. If none match, the last table's empty result
        ' remains, the loop below does not run, and Nothing is returned.
        For var As Integer = 0 To 61
            dT_VoucherType = MyDataSet("select  a.vouchertype_id, a.vouchertype_Name, b.BaseObject_Name, b.WebObject_Name" & _
                                        ", b.FiscalYear_Id, b.Company_Id  from vouchertype a inner join " & vTable_Variable(var) & " b " & _
                                        " on a.vouchertype_id = b.vouchertype_id " & _
                                        " where a.vouchertype_id= " & Voucher_Id & " and b.FiscalYear_Id=" & FiscalYear_id & " and b.Company_Id=" & Company_Id & _
                                        " order by a.vouchertype_id", "vouchertype")
            If dT_VoucherType.Tables(0).Rows.Count <> 0 Then
                Exit For
            End If
        Next


        Dim frm As System.Windows.Forms.Form = Nothing


        ' For each matching row, every type in the executing assembly is scanned. Any Form
        ' subclass whose simple Name equals BaseObject_Name is created, so the function returns
        ' the last form created.
        For x As Integer = 0 To dT_VoucherType.Tables(0).Rows.Count - 1

            Dim VersionNotice As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim assemblyTypes() As System.Type = VersionNotice.GetTypes()
            For Each member As System.Type In assemblyTypes
                If (member.IsSubclassOf(GetType(System.Windows.Forms.Form)) AndAlso _
                        dT_VoucherType.Tables(0).Rows(x).Item("BaseObject_Name") = member.Name) Then


                    frm = Activator.CreateInstance(member)
                    ' Flow-panel widths are capped before the form is laid out and shown, and the
                    ' cap also covers rows added later.
                    FitFlowPanels(frm)
                    frm.MdiParent = mdiMain
                    frm.Text = dT_VoucherType.Tables(0).Rows(x).Item("vouchertype_Name")
                    ' Tag carries the voucher type id, so other code can tell which voucher an
                    ' open form belongs to.
                    frm.Tag = dT_VoucherType.Tables(0).Rows(x).Item("vouchertype_id")
                    frm.Show()
                    ' The handler is attached only after Show, once the form's window handle
                    ' exists.
                    AddHandler frm.HandleDestroyed, AddressOf Child_HandleDestroyed
                    Dim Row As New DataGridViewRow
                    Row.CreateCells(mdiMain.Grd_OpenForms)

                    Row.Cells(0).Value = dT_VoucherType.Tables(0).Rows(x).Item("vouchertype_id")
                    Row.Cells(1).Value = dT_VoucherType.Tables(0).Rows(x).Item("vouchertype_Name")
                    ' The third grid cell keeps the window handle as text, which links the grid
                    ' row to this form instance.
                    Row.Cells(2).Value = frm.Handle.ToString
                    ' Inserting at index 0 keeps the newest form at the top of the open-forms
                    ' grid, and the next lines select that row.
                    mdiMain.Grd_OpenForms.Rows.Insert(0, Row)
                    If mdiMain.Grd_OpenForms.RowCount > 0 Then
                        mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                        mdiMain.Grd_OpenForms.Rows(0).Selected = True
                    End If


                End If
            Next member
        Next


        Return frm

Err_Handler:
        ' The message shows the error text with its number. Retry resumes at the failing line,
        ' which can repeat a database query. Cancel falls out of the Select, and the function ends
        ' with no result.
        Select Case MsgBox _
                  (Err.Description & "(" & CStr(Err.Number) & ")" & vbCrLf, MsgBoxStyle.RetryCancel)
            Case MsgBoxResult.Retry
                Resume
            Case MsgBoxResult.Cancel

        End Select
    End Function

    ' Under Mono a TableLayoutPanel asks for all the width a flow panel offers it, so a TopDown
    ' flow panel stretched each auto-sized row over its whole width and put its next column
    ' beyond it; each such row, also one added later, is held to its own width.
    Private Sub FitFlowPanels(ByVal Parent As System.Windows.Forms.Control)
        ' Children are visited depth-first before the parent checks each child, so nested flow
        ' panels are capped as well.
        For Each C As System.Windows.Forms.Control In Parent.Controls
            FitFlowPanels(C)
            FitFlowRow(Parent, New ControlEventArgs(C))
        Next
        ' The handler is registered only on FlowLayoutPanels, so a TableLayoutPanel added to one
        ' at run time gets the same cap.
        If TypeOf Parent Is FlowLayoutPanel Then AddHandler Parent.ControlAdded, AddressOf FitFlowRow
    End Sub

    Private Sub FitFlowRow(ByVal sender As Object, ByVal e As ControlEventArgs)
        ' GetPreferredSize(Size.Empty) measures the panel with no width limit. A panel that
        ' prefers 240 px gets MaximumSize (240, 0), where the 0 leaves its height unlimited.
        If TypeOf sender Is FlowLayoutPanel AndAlso TypeOf e.Control Is TableLayoutPanel AndAlso e.Control.AutoSize Then e.Control.MaximumSize = New Size(e.Control.GetPreferredSize(Size.Empty).Width, 0)
    End Sub

    ''' <summary>
    ''' This walks up the Owner_id chain one user at a time. It returns True if the given user
    ''' appears anywhere above the record owner. The parameter hides the module-level
    ''' CurrentUser_Id, so only the passed value is compared. The walk ends at a user who owns
    ''' itself (the root of Users and Rights' tree, such as admin).
    ''' </summary>
    Public Function IsParentOfUser(ByVal RecordOwner_UserId As Integer, ByVal CurrentUser_Id As Integer) As Boolean
        ' Exactly one row is expected for the record owner. A missing user ends the walk with
        ' False.
        Dim dt_check As DataSet = MyDataSet("select * from users where user_id=" & RecordOwner_UserId, "users")
        If dt_check.Tables(0).Rows.Count > 0 Then
            If dt_check.Tables(0).Rows(0)("Owner_id") = CurrentUser_Id Then
                Return True
            Else
                ' An Owner_id equal to the user's own id marks a self-owned root and stops the
                ' recursion. For example, if user 7 is owned by 3 and 3 is owned by 1, then
                ' IsParentOfUser(7, 1) recurses once and returns True. When neither branch
                ' returns, the function ends with the Boolean default, False.
                If dt_check.Tables(0).Rows(0)("Owner_id") <> RecordOwner_UserId AndAlso IsParentOfUser(dt_check.Tables(0).Rows(0)("Owner_id"), CurrentUser_Id) Then
                    Return True
                Else
                End If
            End If
        Else
            Return False
        End If
    End Function

    Public Function Now2() As String
        ' The timestamp is sortable, with millisecond precision, in the year-month-day order that
        ' MySQL reads as a datetime.
        Return Now.ToString("yyyy-MM-dd HH:mm:ss.fff")
    End Function

    Public Sub MakeItemPackages_1(ByVal m_Id As Int64)
        Dim cmd As MySqlCommand
        ' Each line of the invoice is copied into the current user's temporary rows with its
        ' absolute quantity and the item name as the description. Existing rows for the user are
        ' not cleared first.
        cmd = New MySqlCommand("insert into tmp_saleretailprint (SaleRetailM_Id,SaleRetailD_Id,item_id,Qty,Rate,Seq_id,Description,user_id) " & _
                               "select saletaxm_id,saletaxd_id,saletax_d.item_id,abs(qty),rate,0,item_name," & CurrentUser_Id & _
                               " from saletax_d inner join items on saletax_d.item_id=items.item_id where saletaxm_id=" & m_Id, conn)
        cmd.ExecuteNonQuery()

        Dim dT_packageSetsDetail As DataSet

        ' The inner query sums absolute quantities per item category, and the outer query takes
        ' the smallest total. That total caps how many full sets can be built: category totals of
        ' 3 and 2 give Sets = 2.
        dT_packageSetsDetail = MyDataSet("select saletaxm_id, min(SumOfQty) as Sets from (SELECT saletax_d.saletaxm_id,saletax_d.item_id,items.item_name,items.itemscategory_id, customer_type.customertype_name,abs(SUM(saletax_d.qty)) AS SumOfQty FROM (items items INNER JOIN customer_type customer_type ON (items.itemscategory_id = customer_type.customertype_id)) INNER JOIN saletax_d saletax_d ON (saletax_d.item_id = items.item_id) where saletax_d.saletaxm_id=" & m_Id & " GROUP BY saletax_d.saletaxm_id, items.itemscategory_id) as table_1 group by saletaxm_id", "saletax_d")
        If dT_packageSetsDetail.Tables(0).Rows.Count > 0 Then
            Dim Sets As Integer
            Sets = dT_packageSetsDetail.Tables(0).Rows(0)(1)
            ' Each pass tries to build one set. A pass whose categories are no longer all
            ' available adds nothing.
            For Seq_Id As Integer = 1 To Sets
                Dim Desc As String = "Set:"
                Dim Rate As Decimal = 0
                Dim dT_packData As DataSet = Nothing
                ' The package definition is re-read on each pass, with one row per category that a
                ' set requires.
                Dim dT_packDeta As DataSet = MyDataSet("select * from itemspackage_d order by GroupBy desc", "itemspackage_d")
                If dT_packDeta.Tables(0).Rows.Count > 0 Then
                    Dim PackageCount As Integer = 0
                    ' The first pass only counts how many required categories still have a
                    ' temporary row with at least one unit left.
                    For i = 0 To dT_packDeta.Tables(0).Rows.Count - 1
                        dT_packData = MyDataSet("select * from tmp_saleretailprint where user_id=" & CurrentUser_Id & " and qty>=1 and item_id in (select item_id from items where itemscategory_id=" & dT_packDeta.Tables(0).Rows(i)("itemscategory_id") & ") limit 1", "tmp_saleretailprint")
                        If dT_packData.Tables(0).Rows.Count > 0 Then
                            PackageCount += 1
                        End If
                    Next
                    ' Units are taken only when every category is present, so a partial set never
                    ' consumes quantity.
                    If PackageCount = dT_packDeta.Tables(0).Rows.Count Then
                        For i = 0 To dT_packDeta.Tables(0).Rows.Count - 1
                            dT_packData = MyDataSet("select * from tmp_saleretailprint where user_id=" & CurrentUser_Id & " and qty>=1 and item_id in (select item_id from items where itemscategory_id=" & dT_packDeta.Tables(0).Rows(i)("itemscategory_id") & ") limit 1", "tmp_saleretailprint")
                            If dT_packData.Tables(0).Rows.Count > 0 Then
                                Desc = Desc & vbCrLf & dT_packData.Tables(0).Rows(0)("description")
                                Rate += dT_packData.Tables(0).Rows(0)("rate")
                                ' The chosen row loses one unit. The qty>=1 condition keeps it
                                ' from going below zero.
                                cmd = New MySqlCommand("update tmp_saleretailprint set qty=qty-1 where user_id=" & CurrentUser_Id & " and SaleRetailD_Id=" & dT_packData.Tables(0).Rows(0)("SaleRetailD_Id") & " and qty>=1 and item_id in (select item_id from items where itemscategory_id=" & dT_packDeta.Tables(0).Rows(i)("itemscategory_id") & ")", conn)
                                cmd.ExecuteNonQuery()
                            End If
                        Next
                    End If

                    ' The set row has quantity 1 and the summed rate. It takes its master id from
                    ' the row fetched for the last category.
                    If PackageCount = dT_packDeta.Tables(0).Rows.Count AndAlso dT_packData.Tables(0).Rows.Count > 0 Then
                        cmd = New MySqlCommand("insert into tmp_saleretailprint (SaleRetailM_Id,Description,qty,rate,user_id) values (" & dT_packData.Tables(0).Rows(0)("SaleRetailM_Id") & ",@Description,1,@Rate," & CurrentUser_Id & ")", conn)
                        cmd.Parameters.AddWithValue("@Description", Desc)
                        cmd.Parameters.AddWithValue("@Rate", Rate)
                        cmd.ExecuteNonQuery()
                    End If
                End If
            Next Seq_Id

            ' Rows used up by sets are removed, and rows with leftover units stay. For example, if
            ' A has qty 2, B has qty 1 and the package is {A, B}, one set is built, B's row is
            ' deleted, and A remains with qty 1.
            cmd = New MySqlCommand("delete from tmp_saleretailprint where qty=0 and user_id=" & CurrentUser_Id, conn)
            cmd.ExecuteNonQuery()

        End If

    End Sub

    Public Sub MakeItemPackages(ByVal m_Id As Int32)
        Dim cmd As MySqlCommand
        Dim StrItem_ids As String = ""

        ' The user's previous print rows are cleared, so each call starts this user's output
        ' afresh.
        cmd = New MySqlCommand("delete from tmp_saleretailprint where user_id=" & CurrentUser_Id, conn)
        cmd.ExecuteNonQuery()
        '************* Make Packages According to Series
        Dim dT_items As DataSet = MyDataSet("SELECT saletax_d.saletaxm_id,saletax_d.saletaxd_id,itemspackage_m.itemsPackageM_Id,saletax_d.item_id,saletax_d.qty,saletax_d.rate" & _
                                            ",saletax_d.grouptag,itemspackage_m.itemsPackage_Name,items.item_name," & CurrentUser_Id & ",saletax_d.grouptag " & _
                                            " FROM ((items INNER JOIN itemspackage_m ON (items.itemscategory_id = itemspackage_m.itemsPackage_CustomerTypeId)) INNER JOIN saletax_d ON (saletax_d.item_id = items.item_id)) INNER JOIN customer_type ON (items.itemscategory_id = customer_type.customertype_id) " & _
                                            " WHERE (saletax_d.saletaxm_id=" & m_Id & ") " & _
                                            " ORDER BY saletax_d.grouptag ASC, itemspackage_m.itemsPackage_Name DESC", "saletax_d")
        If dT_items.Tables(0).Rows.Count > 0 Then
            For Row As Integer = 0 To dT_items.Tables(0).Rows.Count - 1
                Dim itemsPackage_Name As String = dT_items.Tables(0).Rows(Row)("itemsPackage_Name")
                Dim item_name As String = dT_items.Tables(0).Rows(Row)("item_name")
                Dim rate As Object = dT_items.Tables(0).Rows(Row)("rate")
                ' Every packaged line id is added to a comma list. The final insert uses this list
                ' to skip lines already printed.
                StrItem_ids = IIf(Len(StrItem_ids) = 0, dT_items.Tables(0).Rows(Row)("saletaxd_id"), StrItem_ids & "," & dT_items.Tables(0).Rows(Row)("saletaxd_id"))
                ' The query finds lines in the same invoice and group tag whose category has no
                ' package. These lines are folded into the packaged line's row.
                Dim dT_items2 As DataSet = MyDataSet("SELECT saletax_d.saletaxm_id,saletax_d.grouptag,saletax_d.rate,items.item_name,saletax_d.saletaxd_id " & _
                                                     " FROM ((items INNER JOIN customer_type ON (items.itemscategory_id = customer_type.customertype_id)) INNER JOIN saletax_d ON (saletax_d.item_id = items.item_id)) LEFT OUTER JOIN itemspackage_m ON (items.itemscategory_id = itemspackage_m.itemsPackage_CustomerTypeId) " & _
                                                     "  WHERE(itemspackage_m.itemsPackage_Name Is NULL)  " & _
                                                     " AND saletax_d.saletaxm_id = " & dT_items.Tables(0).Rows(Row)("saletaxm_id") & " AND saletax_d.grouptag = '" & MySqlHelper.EscapeString(dT_items.Tables(0).Rows(Row)("grouptag").ToString) & "' " & _
                                                     " ORDER BY saletax_d.grouptag ASC, itemspackage_m.itemsPackage_Name DESC", "saletax_d")
                For Row2 As Integer = 0 To dT_items2.Tables(0).Rows.Count - 1
                    ' Folded lines add their names on new lines and their rates to the packaged
                    ' line's rate. Their ids join the skip list.
                    item_name = item_name & vbCrLf & dT_items2.Tables(0).Rows(Row2)("item_name")
                    rate += dT_items2.Tables(0).Rows(Row2)("rate")
                    StrItem_ids = IIf(Len(StrItem_ids) = 0, dT_items2.Tables(0).Rows(Row2)("saletaxd_id"), StrItem_ids & "," & dT_items2.Tables(0).Rows(Row2)("saletaxd_id"))
                Next

                ' The packaged line is written with the combined rate and description. Seq_id
                ' takes the group tag, and the saletaxd_id filter limits the insert to this one
                ' line.
                cmd = New MySqlCommand("insert into tmp_saleretailprint (SaleRetailM_Id,SaleRetailD_Id,itemspackageM_id,item_id,Qty,Rate,Seq_id,Description_prefix,Description,User_Id,grouptag) " & _
                                       "SELECT saletax_d.saletaxm_id,saletax_d.saletaxd_id,itemspackage_m.itemsPackageM_Id,saletax_d.item_id,ABS(saletax_d.qty)," & _
                                       "@Rate,saletax_d.grouptag,@DescriptionPrefix,@Description," & CurrentUser_Id & ",saletax_d.grouptag " & _
                                       " FROM ((items INNER JOIN itemspackage_m ON (items.itemscategory_id = itemspackage_m.itemsPackage_CustomerTypeId)) INNER JOIN saletax_d ON (saletax_d.item_id = items.item_id)) INNER JOIN customer_type ON (items.itemscategory_id = customer_type.customertype_id) " & _
                                       " WHERE(saletax_d.saletaxm_id = " & m_Id & ") AND saletax_d.grouptag = @GroupTag AND saletax_d.saletaxd_id = @SaleTaxD_Id" & _
                                       " ORDER BY saletax_d.grouptag ASC, itemspackage_m.itemsPackage_Name DESC", conn)
                cmd.Parameters.AddWithValue("@Rate", rate)
                ' The package name becomes the prefix only when other lines were folded in.
                ' Otherwise the prefix is empty.
                cmd.Parameters.AddWithValue("@DescriptionPrefix", IIf(dT_items2.Tables(0).Rows.Count > 0, itemsPackage_Name, ""))
                cmd.Parameters.AddWithValue("@Description", item_name)
                cmd.Parameters.AddWithValue("@GroupTag", dT_items.Tables(0).Rows(Row)("grouptag").ToString)
                cmd.Parameters.AddWithValue("@SaleTaxD_Id", dT_items.Tables(0).Rows(Row)("saletaxd_id"))
                cmd.ExecuteNonQuery()
            Next
        End If
        cmd = New MySqlCommand("insert into tmp_saleretailprint (SaleRetailM_Id,SaleRetailD_Id,itemspackageM_id,item_id,Qty,Rate,Seq_id,Description,User_Id,grouptag) " & _
                               "SELECT saletax_d.saletaxm_id,saletax_d.saletaxd_id,0,saletax_d.item_id,ABS(saletax_d.qty),saletax_d.rate,saletax_d.grouptag,items.item_name," & CurrentUser_Id & ",saletax_d.grouptag " & _
                           " FROM items INNER JOIN saletax_d ON saletax_d.item_id = items.item_id INNER JOIN customer_type ON items.itemscategory_id = customer_type.customertype_id " & _
                           " WHERE(saletax_d.saletaxm_id = " & m_Id & ")" & IIf(Len(StrItem_ids) = 0, "", " AND saletax_d.saletaxd_id not in (" & StrItem_ids & ") ") & _
                           " ORDER BY saletax_d.grouptag ASC", conn)
        cmd.ExecuteNonQuery()

    End Sub

    Public Sub Set_GridColumnAutoSizeMode(ByVal Grd As DataGridView)
        ' Visible columns are set to fit all cells. DoEvents runs when a visible column's index is
        ' a multiple of 10, which lets the UI process messages during long re-measurements.
        For var = 0 To Grd.ColumnCount - 1
            If Grd.Columns(var).Visible = True Then
                Grd.Columns(var).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                If var Mod 10 = 0 Then
                    Application.DoEvents()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Despite the name, the header and each visible row get the fixed height H, with DoEvents at
    ''' every tenth row index.
    ''' </summary>
    Public Sub Set_GridRowAutoSizeMode(ByVal Grd As DataGridView, ByVal H As Integer)
        Grd.ColumnHeadersHeight = H

        For Row As Integer = 0 To Grd.RowCount - 1
            If Grd.Rows(Row).Visible = True Then
                Grd.Rows(Row).Height = H
                If Row Mod 10 = 0 Then
                    Application.DoEvents()
                End If
            End If
        Next
    End Sub

    Public Function check_Conn() As Boolean
        Try
            ' The connection is opened only when it is Closed. Any other state returns True
            ' without reopening. The connection string is re-applied before each open.
            If conn.State = ConnectionState.Closed Then
                conn.ConnectionString = myConnectionString
                conn.Open()
                Return True
            Else
                Return True
            End If
        Catch ex As Exception
            ' Any exception while opening is swallowed and reported as False.
            Return False
        End Try
    End Function

    Public Sub CheckAllNodes(ByVal treeNode As TreeNode, Optional ByVal checkChildren As Boolean = False, Optional ByVal checkEntireTree As Boolean = False, Optional ByVal CheckedStatus As Boolean = True)
        Dim subNode As TreeNode

        ' Each Checked assignment raises the TreeView's BeforeCheck and AfterCheck events.
        treeNode.Checked = CheckedStatus

        ' Without checkChildren, only this node changes, even if checkEntireTree is set. With both
        ' flags set, the recursion passes True for both, so the whole subtree gets CheckedStatus.
        If checkChildren = True Then
            For Each subNode In treeNode.Nodes
                subNode.Checked = CheckedStatus

                If checkEntireTree = True Then
                    CheckAllNodes(subNode, True, True, CheckedStatus)
                End If
            Next
        End If
    End Sub

#End Region

#Region "Items Cost and Pricing"

    Public Function UnitEqualTo(ByVal Item_Id As Int64, ByVal Unit_Id As Int64) As Decimal
        Dim dT_Units As DataSet
        ' The multiplier is computed by the database function. The first column of the first row
        ' is returned, or 0 when no row comes back.
        dT_Units = MyDataSet("select func_itemMultiplier(" & Item_Id & "," & Unit_Id & ")", "items_unit")

        If dT_Units.Tables(0).Rows.Count > 0 Then
            Return dT_Units.Tables(0).Rows(0)(0)
        End If
        Return 0
    End Function

    Public Function PackingName(ByVal Item_Id As Int64) As String
        Dim dT_Units As DataSet
        ' The packing name comes from a database function, and an empty string is returned when no
        ' row comes back.
        dT_Units = MyDataSet("select func_itemPacking(" & Item_Id & ")", "items_unit")

        If dT_Units.Tables(0).Rows.Count > 0 Then
            Return dT_Units.Tables(0).Rows(0)(0)
        End If
        Return ""
    End Function

    Public Function ConvertToUnit1(ByVal Unit1x As Int64, ByVal Unit2x As Int64, ByVal Unit3x As Int64, ByVal Unit4x As Int64, ByVal Qty As Int64) As Int64
        ' Only Unit2x is used here. The remainder after whole unit-2 amounts is the unit-1 count,
        ' so 250 Mod 12 gives 10.
        Return Qty Mod Unit2x
    End Function

    Public Function ConvertToUnit2(ByVal Unit1x As Int64, ByVal Unit2x As Int64, ByVal Unit3x As Int64, ByVal Unit4x As Int64, ByVal Qty As Int64) As Int64
        ' The unit-3 and unit-4 amounts are taken off first, and the rest is divided by
        ' Unit2x*Unit1x. With multipliers 1, 12, 10, 1 and a quantity of 250, unit 3 is 2, so (250
        ' - 240) / 12 is 0.83, and Int returns 0.
        Return Int((Qty - (ConvertToUnit3(Unit1x, Unit2x, Unit3x, Unit4x, Qty) * Unit3x * Unit2x + _
                           ConvertToUnit4(Unit1x, Unit2x, Unit3x, Unit4x, Qty) * Unit4x * Unit3x * Unit2x)) _
                    / (Unit2x * Unit1x))
    End Function

    Public Function ConvertToUnit3(ByVal Unit1x As Int64, ByVal Unit2x As Int64, ByVal Unit3x As Int64, ByVal Unit4x As Int64, ByVal Qty As Int64) As Int64

        ' A multiplier of 1 or less marks an unused level, which counts as 0.
        If Unit3x <= 1 Then
            Return 0
        End If
        ' After whole unit-4 amounts are removed, the rest is divided by the size of one unit 3.
        ' In the example above, 250 / (10*12*1) is 2.08, and Int returns 2.
        Return Int((Qty - ConvertToUnit4(Unit1x, Unit2x, Unit3x, Unit4x, Qty) * Unit4x * Unit3x * Unit2x * Unit1x) _
                   / (Unit3x * Unit2x * Unit1x))
    End Function

    Public Function ConvertToUnit4(ByVal Unit1x As Int64, ByVal Unit2x As Int64, ByVal Unit3x As Int64, ByVal Unit4x As Int64, ByVal Qty As Int64) As Int64
        ' A multiplier of 1 or less means unit 4 is unused, so 0 is returned.
        If Unit4x <= 1 Then
            Return 0
        End If
        ' The quantity is divided by the product of all four multipliers. The division yields a
        ' Double, and Int rounds it down to whole unit-4 amounts.
        Return Int((Qty) / (Unit4x * Unit3x * Unit2x * Unit1x))
    End Function

#End Region

End Module
