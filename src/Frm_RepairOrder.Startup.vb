' Sets up the repair order form when it is created, resized and first shown. On handle creation
' the form sizes itself to the MDI parent's display area. On resize, one panel is stretched to
' fill the main tab. On first show, the user's Open right for the voucher type held in Tag is
' checked. If it is missing, the form is disposed; otherwise fiscal year, company and voucher type
' are set up, data is refreshed, the date filter is set to today and the record is locked.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_RepairOrder
    Inherits System.Windows.Forms.Form

#Region "Event Handlers"
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        ' The form is pinned to the top-left corner and made 7 units smaller than the parent's
        ' display area in each direction.
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub
    Private Sub Frm_RepairOrder_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Dim C As Control
        For Each C In Me.Tab_mainEntry.Controls
            ' InStr returns 0 when the text is absent, so only the first control whose name
            ' contains ROPanel is resized.
            If InStr(C.Name, "ROPanel") > 0 Then
                C.Size = Tab_mainEntry.Size
                Exit For
            End If
        Next
    End Sub
    Private Sub Frm_RepairOrder_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        ' Leaves the handler if the form's handle no longer exists.
        If Me.Created = False Then Exit Sub

        Application.DoEvents()

        'Check if the user is authorized to open this form
        Dim OpenRights As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " &
                                                     "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" &
                                                     MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))",
                                                     "rights")

        ' No row means the user lacks the Open right for this voucher type, so the form is
        ' disposed and none of the setup below runs.
        If OpenRights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Me.Dispose()
        Else
            Common.Log(Me.Tag, "OPEN", "")

            Lbl_FormCaption.Text = Me.Text
            Cursor.Current = Cursors.WaitCursor

            If mdiMain.TableLayoutPanel1.Visible = True Then
                Cmd_ShowMenu.Text = "Hide &Menu"
            Else
                Cmd_ShowMenu.Text = "Show &Menu"
            End If
            fill_fiscalyear()
            ' When the fiscal year is bound, the combo is locked to the user's own year; otherwise
            ' it defaults to the global year.
            If Common.FiscalYear_Bounded = 1 Then
                Cmb_FiscalYear.Enabled = False
                Common.ShowComboText(Cmb_FiscalYear, Common.FiscalYear_id)
            Else
                Common.ShowComboText(Cmb_FiscalYear, Common.Global_FiscalYearId)
            End If

            fill_Companies()
            If Common.Company_Bounded = 1 Then
                Cmb_Company.Enabled = False
                Common.ShowComboText(Cmb_Company, Common.Company_Id)
            Else
                Common.ShowComboText(Cmb_Company, Common.Global_CompanyId)
            End If


            Setup_VoucherType()

            Tb_Refresh_Click(Me, e)

            Dt_From.Checked = True
            Dt_To.Checked = True
            Dt_From.Value = Today
            ' Tomorrow at 00:00 minus one second gives 23:59:59 today, so the range covers the
            ' whole current day.
            Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))

            SetRecordStatus("lock")

        End If
    End Sub
#End Region

End Class
