Partial Class rpt_UpdateCost_FE
    Inherits System.Windows.Forms.Form

    Friend WithEvents BackgroundWorker40 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker41 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker42 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker43 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker44 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker45 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker46 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker47 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker48 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker49 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker50 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Tmr_UpdateStatus As System.Windows.Forms.Timer
    Friend WithEvents Lbl_Finished As System.Windows.Forms.Label
    Friend WithEvents Lbl_Started As System.Windows.Forms.Label
    Friend WithEvents Lbl_Queued As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Tb_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_Setup As System.Windows.Forms.Panel
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Cmd_UpdateMaterialCosting As System.Windows.Forms.Button
    Friend WithEvents Cmd_ProcessStockReport_Monthly As System.Windows.Forms.Button
    Friend WithEvents Cmd_UpdateOilProcessCost As System.Windows.Forms.Button
    Friend WithEvents Cmd_UpdateStoreCosting As System.Windows.Forms.Button
    Friend WithEvents Cmd_UpdateTinProcessCost As System.Windows.Forms.Button
    Friend WithEvents Cmd_TinProcessStockReport_Daily As System.Windows.Forms.Button
    Friend WithEvents Cmd_PlasticProcessStockReport_Daily As System.Windows.Forms.Button
    Friend WithEvents Cmd_UpdatePlasticProcessCost As System.Windows.Forms.Button
    Friend WithEvents Dt_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmd_OilProcessStockReport_Item As System.Windows.Forms.Button

End Class
