Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()

        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Navy
        Me.Label71.Location = New System.Drawing.Point(3, 6)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(60, 17)
        Me.Label71.TabIndex = 13020
        Me.Label71.Text = "Rate b/w"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(224, 3)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(109, 25)
        Me.TextBox5.TabIndex = 237
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(104, 3)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(114, 25)
        Me.TextBox6.TabIndex = 0
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.AutoSize = True
        Me.TableLayoutPanel20.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel20.ColumnCount = 2
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel20.Controls.Add(Me.TextBox7, 1, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.Label72, 0, 0)
        Me.TableLayoutPanel20.Location = New System.Drawing.Point(1405, 120)
        Me.TableLayoutPanel20.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 1
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(386, 30)
        Me.TableLayoutPanel20.TabIndex = 13
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(104, 3)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(277, 25)
        Me.TextBox7.TabIndex = 9
        '
        'Label72
        '
        Me.Label72.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Navy
        Me.Label72.Location = New System.Drawing.Point(3, 6)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(85, 17)
        Me.Label72.TabIndex = 192
        Me.Label72.Text = "Line Remarks"
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.AutoSize = True
        Me.TableLayoutPanel21.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel21.ColumnCount = 2
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel21.Controls.Add(Me.SlcMultiCombo1, 1, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.Label73, 0, 0)
        Me.TableLayoutPanel21.Location = New System.Drawing.Point(1405, 90)
        Me.TableLayoutPanel21.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.RowCount = 1
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel21.Size = New System.Drawing.Size(386, 30)
        Me.TableLayoutPanel21.TabIndex = 12
        '
        'SlcMultiCombo1
        '
        Me.SlcMultiCombo1.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo1.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo1.MyId = ""
        Me.SlcMultiCombo1.MyText = ""
        Me.SlcMultiCombo1.Name = "SlcMultiCombo1"
        Me.SlcMultiCombo1.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo1.TabIndex = 8
        '
        'Label73
        '
        Me.Label73.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Navy
        Me.Label73.Location = New System.Drawing.Point(3, 6)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(33, 17)
        Me.Label73.TabIndex = 188
        Me.Label73.Text = "Item"
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.AutoSize = True
        Me.TableLayoutPanel22.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel22.ColumnCount = 2
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel22.Controls.Add(Me.TextBox8, 1, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Label74, 0, 0)
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(1405, 60)
        Me.TableLayoutPanel22.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 1
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(386, 30)
        Me.TableLayoutPanel22.TabIndex = 11
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(104, 3)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(277, 22)
        Me.TextBox8.TabIndex = 7
        '
        'Label74
        '
        Me.Label74.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Navy
        Me.Label74.Location = New System.Drawing.Point(3, 6)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(56, 17)
        Me.Label74.TabIndex = 235
        Me.Label74.Text = "Barcode"
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.AutoSize = True
        Me.TableLayoutPanel23.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel23.ColumnCount = 2
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel23.Controls.Add(Me.Label75, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.SlcMultiCombo2, 1, 0)
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(1405, 30)
        Me.TableLayoutPanel23.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 1
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(386, 30)
        Me.TableLayoutPanel23.TabIndex = 10
        '
        'Label75
        '
        Me.Label75.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Navy
        Me.Label75.Location = New System.Drawing.Point(3, 6)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(22, 17)
        Me.Label75.TabIndex = 187
        Me.Label75.Text = "To"
        '
        'SlcMultiCombo2
        '
        Me.SlcMultiCombo2.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo2.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo2.MyId = ""
        Me.SlcMultiCombo2.MyText = ""
        Me.SlcMultiCombo2.Name = "SlcMultiCombo2"
        Me.SlcMultiCombo2.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo2.TabIndex = 4
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.AutoSize = True
        Me.TableLayoutPanel24.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel24.ColumnCount = 2
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.Label76, 0, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.SlcMultiCombo4, 1, 0)
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(1405, 0)
        Me.TableLayoutPanel24.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 1
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(386, 30)
        Me.TableLayoutPanel24.TabIndex = 9
        '
        'Label76
        '
        Me.Label76.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Navy
        Me.Label76.Location = New System.Drawing.Point(3, 6)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(38, 17)
        Me.Label76.TabIndex = 187
        Me.Label76.Text = "From"
        '
        'SlcMultiCombo4
        '
        Me.SlcMultiCombo4.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo4.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo4.MyId = ""
        Me.SlcMultiCombo4.MyText = ""
        Me.SlcMultiCombo4.Name = "SlcMultiCombo4"
        Me.SlcMultiCombo4.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo4.TabIndex = 4
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.AutoSize = True
        Me.TableLayoutPanel25.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel25.ColumnCount = 2
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel25.Controls.Add(Me.TextBox9, 1, 0)
        Me.TableLayoutPanel25.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel25.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.RowCount = 1
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel25.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel25.TabIndex = 0
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(104, 3)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(277, 25)
        Me.TextBox9.TabIndex = 9
        '
        'Label77
        '
        Me.Label77.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Navy
        Me.Label77.Location = New System.Drawing.Point(3, 6)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(44, 17)
        Me.Label77.TabIndex = 192
        Me.Label77.Text = "Cell. #"
        '
        'Frm_SaleTaxInvoice3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1300, 780)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Txt_Id)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleTaxInvoice3"
        Me.Text = "d"
        CType(Me.Grd_SaleTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tlp_ItemEntry.ResumeLayout(False)
        Me.Tlp_ItemEntry.PerformLayout()
        Me.Tlp_Filter.ResumeLayout(False)
        Me.Tlp_Filter.PerformLayout()
        Me.Tb_AddDeleteEditD.ResumeLayout(False)
        Me.Tb_AddDeleteEditD.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Entry.ResumeLayout(False)
        Me.Tab_Entry.PerformLayout()
        Me.Flp_Totals.ResumeLayout(False)
        Me.Flp_Totals.PerformLayout()
        Me.Tlp_TotalWeight.ResumeLayout(False)
        Me.Tlp_TotalWeight.PerformLayout()
        Me.Tlp_TotalAsPerMin.ResumeLayout(False)
        Me.Tlp_TotalAsPerMin.PerformLayout()
        Me.Tlp_TotalAsPerMRP.ResumeLayout(False)
        Me.Tlp_TotalAsPerMRP.PerformLayout()
        Me.Tlp_Saving.ResumeLayout(False)
        Me.Tlp_Saving.PerformLayout()
        Me.Tlp_SubTotalBeforeDisc.ResumeLayout(False)
        Me.Tlp_SubTotalBeforeDisc.PerformLayout()
        Me.Tlp_TotalTradeOffer.ResumeLayout(False)
        Me.Tlp_TotalTradeOffer.PerformLayout()
        Me.Tlp_TotalDistDisc.ResumeLayout(False)
        Me.Tlp_TotalDistDisc.PerformLayout()
        Me.Tlp_TotalSoleDisc.ResumeLayout(False)
        Me.Tlp_TotalSoleDisc.PerformLayout()
        Me.Tlp_TotalDisc.ResumeLayout(False)
        Me.Tlp_TotalDisc.PerformLayout()
        Me.Tlp_TotalDisc2.ResumeLayout(False)
        Me.Tlp_TotalDisc2.PerformLayout()
        Me.Tlp_SubTotalBeforeTax.ResumeLayout(False)
        Me.Tlp_SubTotalBeforeTax.PerformLayout()
        Me.Tlp_TotalTax.ResumeLayout(False)
        Me.Tlp_TotalTax.PerformLayout()
        Me.Tlp_TotalTax2.ResumeLayout(False)
        Me.Tlp_TotalTax2.PerformLayout()
        Me.Tlp_TotalWht.ResumeLayout(False)
        Me.Tlp_TotalWht.PerformLayout()
        Me.Tlp_GrandTotal.ResumeLayout(False)
        Me.Tlp_GrandTotal.PerformLayout()
        Me.Tlp_GrandTotalForex.ResumeLayout(False)
        Me.Tlp_GrandTotalForex.PerformLayout()
        Me.Tlp_FreightTotal.ResumeLayout(False)
        Me.Tlp_FreightTotal.PerformLayout()
        Me.Tlp_TotalAfterFreight.ResumeLayout(False)
        Me.Tlp_TotalAfterFreight.PerformLayout()
        Me.Tlp_CashCarryDiscount.ResumeLayout(False)
        Me.Tlp_CashCarryDiscount.PerformLayout()
        Me.Tlp_SpecialDiscount.ResumeLayout(False)
        Me.Tlp_SpecialDiscount.PerformLayout()
        Me.Tlp_CashCarryDiscount2.ResumeLayout(False)
        Me.Tlp_CashCarryDiscount2.PerformLayout()
        Me.Tlp_SpecialDiscount2.ResumeLayout(False)
        Me.Tlp_SpecialDiscount2.PerformLayout()
        Me.Tlp_TotalAfterSpecialDiscount.ResumeLayout(False)
        Me.Tlp_TotalAfterSpecialDiscount.PerformLayout()
        Me.Tlp_TotalCarry.ResumeLayout(False)
        Me.Tlp_TotalCarry.PerformLayout()
        Me.Tlp_ValueAddition.ResumeLayout(False)
        Me.Tlp_ValueAddition.PerformLayout()
        Me.Tlp_AmountAfterValueAddion.ResumeLayout(False)
        Me.Tlp_AmountAfterValueAddion.PerformLayout()
        Me.Tlp_PreviousBal.ResumeLayout(False)
        Me.Tlp_PreviousBal.PerformLayout()
        Me.Tlp_TotalAfterPreviousBal.ResumeLayout(False)
        Me.Tlp_TotalAfterPreviousBal.PerformLayout()
        Me.Tlp_PaidByCash.ResumeLayout(False)
        Me.Tlp_PaidByCash.PerformLayout()
        Me.Tlp_PaidByChq.ResumeLayout(False)
        Me.Tlp_PaidByChq.PerformLayout()
        Me.Tlp_PaidByCreditCard.ResumeLayout(False)
        Me.Tlp_PaidByCreditCard.PerformLayout()
        Me.Tlp_AmountTendered.ResumeLayout(False)
        Me.Tlp_AmountTendered.PerformLayout()
        Me.Tlp_ChangeReturn.ResumeLayout(False)
        Me.Tlp_ChangeReturn.PerformLayout()
        Me.Tlp_TotalAfterPaid.ResumeLayout(False)
        Me.Tlp_TotalAfterPaid.PerformLayout()
        Me.Tlp_FreightRebate.ResumeLayout(False)
        Me.Tlp_FreightRebate.PerformLayout()
        Me.Tlp_Commission.ResumeLayout(False)
        Me.Tlp_Commission.PerformLayout()
        Me.Tlp_TotalAfterCommission.ResumeLayout(False)
        Me.Tlp_TotalAfterCommission.PerformLayout()
        Me.Tlp_Shipment.ResumeLayout(False)
        Me.Tlp_Shipment.PerformLayout()
        Me.Tlp_GSTonShipment.ResumeLayout(False)
        Me.Tlp_GSTonShipment.PerformLayout()
        Me.Tlp_TotalAfterGstOnShipment.ResumeLayout(False)
        Me.Tlp_TotalAfterGstOnShipment.PerformLayout()
        Me.Tlp_IbftCharges.ResumeLayout(False)
        Me.Tlp_IbftCharges.PerformLayout()
        Me.Tlp_TotalAfterIbftCharges.ResumeLayout(False)
        Me.Tlp_TotalAfterIbftCharges.PerformLayout()
        Me.Tlp_TotalZakat.ResumeLayout(False)
        Me.Tlp_TotalZakat.PerformLayout()
        Me.Panel_LinkedTrans.ResumeLayout(False)
        Me.Panel_LinkedTrans.PerformLayout()
        Me.Tab_LinkedTrans.ResumeLayout(False)
        Me.Tab_LinkedTransGen.ResumeLayout(False)
        CType(Me.Grd_LinkedTransM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_LinkedTransD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_LinkedTransItem.ResumeLayout(False)
        CType(Me.Grd_LinkedTransItemM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_LinkedTransItemD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Serial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_PartyAging.ResumeLayout(False)
        Me.Panel_PartyAging.PerformLayout()
        Me.Tab_PartyAging.ResumeLayout(False)
        Me.Tab_PartyAgingSummary.ResumeLayout(False)
        CType(Me.Grd_PartyAgingSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_PartyAgingDetail.ResumeLayout(False)
        CType(Me.Grd_PartyAgingDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_AssetTags.ResumeLayout(False)
        Me.Panel_AssetTags.PerformLayout()
        Me.Tb_AssetTags.ResumeLayout(False)
        Me.Tb_AssetTags.PerformLayout()
        CType(Me.Grd_AssetTags, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Pics.ResumeLayout(False)
        Me.Panel_Pics.PerformLayout()
        Me.Tb_Pics.ResumeLayout(False)
        Me.Tb_Pics.PerformLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_ItemComparison.ResumeLayout(False)
        Me.Panel_ItemComparison.PerformLayout()
        CType(Me.Grd_ItemComparison, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Settlement.ResumeLayout(False)
        Me.Panel_Settlement.PerformLayout()
        CType(Me.Grd_Settlement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Settlement.ResumeLayout(False)
        Me.Tb_Settlement.PerformLayout()
        Me.Flp_Master.ResumeLayout(False)
        Me.Flp_Master.PerformLayout()
        Me.Tlp_DisplayId.ResumeLayout(False)
        Me.Tlp_DisplayId.PerformLayout()
        Me.Tlp_Folio.ResumeLayout(False)
        Me.Tlp_Folio.PerformLayout()
        Me.Tlp_DatedSaletax.ResumeLayout(False)
        Me.Tlp_DatedSaletax.PerformLayout()
        Me.Tlp_Ref.ResumeLayout(False)
        Me.Tlp_Ref.PerformLayout()
        Me.Tlp_RefDate.ResumeLayout(False)
        Me.Tlp_RefDate.PerformLayout()
        Me.Tlp_PONoDate.ResumeLayout(False)
        Me.Tlp_PONoDate.PerformLayout()
        Me.Tlp_DeliveryDateValidity.ResumeLayout(False)
        Me.Tlp_DeliveryDateValidity.PerformLayout()
        Me.Tlp_LetterHead.ResumeLayout(False)
        Me.Tlp_LetterHead.PerformLayout()
        Me.Tlp_Zone.ResumeLayout(False)
        Me.Tlp_Zone.PerformLayout()
        Me.Tlp_PartyCode.ResumeLayout(False)
        Me.Tlp_PartyCode.PerformLayout()
        Me.Tlp_PartyName.ResumeLayout(False)
        Me.Tlp_PartyName.PerformLayout()
        Me.Tlp_SubListEmp.ResumeLayout(False)
        Me.Tlp_SubListEmp.PerformLayout()
        Me.Tlp_LastBillDetail.ResumeLayout(False)
        Me.Tlp_LastBillDetail.PerformLayout()
        Me.Tlp_PartyNameCustNameCellNumber.ResumeLayout(False)
        Me.Tlp_PartyNameCustNameCellNumber.PerformLayout()
        Me.Tlp_PartyType.ResumeLayout(False)
        Me.Tlp_PartyType.PerformLayout()
        Me.Tlp_CreditLimit.ResumeLayout(False)
        Me.Tlp_CreditLimit.PerformLayout()
        Me.Tlp_CustJob.ResumeLayout(False)
        Me.Tlp_CustJob.PerformLayout()
        Me.Tlp_ContraAcc.ResumeLayout(False)
        Me.Tlp_ContraAcc.PerformLayout()
        Me.Tlp_Driver.ResumeLayout(False)
        Me.Tlp_Driver.PerformLayout()
        Me.Tlp_Rep.ResumeLayout(False)
        Me.Tlp_Rep.PerformLayout()
        Me.Tlp_Middleman.ResumeLayout(False)
        Me.Tlp_Middleman.PerformLayout()
        Me.Tlp_Vehicle.ResumeLayout(False)
        Me.Tlp_Vehicle.PerformLayout()
        Me.Tlp_Freight.ResumeLayout(False)
        Me.Tlp_Freight.PerformLayout()
        Me.Tlp_PaymentTerms.ResumeLayout(False)
        Me.Tlp_PaymentTerms.PerformLayout()
        Me.Tlp_Currency.ResumeLayout(False)
        Me.Tlp_Currency.PerformLayout()
        Me.Tlp_AgainstVoucher0.ResumeLayout(False)
        Me.Tlp_AgainstVoucher0.PerformLayout()
        Me.Tlp_AgainstVoucher1.ResumeLayout(False)
        Me.Tlp_AgainstVoucher1.PerformLayout()
        Me.Tlp_Validity.ResumeLayout(False)
        Me.Tlp_Validity.PerformLayout()
        Me.Tlp_Delivery.ResumeLayout(False)
        Me.Tlp_Delivery.PerformLayout()
        Me.Tlp_Remarks.ResumeLayout(False)
        Me.Tlp_Remarks.PerformLayout()
        Me.Tlp_PercentToAdd.ResumeLayout(False)
        Me.Tlp_PercentToAdd.PerformLayout()
        Me.Tlp_Transporter.ResumeLayout(False)
        Me.Tlp_Transporter.PerformLayout()
        Me.Tlp_CarryWala.ResumeLayout(False)
        Me.Tlp_CarryWala.PerformLayout()
        Me.Tlp_Rtf1.ResumeLayout(False)
        Me.Tlp_Rtf1.PerformLayout()
        Me.Tlp_Rtf2.ResumeLayout(False)
        Me.Tlp_Rtf2.PerformLayout()
        Me.Tab_TouchEntry.ResumeLayout(False)
        Me.Tab_TouchEntry.PerformLayout()
        Me.Tb_Touch.ResumeLayout(False)
        Me.Tb_Touch.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Flp_Touch_M.ResumeLayout(False)
        Me.Flp_Touch_M.PerformLayout()
        Me.Tlp_PartyName_Touch.ResumeLayout(False)
        Me.Tlp_PartyName_Touch.PerformLayout()
        Me.Tlp_Table.ResumeLayout(False)
        Me.Tlp_Table.PerformLayout()
        Me.Tlp_DeliveryDetail.ResumeLayout(False)
        Me.Tlp_DeliveryDetail.PerformLayout()
        Me.Tlp_TouchTransType.ResumeLayout(False)
        Me.Tlp_TouchTransType.PerformLayout()
        CType(Me.Pic_TouchLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_ItemEntry_Touch.ResumeLayout(False)
        Me.Tlp_ItemEntry_Touch.PerformLayout()
        Me.Tb_AddDeleteEditD_Touch.ResumeLayout(False)
        Me.Tb_AddDeleteEditD_Touch.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.Tlp_DatedSaletax_Touch.ResumeLayout(False)
        Me.Tlp_DatedSaletax_Touch.PerformLayout()
        Me.Tlp_DisplayId_Touch.ResumeLayout(False)
        Me.Tlp_DisplayId_Touch.PerformLayout()
        CType(Me.Grd_SaleTax_Touch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_TouchItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_TouchTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Status.ResumeLayout(False)
        Me.SplitContainer_Balances.Panel1.ResumeLayout(False)
        Me.SplitContainer_Balances.Panel1.PerformLayout()
        Me.SplitContainer_Balances.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Balances, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Balances.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Ledger.Panel1.ResumeLayout(False)
        Me.SplitContainer_Ledger.Panel1.PerformLayout()
        Me.SplitContainer_Ledger.Panel2.ResumeLayout(False)
        Me.SplitContainer_Ledger.Panel2.PerformLayout()
        CType(Me.SplitContainer_Ledger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Ledger.ResumeLayout(False)
        CType(Me.Grd_TableStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_List.ResumeLayout(False)
        Me.Tab_List.PerformLayout()
        Me.Flp_List.ResumeLayout(False)
        Me.Flp_List.PerformLayout()
        Me.Tlp_LetterHeadFind.ResumeLayout(False)
        Me.Tlp_LetterHeadFind.PerformLayout()
        Me.Tlp_DateFindFromTo.ResumeLayout(False)
        Me.Tlp_DateFindFromTo.PerformLayout()
        Me.Tlp_VoucherIdFromTo.ResumeLayout(False)
        Me.Tlp_VoucherIdFromTo.PerformLayout()
        Me.Tlp_RefFind.ResumeLayout(False)
        Me.Tlp_RefFind.PerformLayout()
        Me.Tlp_VehicleFind.ResumeLayout(False)
        Me.Tlp_VehicleFind.PerformLayout()
        Me.Tlp_RepFind.ResumeLayout(False)
        Me.Tlp_RepFind.PerformLayout()
        Me.Tlp_MmFind.ResumeLayout(False)
        Me.Tlp_MmFind.PerformLayout()
        Me.Tlp_CustomerFind.ResumeLayout(False)
        Me.Tlp_CustomerFind.PerformLayout()
        Me.Tlp_FindCustCellNumber.ResumeLayout(False)
        Me.Tlp_FindCustCellNumber.PerformLayout()
        Me.Tlp_FindCustName.ResumeLayout(False)
        Me.Tlp_FindCustName.PerformLayout()
        Me.Tlp_FindCustAddress.ResumeLayout(False)
        Me.Tlp_FindCustAddress.PerformLayout()
        Me.Tlp_LocationFindFrom.ResumeLayout(False)
        Me.Tlp_LocationFindFrom.PerformLayout()
        Me.Tlp_LocationFindTo.ResumeLayout(False)
        Me.Tlp_LocationFindTo.PerformLayout()
        Me.Tlp_Barcode.ResumeLayout(False)
        Me.Tlp_Barcode.PerformLayout()
        Me.Tlp_ItemFind.ResumeLayout(False)
        Me.Tlp_ItemFind.PerformLayout()
        Me.Tlp_LineRemarksFind.ResumeLayout(False)
        Me.Tlp_LineRemarksFind.PerformLayout()
        Me.Tlp_RateFind.ResumeLayout(False)
        Me.Tlp_RateFind.PerformLayout()
        Me.Tlp_RemarksFind.ResumeLayout(False)
        Me.Tlp_RemarksFind.PerformLayout()
        Me.Tlp_SerializedInventory.ResumeLayout(False)
        Me.Tlp_SerializedInventory.PerformLayout()
        Me.Tlp_ShowResult.ResumeLayout(False)
        Me.Tlp_ShowResult.PerformLayout()
        Me.Panel_ChangeRep.ResumeLayout(False)
        Me.Panel_ChangeRep.PerformLayout()
        Me.Tb_ChangeRep.ResumeLayout(False)
        Me.Tb_ChangeRep.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Options.ResumeLayout(False)
        Me.Tab_Options.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.TableLayoutPanel26.PerformLayout()
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Tlp_GainLedgerAccount.ResumeLayout(False)
        Me.Tlp_FixedLedgerAccount.ResumeLayout(False)
        Me.Tlp_JobLedgerAccount.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel20.PerformLayout()
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel25.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
