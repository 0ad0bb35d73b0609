' The screen's layout: the controls its code uses, in the pattern of the sibling inward screens.
Partial Class Frm_BeamInward
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tb_CmbFiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Tb_CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Lbl_Folio = New System.Windows.Forms.Label()
        Me.Dt_Dated = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_ContactPerson = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Party = New slcMultiCombo.slcMultiCombo()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Beam = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_PhoneNo = New System.Windows.Forms.Label()
        Me.Txt_BeamWidth = New System.Windows.Forms.TextBox()
        Me.Lbl_FaxNo = New System.Windows.Forms.Label()
        Me.Txt_BeamWeight = New System.Windows.Forms.TextBox()
        Me.Lbl_Zone = New System.Windows.Forms.Label()
        Me.Txt_BeamQty = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txt_IdFrom = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_IdTo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_ZoneFind = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_CustomerFind = New slcMultiCombo.slcMultiCombo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_BeamFind = New slcMultiCombo.slcMultiCombo()
        Me.Txt_CustomerId = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.Txt_CustomerId.Name = "Txt_CustomerId"
        Me.Txt_CustomerId.Visible = False
        Me.Tab_mainEntry.Controls.Add(Me.Txt_CustomerId)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Height = 70
        Me.Panel1.BackColor = System.Drawing.Color.LimeGreen
        Me.Panel1.Name = "Panel1"
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.Lbl_FormCaption.SetBounds(130, 3, 500, 30)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.Text = "Hide &Menu"
        Me.Cmd_ShowMenu.SetBounds(3, 3, 115, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Fiscal Year"
        Me.Label2.SetBounds(3, 42, 80, 20)
        Me.Tb_CmbFiscalYear.Name = "Tb_CmbFiscalYear"
        Me.Tb_CmbFiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbFiscalYear.SetBounds(85, 38, 230, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Company"
        Me.Label18.SetBounds(333, 42, 80, 20)
        Me.Tb_CmbCompany.Name = "Tb_CmbCompany"
        Me.Tb_CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbCompany.SetBounds(415, 38, 230, 24)
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Lbl_FormCaption, Me.Cmd_ShowMenu, Me.Label2, Me.Tb_CmbFiscalYear, Me.Label18, Me.Tb_CmbCompany})
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.Top
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.Tb_Print, Me.tb_Close})
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Text = "&Add"
        Me.Tb_Delete.Name = "Tb_Delete"
        Me.Tb_Delete.Text = "&Delete"
        Me.Tb_Edit.Name = "Tb_Edit"
        Me.Tb_Edit.Text = "&Edit"
        Me.Tb_Revert.Name = "Tb_Revert"
        Me.Tb_Revert.Text = "&Revert"
        Me.Tb_Save.Name = "Tb_Save"
        Me.Tb_Save.Text = "&Save"
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Text = "F&ind"
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Text = "&Print"
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Text = "&Close"
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Move_First.Name = "Move_First"
        Me.Move_First.Text = "Move Firs&t"
        Me.Move_Previous.Name = "Move_Previous"
        Me.Move_Previous.Text = "Move Pre&vious"
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Text = "Refresh"
        Me.Move_Next.Name = "Move_Next"
        Me.Move_Next.Text = "Move &Next"
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Text = "Move &Last"
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab_Main.Controls.AddRange(New System.Windows.Forms.Control() {Me.Tab_mainEntry, Me.Tab_mainList, Me.Tab_Setup})
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.RowCount = 7
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_1.SetBounds(5, 5, 455, 215)
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Text = "Id"
        Me.Lbl_DisplayId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DisplayId.AutoSize = True
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(290, 25)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Lbl_Folio.Name = "Lbl_Folio"
        Me.Lbl_Folio.Text = "Date"
        Me.Lbl_Folio.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Folio.AutoSize = True
        Me.Dt_Dated.Name = "Dt_Dated"
        Me.Dt_Dated.Size = New System.Drawing.Size(290, 25)
        Me.Tlp_1.Controls.Add(Me.Lbl_Folio, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Dt_Dated, 1, 1)
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Lbl_ContactPerson.Name = "Lbl_ContactPerson"
        Me.Lbl_ContactPerson.Text = "Party"
        Me.Lbl_ContactPerson.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ContactPerson.AutoSize = True
        Me.SlcMultiCombo_Party.Name = "SlcMultiCombo_Party"
        Me.SlcMultiCombo_Party.Size = New System.Drawing.Size(290, 25)
        Me.Tlp_1.Controls.Add(Me.Lbl_ContactPerson, 0, 2)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Party, 1, 2)
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Beam"
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.SlcMultiCombo_Beam.Name = "SlcMultiCombo_Beam"
        Me.SlcMultiCombo_Beam.Size = New System.Drawing.Size(290, 25)
        Me.Tlp_1.Controls.Add(Me.Label4, 0, 3)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Beam, 1, 3)
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Lbl_PhoneNo.Name = "Lbl_PhoneNo"
        Me.Lbl_PhoneNo.Text = "Beam Width"
        Me.Lbl_PhoneNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_PhoneNo.AutoSize = True
        Me.Txt_BeamWidth.Name = "Txt_BeamWidth"
        Me.Txt_BeamWidth.Size = New System.Drawing.Size(290, 25)
        Me.Tlp_1.Controls.Add(Me.Lbl_PhoneNo, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Txt_BeamWidth, 1, 4)
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Lbl_FaxNo.Name = "Lbl_FaxNo"
        Me.Lbl_FaxNo.Text = "Beam Weight"
        Me.Lbl_FaxNo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FaxNo.AutoSize = True
        Me.Txt_BeamWeight.Name = "Txt_BeamWeight"
        Me.Txt_BeamWeight.Size = New System.Drawing.Size(290, 25)
        Me.Tlp_1.Controls.Add(Me.Lbl_FaxNo, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Txt_BeamWeight, 1, 5)
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Lbl_Zone.Name = "Lbl_Zone"
        Me.Lbl_Zone.Text = "Beam Qty"
        Me.Lbl_Zone.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Zone.AutoSize = True
        Me.Txt_BeamQty.Name = "Txt_BeamQty"
        Me.Txt_BeamQty.Size = New System.Drawing.Size(290, 25)
        Me.Tlp_1.Controls.Add(Me.Lbl_Zone, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Txt_BeamQty, 1, 6)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Height = 70
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "From #"
        Me.Label14.AutoSize = True
        Me.Txt_IdFrom.Name = "Txt_IdFrom"
        Me.Txt_IdFrom.Size = New System.Drawing.Size(150, 25)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label14)
        Me.FlowLayoutPanel1.Controls.Add(Me.Txt_IdFrom)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "To #"
        Me.Label13.AutoSize = True
        Me.Txt_IdTo.Name = "Txt_IdTo"
        Me.Txt_IdTo.Size = New System.Drawing.Size(150, 25)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label13)
        Me.FlowLayoutPanel1.Controls.Add(Me.Txt_IdTo)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "From"
        Me.Label5.AutoSize = True
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.Size = New System.Drawing.Size(150, 25)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label5)
        Me.FlowLayoutPanel1.Controls.Add(Me.Dt_From)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "To"
        Me.Label6.AutoSize = True
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.Size = New System.Drawing.Size(150, 25)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label6)
        Me.FlowLayoutPanel1.Controls.Add(Me.Dt_To)
        Me.Lbl_ZoneFind.Name = "Lbl_ZoneFind"
        Me.Lbl_ZoneFind.Text = "Party"
        Me.Lbl_ZoneFind.AutoSize = True
        Me.SlcMultiCombo_CustomerFind.Name = "SlcMultiCombo_CustomerFind"
        Me.SlcMultiCombo_CustomerFind.Size = New System.Drawing.Size(150, 25)
        Me.FlowLayoutPanel1.Controls.Add(Me.Lbl_ZoneFind)
        Me.FlowLayoutPanel1.Controls.Add(Me.SlcMultiCombo_CustomerFind)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Beam"
        Me.Label3.AutoSize = True
        Me.SlcMultiCombo_BeamFind.Name = "SlcMultiCombo_BeamFind"
        Me.SlcMultiCombo_BeamFind.Size = New System.Drawing.Size(150, 25)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.SlcMultiCombo_BeamFind)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(120, 27)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ShowResults)
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Results.AllowUserToAddRows = False
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.ReadOnly = True
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Controls.Add(Me.FlowLayoutPanel1)
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "Frm_BeamInward"
        Me.Text = "Beam Inward"
        Me.ResumeLayout(False)
    End Sub
End Class
