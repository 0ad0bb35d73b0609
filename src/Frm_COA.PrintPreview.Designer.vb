Partial Class Frm_COA
    Inherits System.Windows.Forms.Form

    Private WithEvents printPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
End Class
