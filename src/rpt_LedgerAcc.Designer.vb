Partial Class rpt_LedgerAcc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A plain layout of the controls this screen declares (its designer piece is missing): the
    ''' period, company, year and pickers on the left, the account and tag trees beside them, the
    ''' toolbar on top and the setup grid on its own panel. Layout panels it declares stay empty.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Dt_From = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox
        Me.Lbl_Detailed = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Cmd_PrintPreview = New System.Windows.Forms.Button
        Me.Tvw_COA = New System.Windows.Forms.TreeView
        Me.cmb_Detailed = New System.Windows.Forms.ComboBox
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo
        Me.Cmd_RefreshCoa = New System.Windows.Forms.Button
        Me.Lbl_FormCaption = New System.Windows.Forms.Label
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button
        Me.Tb_Main = New System.Windows.Forms.ToolStrip
        Me.tb_Close = New System.Windows.Forms.ToolStripButton
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton
        Me.Panel_Setup = New System.Windows.Forms.Panel
        Me.Grd_Setup = New System.Windows.Forms.DataGridView
        Me.Rb_AllAccounts = New System.Windows.Forms.RadioButton
        Me.Rb_SingleAccount = New System.Windows.Forms.RadioButton
        Me.Rb_MultipleAccounts = New System.Windows.Forms.RadioButton
        Me.Tlp_SearchbyCoaName = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txt_CoaName = New System.Windows.Forms.TextBox
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.tvw_Tags = New System.Windows.Forms.TreeView
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.Tlp_SearchbyTagName = New System.Windows.Forms.TableLayoutPanel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Txt_TagName = New System.Windows.Forms.TextBox
        Me.Cmd_RefreshTags = New System.Windows.Forms.Button
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Lbl_SearchByTagName = New System.Windows.Forms.Label
        Me.tb_ActionTags = New System.Windows.Forms.ToolStrip
        Me.Tb_ActionSelectAll_Tag = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionSelectNone_Tag = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionCOA = New System.Windows.Forms.ToolStrip
        Me.Tb_ActionSelectAll_Coa = New System.Windows.Forms.ToolStripButton
        Me.Tb_ActionSelectNone_Coa = New System.Windows.Forms.ToolStripButton
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Chk_GroupByTag = New System.Windows.Forms.CheckBox
        Me.Chk_SeperatePages = New System.Windows.Forms.CheckBox
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel
        Me.Label8 = New System.Windows.Forms.Label
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Cmd_WA = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.Label8.Location = New System.Drawing.Point(12, 70)
        Me.Label8.Size = New System.Drawing.Size(150, 22)
        Me.Label9.Location = New System.Drawing.Point(12, 98)
        Me.Label9.Size = New System.Drawing.Size(150, 22)
        Me.Dt_From.Location = New System.Drawing.Point(165, 98)
        Me.Dt_From.Size = New System.Drawing.Size(220, 22)
        Me.Label10.Location = New System.Drawing.Point(12, 126)
        Me.Label10.Size = New System.Drawing.Size(150, 22)
        Me.Dt_To.Location = New System.Drawing.Point(165, 126)
        Me.Dt_To.Size = New System.Drawing.Size(220, 22)
        Me.Label2.Location = New System.Drawing.Point(12, 154)
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Cmb_Companies.Location = New System.Drawing.Point(165, 154)
        Me.Cmb_Companies.Size = New System.Drawing.Size(220, 22)
        Me.Label6.Location = New System.Drawing.Point(12, 182)
        Me.Label6.Size = New System.Drawing.Size(150, 22)
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(165, 182)
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(220, 22)
        Me.Lbl_Detailed.Location = New System.Drawing.Point(12, 210)
        Me.Lbl_Detailed.Size = New System.Drawing.Size(150, 22)
        Me.cmb_Detailed.Location = New System.Drawing.Point(165, 210)
        Me.cmb_Detailed.Size = New System.Drawing.Size(220, 22)
        Me.Label5.Location = New System.Drawing.Point(12, 238)
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(165, 238)
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(220, 22)
        Me.Label3.Location = New System.Drawing.Point(12, 266)
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.TextBox1.Location = New System.Drawing.Point(165, 266)
        Me.TextBox1.Size = New System.Drawing.Size(220, 22)
        Me.Label1.Location = New System.Drawing.Point(12, 294)
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Txt_CoaName.Location = New System.Drawing.Point(165, 294)
        Me.Txt_CoaName.Size = New System.Drawing.Size(220, 22)
        Me.Label4.Location = New System.Drawing.Point(12, 322)
        Me.Label4.Size = New System.Drawing.Size(150, 22)
        Me.Txt_TagName.Location = New System.Drawing.Point(165, 322)
        Me.Txt_TagName.Size = New System.Drawing.Size(220, 22)
        Me.Label11.Location = New System.Drawing.Point(12, 350)
        Me.Label11.Size = New System.Drawing.Size(150, 22)
        Me.TextBox2.Location = New System.Drawing.Point(165, 350)
        Me.TextBox2.Size = New System.Drawing.Size(220, 22)
        Me.Rb_AllAccounts.Location = New System.Drawing.Point(12, 378)
        Me.Rb_AllAccounts.Size = New System.Drawing.Size(180, 22)
        Me.Rb_SingleAccount.Location = New System.Drawing.Point(12, 402)
        Me.Rb_SingleAccount.Size = New System.Drawing.Size(180, 22)
        Me.Rb_MultipleAccounts.Location = New System.Drawing.Point(12, 426)
        Me.Rb_MultipleAccounts.Size = New System.Drawing.Size(180, 22)
        Me.Chk_GroupByTag.Location = New System.Drawing.Point(12, 450)
        Me.Chk_GroupByTag.Size = New System.Drawing.Size(180, 22)
        Me.Chk_SeperatePages.Location = New System.Drawing.Point(12, 474)
        Me.Chk_SeperatePages.Size = New System.Drawing.Size(180, 22)
        Me.Cmd_PrintPreview.Location = New System.Drawing.Point(12, 504)
        Me.Cmd_PrintPreview.Size = New System.Drawing.Size(180, 32)
        Me.Cmd_PrintPreview.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_PrintPreview.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPreview.UseVisualStyleBackColor = False
        Me.Cmd_WA.Location = New System.Drawing.Point(12, 542)
        Me.Cmd_WA.Size = New System.Drawing.Size(180, 32)
        Me.Cmd_WA.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_WA.ForeColor = System.Drawing.Color.White
        Me.Cmd_WA.UseVisualStyleBackColor = False
        Me.Tb_ActionCOA.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_ActionCOA.Location = New System.Drawing.Point(400, 70)
        Me.Cmd_RefreshCoa.Location = New System.Drawing.Point(560, 68)
        Me.Cmd_RefreshCoa.Size = New System.Drawing.Size(90, 26)
        Me.Tvw_COA.CheckBoxes = True
        Me.Tvw_COA.Location = New System.Drawing.Point(400, 100)
        Me.Tvw_COA.Size = New System.Drawing.Size(300, 420)
        Me.Lbl_SearchByTagName.Location = New System.Drawing.Point(710, 70)
        Me.Lbl_SearchByTagName.Size = New System.Drawing.Size(150, 22)
        Me.tb_ActionTags.Dock = System.Windows.Forms.DockStyle.None
        Me.tb_ActionTags.Location = New System.Drawing.Point(860, 70)
        Me.Cmd_RefreshTags.Location = New System.Drawing.Point(920, 68)
        Me.Cmd_RefreshTags.Size = New System.Drawing.Size(90, 26)
        Me.tvw_Tags.CheckBoxes = True
        Me.tvw_Tags.Location = New System.Drawing.Point(710, 100)
        Me.tvw_Tags.Size = New System.Drawing.Size(300, 420)
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close, Me.Tb_Setup})
        Me.tb_ActionTags.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll_Tag, Me.Tb_ActionSelectNone_Tag})
        Me.Tb_ActionCOA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll_Coa, Me.Tb_ActionSelectNone_Coa})
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(12, 30)
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(400, 30)
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(420, 30)
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(110, 28)
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(12, 70)
        Me.Panel_Setup.Size = New System.Drawing.Size(1000, 450)
        Me.Panel_Setup.Visible = False
        Me.Tlp_SearchbyCoaName.Visible = False
        Me.FlowLayoutPanel1.Visible = False
        Me.TableLayoutPanel2.Visible = False
        Me.TableLayoutPanel3.Visible = False
        Me.FlowLayoutPanel2.Visible = False
        Me.Tlp_SearchbyTagName.Visible = False
        Me.TableLayoutPanel4.Visible = False
        Me.Label7.Visible = False
        Me.TableLayoutPanel1.Visible = False
        Me.FlowLayoutPanel3.Visible = False
        Me.FlowLayoutPanel4.Visible = False
        Me.FlowLayoutPanel5.Visible = False
        Me.TableLayoutPanel5.Visible = False
        Me.Dt_To.Name = "Dt_To"
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "To Date"
        Me.Dt_From.Name = "Dt_From"
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "From Date"
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Fiscal Year"
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Lbl_Detailed.Name = "Lbl_Detailed"
        Me.Lbl_Detailed.Text = "Detailed"
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Companies"
        Me.Cmd_PrintPreview.Name = "Cmd_PrintPreview"
        Me.Cmd_PrintPreview.Text = "Show Ledger"
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.cmb_Detailed.Name = "cmb_Detailed"
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.Cmd_RefreshCoa.Name = "Cmd_RefreshCoa"
        Me.Cmd_RefreshCoa.Text = "&Refresh"
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Text = "Account Ledger"
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Tb_Main.Name = "Tb_Main"
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Text = "Close"
        Me.Tb_Setup.Name = "Tb_Setup"
        Me.Tb_Setup.Text = "Setup"
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Rb_AllAccounts.Name = "Rb_AllAccounts"
        Me.Rb_AllAccounts.Text = "All Accounts"
        Me.Rb_SingleAccount.Name = "Rb_SingleAccount"
        Me.Rb_SingleAccount.Text = "Single Account"
        Me.Rb_MultipleAccounts.Name = "Rb_MultipleAccounts"
        Me.Rb_MultipleAccounts.Text = "Multiple Accounts"
        Me.Tlp_SearchbyCoaName.Name = "Tlp_SearchbyCoaName"
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Select Chart of Account(s)"
        Me.Txt_CoaName.Name = "Txt_CoaName"
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.tvw_Tags.Name = "tvw_Tags"
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.Tlp_SearchbyTagName.Name = "Tlp_SearchbyTagName"
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Search by Tag Name"
        Me.Txt_TagName.Name = "Txt_TagName"
        Me.Cmd_RefreshTags.Name = "Cmd_RefreshTags"
        Me.Cmd_RefreshTags.Text = "&Refresh"
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Search by Account"
        Me.TextBox1.Name = "TextBox1"
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Search by Account Name"
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Select Tag Name(s)"
        Me.Lbl_SearchByTagName.Name = "Lbl_SearchByTagName"
        Me.Lbl_SearchByTagName.Text = "Select Tag Name(s)"
        Me.tb_ActionTags.Name = "tb_ActionTags"
        Me.Tb_ActionSelectAll_Tag.Name = "Tb_ActionSelectAll_Tag"
        Me.Tb_ActionSelectAll_Tag.Text = "All"
        Me.Tb_ActionSelectNone_Tag.Name = "Tb_ActionSelectNone_Tag"
        Me.Tb_ActionSelectNone_Tag.Text = "None"
        Me.Tb_ActionCOA.Name = "Tb_ActionCOA"
        Me.Tb_ActionSelectAll_Coa.Name = "Tb_ActionSelectAll_Coa"
        Me.Tb_ActionSelectAll_Coa.Text = "All"
        Me.Tb_ActionSelectNone_Coa.Name = "Tb_ActionSelectNone_Coa"
        Me.Tb_ActionSelectNone_Coa.Text = "None"
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.Chk_GroupByTag.Name = "Chk_GroupByTag"
        Me.Chk_GroupByTag.Text = "Group by Tag"
        Me.Chk_SeperatePages.Name = "Chk_SeperatePages"
        Me.Chk_SeperatePages.Text = "Separate Pages"
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Select Date Range"
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "WhatsApp No."
        Me.TextBox2.Name = "TextBox2"
        Me.Cmd_WA.Name = "Cmd_WA"
        Me.Cmd_WA.Text = "WhatsApp PDF"
        Me.cmb_Detailed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Detailed.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.CustomFormat = "MMM dd, yyyy HH:mm:ss"
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Controls.Add(Me.Dt_To)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Dt_From)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Lbl_Detailed)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Cmd_PrintPreview)
        Me.Controls.Add(Me.Tvw_COA)
        Me.Controls.Add(Me.cmb_Detailed)
        Me.Controls.Add(Me.SlcMultiCombo_Item)
        Me.Controls.Add(Me.Cmd_RefreshCoa)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Rb_AllAccounts)
        Me.Controls.Add(Me.Rb_SingleAccount)
        Me.Controls.Add(Me.Rb_MultipleAccounts)
        Me.Controls.Add(Me.Tlp_SearchbyCoaName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txt_CoaName)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.tvw_Tags)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.Tlp_SearchbyTagName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txt_TagName)
        Me.Controls.Add(Me.Cmd_RefreshTags)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Lbl_SearchByTagName)
        Me.Controls.Add(Me.tb_ActionTags)
        Me.Controls.Add(Me.Tb_ActionCOA)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Chk_GroupByTag)
        Me.Controls.Add(Me.Chk_SeperatePages)
        Me.Controls.Add(Me.FlowLayoutPanel3)
        Me.Controls.Add(Me.FlowLayoutPanel4)
        Me.Controls.Add(Me.FlowLayoutPanel5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TableLayoutPanel5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Cmd_WA)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1030, 560)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KeyPreview = True
        Me.Name = "rpt_LedgerAcc"
        Me.Text = "Account Ledger"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
