' Fits this preview form to the main window, lists it in the main window's open-forms grid when
' its caption matches a voucher type, and toggles the shared side menu for every open child form.
' Load sets the form's size, the menu button text and the grid row, and hooks HandleDestroyed.
' Closing disposes the form. The menu toggle reads TableLayoutPanel1's visibility but changes
' Panel1's visibility and the main window's left padding.
Imports System.Drawing.Printing
Public Class Frm_PrintPreview

    Private Sub rpt_Viewer_Click(sender As System.Object, e As System.EventArgs) Handles rpt_Viewer.Click

    End Sub

    Private Sub rpt_Viewer_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles rpt_Viewer.MouseClick

    End Sub

    Private Sub Frm_PrintPreview_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim Ds As DataSet
        ' The DSN string starts as 255 spaces and is passed to MakeMySQLDSN with the login form's
        ' trimmed fields and port 3306.
        Dim ServerDSN As String = New String(Space(255))
        Call MakeMySQLDSN("retailer-basic", "surelink", "", ServerDSN, Trim(Frm_Connect.Txt_Id.Text), Trim(Frm_Connect.Txt_Password.Text), Trim(Frm_Connect.Txt_Server.Text), "3306", SendMessageToParent_Server)
        Me.Left = 0
        Me.Top = 0
        ' The form fills the main window's display area, minus 7 pixels in each dimension.
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7

        Me.rpt_Viewer.Zoom(1)

        'Display Hide Menu Option Here on Load
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Me.Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Me.Cmd_ShowMenu.Text = "Show &Menu"
        End If

        ' The caption is escaped before it goes into the SQL, so a quote in it cannot end the
        ' literal. Only the first matching row is used. With no match, the form is not listed.
        Ds = MyDataSet("Select * from vouchertype where vouchertype_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Me.Text) & "'", "vouchertype")
        If Ds.Tables(0).Rows.Count > 0 Then
            Dim Row As New DataGridViewRow()
            Row.CreateCells(mdiMain.Grd_OpenForms)
            Row.Cells(0).Value = Ds.Tables(0).Rows(0)("vouchertype_id")
            Row.Cells(1).Value = Ds.Tables(0).Rows(0)("vouchertype_Name")
            ' The window handle is stored as text so the row can be tied to this form.
            Row.Cells(2).Value = Me.Handle.ToString()
            ' Inserting at index 0 and then selecting that row makes the newest form the current
            ' one.
            mdiMain.Grd_OpenForms.Rows.Insert(0, Row)
            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If

        End If

        AddHandler Me.HandleDestroyed, AddressOf Child_HandleDestroyed 'raise event on form close
    End Sub

    Private Sub tb_Close_Click(sender As System.Object, e As System.EventArgs) Handles tb_Close.Click
        ' With exactly two forms open, the menu padding of 230 is restored before this form is
        ' disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim a As New System.Windows.Forms.Padding
            a.Left = 230
            mdiMain.Padding = a
            mdiMain.Panel1.Visible = True
        End If

        Me.Dispose()

    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim a As New System.Windows.Forms.Padding
            a.Left = 230
            mdiMain.Padding = a
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim b As New System.Windows.Forms.Padding
            b.Left = 0
            mdiMain.Padding = b
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub

    Private Sub ChangeTextofControlOnAllOpenForms(ControlName As String, NewText As String)
        For Each f As Form In My.Application.OpenForms
            ' Only each form's top-level controls are searched. Exit For leaves just the inner
            ' loop, so every other form is still updated.
            If UCase(f.Name) <> "MDIMAIN" Then
                For Each cntrl As System.Windows.Forms.Control In f.Controls
                    If cntrl.Name = ControlName Then
                        cntrl.Text = NewText
                        ' With cascading on, the main window re-cascades its children once for
                        ' each form that matches.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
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


End Class
