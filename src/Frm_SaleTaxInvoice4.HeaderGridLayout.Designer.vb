Partial Public Class Frm_SaleTaxInvoice4

    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo1 = New slcMultiCombo.slcMultiCombo()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo2 = New slcMultiCombo.slcMultiCombo()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo4 = New slcMultiCombo.slcMultiCombo()
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.barcode = New System.Windows.Forms.GroupBox()
        Me.Lbl_OwnerName = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        CType(Me.Grd_SaleTax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Tlp_ItemEntry.SuspendLayout()
        Me.Tlp_Filter.SuspendLayout()
        Me.Tb_AddDeleteEditD.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Entry.SuspendLayout()
        CType(Me.Grd_Serial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Flp_Master.SuspendLayout()
        Me.Tlp_VehicleAccount.SuspendLayout()
        Me.Tlp_LetterHead.SuspendLayout()
        Me.Tlp_DisplayId.SuspendLayout()
        Me.Tlp_Folio.SuspendLayout()
        Me.Tlp_DatedSaletax.SuspendLayout()
        Me.Tlp_Ref.SuspendLayout()
        Me.Tlp_RefDate.SuspendLayout()
        Me.Tlp_PONoDate.SuspendLayout()
        Me.Tlp_DeliveryDateValidity.SuspendLayout()
        Me.Tlp_Zone.SuspendLayout()
        Me.Tlp_PartyFolio.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Pic_PasteCust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_ParentSaletaxM_Id.SuspendLayout()
        Me.Tlp_PartyCode.SuspendLayout()
        Me.Tlp_PartyCellSearch.SuspendLayout()
        Me.Tlp_PartyName.SuspendLayout()
        Me.Tlp_CreditLimit.SuspendLayout()
        Me.Tlp_PartyName2.SuspendLayout()
        Me.TableLayoutPanel28.SuspendLayout()
        Me.Tlp_DeliveryRoute.SuspendLayout()
        Me.Tlp_SubListEmp.SuspendLayout()
        Me.Tlp_LastBillDetail.SuspendLayout()
        Me.Tlp_PartyNameCustNameCellNumber.SuspendLayout()
        Me.Tlp_PartyType.SuspendLayout()
        Me.Tlp_CustJob.SuspendLayout()
        Me.Tlp_ContraAcc.SuspendLayout()
        Me.Tlp_Driver.SuspendLayout()
        Me.Tlp_Rep.SuspendLayout()
        Me.Tlp_Middleman.SuspendLayout()
        Me.Tlp_Vehicle.SuspendLayout()
        Me.Tlp_M_Rate.SuspendLayout()
        Me.Tlp_OpenText1.SuspendLayout()
        Me.Tlp_OpenText2.SuspendLayout()
        Me.Tlp_OpenText3.SuspendLayout()
        Me.Tlp_OpenText4.SuspendLayout()
        Me.Tlp_OpenText5.SuspendLayout()
        Me.Tlp_OpenText6.SuspendLayout()
        Me.Tlp_OpenText7.SuspendLayout()
        Me.Tlp_OpenText8.SuspendLayout()
        Me.Tlp_OpenText9.SuspendLayout()
        Me.Tlp_OpenText10.SuspendLayout()
        Me.Tlp_Freight.SuspendLayout()
        Me.Tlp_PaymentTerms.SuspendLayout()
        Me.Tlp_Currency.SuspendLayout()
        Me.Tlp_AgainstVoucher0.SuspendLayout()
        Me.Tlp_AgainstVoucher1.SuspendLayout()
        Me.Tlp_Validity.SuspendLayout()
        Me.Tlp_Delivery.SuspendLayout()
        Me.Tlp_Remarks.SuspendLayout()
        Me.Tlp_Transporter.SuspendLayout()
        Me.Tlp_CarryWala.SuspendLayout()
        Me.Tlp_Rtf1.SuspendLayout()
        Me.Tlp_Rtf2.SuspendLayout()
        Me.Tlp_Tag.SuspendLayout()
        Me.Tlp_PercentToAdd.SuspendLayout()
        Me.Flp_Totals.SuspendLayout()
        Me.Tlp_TotalWeight.SuspendLayout()
        Me.Tlp_TotalAsPerMin.SuspendLayout()
        Me.Tlp_TotalAsPerMRP.SuspendLayout()
        Me.Tlp_Saving.SuspendLayout()
        Me.Tlp_SubTotalBeforeDisc.SuspendLayout()
        Me.Tlp_TotalTradeOffer.SuspendLayout()
        Me.Tlp_TotalDistDisc.SuspendLayout()
        Me.Tlp_TotalSoleDisc.SuspendLayout()
        Me.Tlp_TotalDisc.SuspendLayout()
        Me.Tlp_TotalDisc2.SuspendLayout()
        Me.Tlp_SubTotalBeforeTax.SuspendLayout()
        Me.Tlp_TotalTax.SuspendLayout()
        Me.Tlp_TotalTax2.SuspendLayout()
        Me.Tlp_TotalWht.SuspendLayout()
        Me.Tlp_GrandTotal.SuspendLayout()
        Me.Tlp_GrandTotalForex.SuspendLayout()
        Me.Tlp_FreightTotal.SuspendLayout()
        Me.Tlp_TotalAfterFreight.SuspendLayout()
        Me.Tlp_CashCarryDiscount.SuspendLayout()
        Me.Tlp_SpecialDiscount.SuspendLayout()
        Me.Tlp_CashCarryDiscount2.SuspendLayout()
        Me.Tlp_SpecialDiscount2.SuspendLayout()
        Me.Tlp_TotalAfterSpecialDiscount.SuspendLayout()
        Me.Tlp_ServiceCharges.SuspendLayout()
        Me.Tlp_TotalCarry.SuspendLayout()
        Me.Tlp_TotalAfterCarry.SuspendLayout()
        Me.Tlp_ValueAddition.SuspendLayout()
        Me.Tlp_AmountAfterValueAddion.SuspendLayout()
        Me.Tlp_PreviousBal.SuspendLayout()
        Me.Tlp_TotalAfterPreviousBal.SuspendLayout()
        Me.Tlp_PaidByCash.SuspendLayout()
        Me.Tlp_PaidByCreditCard.SuspendLayout()
        Me.Tlp_AmountTendered.SuspendLayout()
        Me.Tlp_ChangeReturn.SuspendLayout()
        Me.Tlp_TotalAfterPaid.SuspendLayout()
        Me.Tlp_FreightRebate.SuspendLayout()
        Me.Tlp_Commission.SuspendLayout()
        Me.Tlp_TotalAfterCommission.SuspendLayout()
        Me.Tlp_Shipment.SuspendLayout()
        Me.Tlp_GSTonShipment.SuspendLayout()
        Me.Tlp_TotalAfterGstOnShipment.SuspendLayout()
        Me.Tlp_IbftCharges.SuspendLayout()
        Me.Tlp_TotalAfterIbftCharges.SuspendLayout()
        Me.Tlp_TotalZakat.SuspendLayout()
        Me.Tlp_PaidByChq.SuspendLayout()
        Me.Tlp_TransporterBalance.SuspendLayout()
        Me.Panel_Last3Trans.SuspendLayout()
        CType(Me.Grd_Last3Trans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Job.SuspendLayout()
        Me.Tb_Job.SuspendLayout()
        CType(Me.Grd_Job, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_ItemComparison.SuspendLayout()
        CType(Me.Grd_ItemComparison, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_LinkedTrans.SuspendLayout()
        Me.Tab_LinkedTrans.SuspendLayout()
        Me.Tab_LinkedTransGen.SuspendLayout()
        CType(Me.Grd_LinkedTransM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_LinkedTransD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_LinkedTransItem.SuspendLayout()
        CType(Me.Grd_LinkedTransItemM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_LinkedTransItemD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_PartyAging.SuspendLayout()
        Me.Tab_PartyAging.SuspendLayout()
        Me.Tab_PartyAgingSummary.SuspendLayout()
        CType(Me.Grd_PartyAgingSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_PartyAgingDetail.SuspendLayout()
        CType(Me.Grd_PartyAgingDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_AssetTags.SuspendLayout()
        Me.Tb_AssetTags.SuspendLayout()
        CType(Me.Grd_AssetTags, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Pics.SuspendLayout()
        Me.Tb_Pics.SuspendLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Settlement.SuspendLayout()
        CType(Me.Grd_Settlement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Settlement.SuspendLayout()
        Me.Panel_QT2100.SuspendLayout()
        Me.Tab_TouchEntry.SuspendLayout()
        Me.Tb_Touch.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Flp_Touch_M.SuspendLayout()
        Me.Tlp_PartyName_Touch.SuspendLayout()
        Me.Tlp_Table.SuspendLayout()
        Me.Tlp_DeliveryDetail.SuspendLayout()
        Me.Tlp_TouchTransType.SuspendLayout()
        CType(Me.Pic_TouchLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_ItemEntry_Touch.SuspendLayout()
        Me.Tb_AddDeleteEditD_Touch.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.Tlp_DatedSaletax_Touch.SuspendLayout()
        Me.Tlp_DisplayId_Touch.SuspendLayout()
        CType(Me.Grd_SaleTax_Touch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_TouchItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_TouchTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_JournalEntry.SuspendLayout()
        CType(Me.Grd_JournalEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Status.SuspendLayout()
        Me.SplitContainer_Balances.Panel1.SuspendLayout()
        Me.SplitContainer_Balances.Panel2.SuspendLayout()
        Me.SplitContainer_Balances.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Ledger.Panel1.SuspendLayout()
        Me.SplitContainer_Ledger.Panel2.SuspendLayout()
        Me.SplitContainer_Ledger.SuspendLayout()
        CType(Me.Grd_TableStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_List.SuspendLayout()
        Me.Panel_ChangeTag.SuspendLayout()
        Me.Tb_ChangeTag.SuspendLayout()
        Me.Panel_KnockOff.SuspendLayout()
        Me.Tb_KnockOff.SuspendLayout()
        Me.Flp_List.SuspendLayout()
        Me.Tlp_LetterHeadFind.SuspendLayout()
        Me.Tlp_DateFindFromTo.SuspendLayout()
        Me.Tlp_VoucherIdFromTo.SuspendLayout()
        Me.Tlp_RefFind.SuspendLayout()
        Me.Tlp_VehicleFind.SuspendLayout()
        Me.Tlp_RepFind.SuspendLayout()
        Me.Tlp_MmFind.SuspendLayout()
        Me.Tlp_TagFind.SuspendLayout()
        Me.Tlp_PartyFolioFind.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Tlp_CustomerFind.SuspendLayout()
        Me.Tlp_FindCustCellNumber.SuspendLayout()
        Me.Tlp_FindCustName.SuspendLayout()
        Me.Tlp_FindCustAddress.SuspendLayout()
        Me.Tlp_LocationFindFrom.SuspendLayout()
        Me.Tlp_LocationFindTo.SuspendLayout()
        Me.Tlp_Barcode.SuspendLayout()
        Me.Tlp_ItemFind.SuspendLayout()
        Me.Tlp_LineRemarksFind.SuspendLayout()
        Me.Tlp_RateFind.SuspendLayout()
        Me.Tlp_RemarksFind.SuspendLayout()
        Me.Tlp_SerializedInventory.SuspendLayout()
        Me.Tlp_ShowResult.SuspendLayout()
        Me.Panel_ChangeRep.SuspendLayout()
        Me.Tb_ChangeRep.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Options.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp_GainLedgerAccount.SuspendLayout()
        Me.Tlp_FixedLedgerAccount.SuspendLayout()
        Me.Tlp_JobLedgerAccount.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dt_SaleTax
        '
        Me.Dt_SaleTax.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_SaleTax.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_SaleTax.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_SaleTax.Location = New System.Drawing.Point(104, 3)
        Me.Dt_SaleTax.Name = "Dt_SaleTax"
        Me.Dt_SaleTax.Size = New System.Drawing.Size(177, 22)
        Me.Dt_SaleTax.TabIndex = 0
        '
        'Lbl_DtSaleTax
        '
        Me.Lbl_DtSaleTax.AutoSize = True
        Me.Lbl_DtSaleTax.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DtSaleTax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DtSaleTax.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DtSaleTax.Name = "Lbl_DtSaleTax"
        Me.Lbl_DtSaleTax.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_DtSaleTax.TabIndex = 164
        Me.Lbl_DtSaleTax.Text = "Date"
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(1731, 40)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(97, 20)
        Me.Txt_Id.TabIndex = 154
        Me.Txt_Id.TabStop = False
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Remarks.Multiline = True
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(279, 48)
        Me.Txt_Remarks.TabIndex = 22
        '
        'lbl_Remarks
        '
        Me.lbl_Remarks.AutoSize = True
        Me.lbl_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Remarks.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Remarks.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Remarks.Name = "lbl_Remarks"
        Me.lbl_Remarks.Size = New System.Drawing.Size(50, 13)
        Me.lbl_Remarks.TabIndex = 157
        Me.lbl_Remarks.Text = "Remarks"
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Ref.MaxLength = 249
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(177, 22)
        Me.Txt_Ref.TabIndex = 1
        '
        'lbl_Representative
        '
        Me.lbl_Representative.AutoSize = True
        Me.lbl_Representative.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Representative.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Representative.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Representative.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Representative.Name = "lbl_Representative"
        Me.lbl_Representative.Size = New System.Drawing.Size(30, 13)
        Me.lbl_Representative.TabIndex = 185
        Me.lbl_Representative.Text = "Rep."
        '
        'Cmb_Representative
        '
        Me.Cmb_Representative.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Representative.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Representative.FormattingEnabled = True
        Me.Cmb_Representative.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Representative.Name = "Cmb_Representative"
        Me.Cmb_Representative.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_Representative.TabIndex = 11
        '
        'lbl_Middleman
        '
        Me.lbl_Middleman.AutoSize = True
        Me.lbl_Middleman.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Middleman.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Middleman.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Middleman.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Middleman.Name = "lbl_Middleman"
        Me.lbl_Middleman.Size = New System.Drawing.Size(65, 13)
        Me.lbl_Middleman.TabIndex = 183
        Me.lbl_Middleman.Text = "Middleman"
        '
        'Cmb_Middleman
        '
        Me.Cmb_Middleman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Middleman.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Middleman.FormattingEnabled = True
        Me.Cmb_Middleman.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Middleman.Name = "Cmb_Middleman"
        Me.Cmb_Middleman.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_Middleman.TabIndex = 12
        '
        'Lbl_FreightAccount
        '
        Me.Lbl_FreightAccount.AutoSize = True
        Me.Lbl_FreightAccount.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FreightAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FreightAccount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FreightAccount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_FreightAccount.Name = "Lbl_FreightAccount"
        Me.Lbl_FreightAccount.Size = New System.Drawing.Size(86, 26)
        Me.Lbl_FreightAccount.TabIndex = 179
        Me.Lbl_FreightAccount.Text = "Freight on A/c. of"
        '
        'Cmb_FreightAccount
        '
        Me.Cmb_FreightAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FreightAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FreightAccount.FormattingEnabled = True
        Me.Cmb_FreightAccount.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_FreightAccount.Name = "Cmb_FreightAccount"
        Me.Cmb_FreightAccount.Size = New System.Drawing.Size(177, 21)
        Me.Cmb_FreightAccount.TabIndex = 14
        '
        'Txt_FreightCharges
        '
        Me.Txt_FreightCharges.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FreightCharges.Location = New System.Drawing.Point(104, 29)
        Me.Txt_FreightCharges.MaxLength = 249
        Me.Txt_FreightCharges.Name = "Txt_FreightCharges"
        Me.Txt_FreightCharges.Size = New System.Drawing.Size(177, 22)
        Me.Txt_FreightCharges.TabIndex = 15
        '
        'lbl_FreightAmount
        '
        Me.lbl_FreightAmount.AutoSize = True
        Me.lbl_FreightAmount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FreightAmount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_FreightAmount.Location = New System.Drawing.Point(3, 26)
        Me.lbl_FreightAmount.Name = "lbl_FreightAmount"
        Me.lbl_FreightAmount.Size = New System.Drawing.Size(89, 13)
        Me.lbl_FreightAmount.TabIndex = 177
        Me.lbl_FreightAmount.Text = "Freight Charges"
        '
        'Txt_Vehicle
        '
        Me.Txt_Vehicle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Vehicle.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Vehicle.MaxLength = 249
        Me.Txt_Vehicle.Name = "Txt_Vehicle"
        Me.Txt_Vehicle.Size = New System.Drawing.Size(177, 22)
        Me.Txt_Vehicle.TabIndex = 13
        '
        'Lbl_Vehicle
        '
        Me.Lbl_Vehicle.AutoSize = True
        Me.Lbl_Vehicle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Vehicle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Vehicle.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Vehicle.Name = "Lbl_Vehicle"
        Me.Lbl_Vehicle.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_Vehicle.TabIndex = 175
        Me.Lbl_Vehicle.Text = "Vehicle No."
        '
        'Lbl_PaymentTerms
        '
        Me.Lbl_PaymentTerms.AutoSize = True
        Me.Lbl_PaymentTerms.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PaymentTerms.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PaymentTerms.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PaymentTerms.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PaymentTerms.Name = "Lbl_PaymentTerms"
        Me.Lbl_PaymentTerms.Size = New System.Drawing.Size(82, 13)
        Me.Lbl_PaymentTerms.TabIndex = 173
        Me.Lbl_PaymentTerms.Text = "Payment Terms"
        '
        'Cmb_PaymentTerms
        '
        Me.Cmb_PaymentTerms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_PaymentTerms.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_PaymentTerms.FormattingEnabled = True
        Me.Cmb_PaymentTerms.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_PaymentTerms.Name = "Cmb_PaymentTerms"
        Me.Cmb_PaymentTerms.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_PaymentTerms.TabIndex = 16
        '
        'Lbl_LetterHead
        '
        Me.Lbl_LetterHead.AutoSize = True
        Me.Lbl_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LetterHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LetterHead.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_LetterHead.Name = "Lbl_LetterHead"
        Me.Lbl_LetterHead.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_LetterHead.TabIndex = 171
        Me.Lbl_LetterHead.Text = "Head"
        '
        'Cmb_LetterHead
        '
        Me.Cmb_LetterHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHead.FormattingEnabled = True
        Me.Cmb_LetterHead.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_LetterHead.Name = "Cmb_LetterHead"
        Me.Cmb_LetterHead.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_LetterHead.TabIndex = 3
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(104, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(94, 22)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'Lbl_PartyType
        '
        Me.Lbl_PartyType.AutoSize = True
        Me.Lbl_PartyType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PartyType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyType.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyType.Name = "Lbl_PartyType"
        Me.Lbl_PartyType.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_PartyType.TabIndex = 168
        Me.Lbl_PartyType.Text = "Type"
        '
        'txt_CustType
        '
        Me.txt_CustType.BackColor = System.Drawing.Color.White
        Me.txt_CustType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CustType.ForeColor = System.Drawing.Color.Black
        Me.txt_CustType.Location = New System.Drawing.Point(104, 0)
        Me.txt_CustType.Name = "txt_CustType"
        Me.txt_CustType.Size = New System.Drawing.Size(175, 20)
        Me.txt_CustType.TabIndex = 167
        Me.txt_CustType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomerCellNo
        '
        Me.Txt_CustomerCellNo.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerCellNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerCellNo.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerCellNo.Location = New System.Drawing.Point(104, 52)
        Me.Txt_CustomerCellNo.Name = "Txt_CustomerCellNo"
        Me.Txt_CustomerCellNo.Size = New System.Drawing.Size(274, 22)
        Me.Txt_CustomerCellNo.TabIndex = 166
        Me.Txt_CustomerCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomerDetail
        '
        Me.Txt_CustomerDetail.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerDetail.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerDetail.Location = New System.Drawing.Point(104, 26)
        Me.Txt_CustomerDetail.Name = "Txt_CustomerDetail"
        Me.Txt_CustomerDetail.Size = New System.Drawing.Size(274, 20)
        Me.Txt_CustomerDetail.TabIndex = 165
        Me.Txt_CustomerDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PartyName
        '
        Me.Lbl_PartyName.AutoSize = True
        Me.Lbl_PartyName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyName.Name = "Lbl_PartyName"
        Me.Lbl_PartyName.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_PartyName.TabIndex = 162
        Me.Lbl_PartyName.Text = "Party Name"
        '
        'lbl_Ref
        '
        Me.lbl_Ref.AutoSize = True
        Me.lbl_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ref.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Ref.Location = New System.Drawing.Point(3, 0)
        Me.lbl_Ref.Name = "lbl_Ref"
        Me.lbl_Ref.Size = New System.Drawing.Size(27, 13)
        Me.lbl_Ref.TabIndex = 161
        Me.lbl_Ref.Text = "Ref."
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(44, 13)
        Me.Lbl_DisplayId.TabIndex = 153
        Me.Lbl_DisplayId.Text = "Trans #"
        '
        'Lbl_GrandTotal
        '
        Me.Lbl_GrandTotal.AutoSize = True
        Me.Lbl_GrandTotal.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_GrandTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_GrandTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GrandTotal.ForeColor = System.Drawing.Color.White
        Me.Lbl_GrandTotal.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_GrandTotal.Name = "Lbl_GrandTotal"
        Me.Lbl_GrandTotal.Size = New System.Drawing.Size(154, 20)
        Me.Lbl_GrandTotal.TabIndex = 179
        Me.Lbl_GrandTotal.Text = "TOTAL"
        '
        'Lbl_TotalTax
        '
        Me.Lbl_TotalTax.AutoSize = True
        Me.Lbl_TotalTax.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalTax.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalTax.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalTax.Name = "Lbl_TotalTax"
        Me.Lbl_TotalTax.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalTax.TabIndex = 177
        Me.Lbl_TotalTax.Text = "Total Tax"
        '
        'Lbl_SubTotalBeforeTax
        '
        Me.Lbl_SubTotalBeforeTax.AutoSize = True
        Me.Lbl_SubTotalBeforeTax.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_SubTotalBeforeTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_SubTotalBeforeTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SubTotalBeforeTax.ForeColor = System.Drawing.Color.White
        Me.Lbl_SubTotalBeforeTax.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SubTotalBeforeTax.Name = "Lbl_SubTotalBeforeTax"
        Me.Lbl_SubTotalBeforeTax.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_SubTotalBeforeTax.TabIndex = 175
        Me.Lbl_SubTotalBeforeTax.Text = "Sub. Total"
        '
        'Lbl_TotalDisc
        '
        Me.Lbl_TotalDisc.AutoSize = True
        Me.Lbl_TotalDisc.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalDisc.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalDisc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalDisc.Name = "Lbl_TotalDisc"
        Me.Lbl_TotalDisc.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalDisc.TabIndex = 173
        Me.Lbl_TotalDisc.Text = "Total Disc."
        '
        'Lbl_TotalTradeOffer
        '
        Me.Lbl_TotalTradeOffer.AutoSize = True
        Me.Lbl_TotalTradeOffer.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalTradeOffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalTradeOffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalTradeOffer.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalTradeOffer.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalTradeOffer.Name = "Lbl_TotalTradeOffer"
        Me.Lbl_TotalTradeOffer.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalTradeOffer.TabIndex = 171
        Me.Lbl_TotalTradeOffer.Text = "Total T/Off"
        '
        'Grd_SaleTax
        '
        Me.Grd_SaleTax.AllowUserToAddRows = False
        Me.Grd_SaleTax.AllowUserToDeleteRows = False
        Me.Grd_SaleTax.AllowUserToResizeColumns = False
        Me.Grd_SaleTax.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_SaleTax.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_SaleTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_SaleTax.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_SaleTax.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_SaleTax.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_SaleTax.GridColor = System.Drawing.Color.White
        Me.Grd_SaleTax.Location = New System.Drawing.Point(3, 92)
        Me.Grd_SaleTax.MultiSelect = False
        Me.Grd_SaleTax.Name = "Grd_SaleTax"
        Me.Grd_SaleTax.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_SaleTax.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_SaleTax.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_SaleTax.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_SaleTax.ShowCellErrors = False
        Me.Grd_SaleTax.ShowEditingIcon = False
        Me.Grd_SaleTax.ShowRowErrors = False
        Me.Grd_SaleTax.Size = New System.Drawing.Size(2418, 68)
        Me.Grd_SaleTax.TabIndex = 2
        Me.Grd_SaleTax.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Tlp_ItemEntry)
        Me.Panel1.Controls.Add(Me.Tlp_Filter)
        Me.Panel1.Controls.Add(Me.Tb_AddDeleteEditD)
        Me.Panel1.Controls.Add(Me.Grd_SaleTax)
        Me.Panel1.Location = New System.Drawing.Point(-172, 461)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(2424, 166)
        Me.Panel1.TabIndex = 3
        '
        'Tlp_ItemEntry
        '
        Me.Tlp_ItemEntry.AutoSize = True
        Me.Tlp_ItemEntry.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemEntry.BackColor = System.Drawing.Color.Transparent
        Me.Tlp_ItemEntry.ColumnCount = 30
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsTax2Value, 23, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsSaving, 13, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsTax2Percent, 22, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsMRP, 12, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label83, 23, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsSaving, 13, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label80, 22, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsMRP, 12, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Txt_IgpId, 0, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Lbl_IgpId, 0, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsDisc2Percent, 18, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Lbl_GroupTag, 1, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Txt_GroupTag, 1, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmb_Sizes, 8, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmb_Colors, 9, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Lbl_Color, 9, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Lbl_Size, 8, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmb_UnitRate, 15, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmb_Units, 11, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblLocationTo, 4, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblLocationFrom, 3, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_CmbTransType, 24, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblTransType, 24, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.SlcMultiCombo_ItemAddbyBarcode, 6, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.tb_LblItemLocalId, 2, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemName, 6, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsCostRate, 28, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsCostRate, 28, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsRateC, 14, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsBalQtyC, 26, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsBalQtyC, 26, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Lbl_MinRate, 25, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsDiscValue, 17, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsMinRate, 25, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label1, 21, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsBarcode, 5, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsQtyC, 10, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsRateC, 14, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsDiscPercent, 16, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsDiscValue, 17, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsTaxPercent, 20, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsBalQtyCPL, 27, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsBalQtyCPL, 27, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsDisc2Value, 19, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label78, 7, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Cmd_ScanCodesAdd, 7, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsSaleRate, 29, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsSaleRate, 29, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsDisc2Percent, 18, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LblItemsDisc2Value, 19, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label39, 11, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_TxtItemsTaxValue, 21, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label40, 15, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label2, 20, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsDiscPercent, 16, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label7, 10, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.Label9, 2, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.SlcMultiCombo_FromLocation, 3, 1)
        Me.Tlp_ItemEntry.Controls.Add(Me.Tb_LBLItemsBarcode, 5, 0)
        Me.Tlp_ItemEntry.Controls.Add(Me.SlcMultiCombo_ToLocation, 4, 1)
        Me.Tlp_ItemEntry.Location = New System.Drawing.Point(-543, 30)
        Me.Tlp_ItemEntry.Name = "Tlp_ItemEntry"
        Me.Tlp_ItemEntry.RowCount = 2
        Me.Tlp_ItemEntry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ItemEntry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ItemEntry.Size = New System.Drawing.Size(2620, 56)
        Me.Tlp_ItemEntry.TabIndex = 1
        '
        'Tb_TxtItemsTax2Value
        '
        Me.Tb_TxtItemsTax2Value.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsTax2Value.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsTax2Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsTax2Value.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsTax2Value.Location = New System.Drawing.Point(2078, 33)
        Me.Tb_TxtItemsTax2Value.Name = "Tb_TxtItemsTax2Value"
        Me.Tb_TxtItemsTax2Value.Size = New System.Drawing.Size(59, 20)
        Me.Tb_TxtItemsTax2Value.TabIndex = 202
        Me.Tb_TxtItemsTax2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_TxtItemsSaving
        '
        Me.Tb_TxtItemsSaving.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsSaving.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsSaving.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsSaving.Location = New System.Drawing.Point(1488, 33)
        Me.Tb_TxtItemsSaving.Name = "Tb_TxtItemsSaving"
        Me.Tb_TxtItemsSaving.Size = New System.Drawing.Size(59, 20)
        Me.Tb_TxtItemsSaving.TabIndex = 9
        Me.Tb_TxtItemsSaving.TabStop = False
        Me.Tb_TxtItemsSaving.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_TxtItemsTax2Percent
        '
        Me.Tb_TxtItemsTax2Percent.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsTax2Percent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsTax2Percent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsTax2Percent.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsTax2Percent.Location = New System.Drawing.Point(2028, 33)
        Me.Tb_TxtItemsTax2Percent.Name = "Tb_TxtItemsTax2Percent"
        Me.Tb_TxtItemsTax2Percent.Size = New System.Drawing.Size(44, 20)
        Me.Tb_TxtItemsTax2Percent.TabIndex = 201
        Me.Tb_TxtItemsTax2Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_TxtItemsMRP
        '
        Me.Tb_TxtItemsMRP.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsMRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsMRP.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsMRP.Location = New System.Drawing.Point(1423, 33)
        Me.Tb_TxtItemsMRP.Name = "Tb_TxtItemsMRP"
        Me.Tb_TxtItemsMRP.Size = New System.Drawing.Size(59, 20)
        Me.Tb_TxtItemsMRP.TabIndex = 8
        Me.Tb_TxtItemsMRP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Pink
        Me.Label83.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label83.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(2078, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(59, 30)
        Me.Label83.TabIndex = 200
        Me.Label83.Text = "Tax2 Value"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_LblItemsSaving
        '
        Me.Tb_LblItemsSaving.BackColor = System.Drawing.Color.MidnightBlue
        Me.Tb_LblItemsSaving.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LblItemsSaving.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LblItemsSaving.ForeColor = System.Drawing.Color.White
        Me.Tb_LblItemsSaving.Location = New System.Drawing.Point(1488, 0)
        Me.Tb_LblItemsSaving.Name = "Tb_LblItemsSaving"
        Me.Tb_LblItemsSaving.Size = New System.Drawing.Size(59, 30)
        Me.Tb_LblItemsSaving.TabIndex = 195
        Me.Tb_LblItemsSaving.Text = "Saving"
        Me.Tb_LblItemsSaving.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Pink
        Me.Label80.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label80.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(2028, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(44, 30)
        Me.Label80.TabIndex = 199
        Me.Label80.Text = "Tax2 %"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    End Sub
End Class
