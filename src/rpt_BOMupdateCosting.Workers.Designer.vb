Partial Class rpt_BOMupdateCosting
    Inherits System.Windows.Forms.Form

    Friend WithEvents BackgroundWorker18 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker19 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker20 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker21 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker22 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker23 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker24 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker25 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker26 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker27 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker28 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker29 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker30 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker31 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker32 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker33 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker34 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker35 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker36 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker37 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker38 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker39 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker40 As System.ComponentModel.BackgroundWorker
End Class
