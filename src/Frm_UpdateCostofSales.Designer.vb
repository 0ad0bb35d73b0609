<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_UpdateCostofSales
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker5 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker6 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker7 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker8 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker9 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker10 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker11 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker12 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker13 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker14 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker15 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker16 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker17 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker18 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker19 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker20 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker21 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker22 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker23 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker24 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker25 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker26 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker27 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker28 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker29 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker30 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker31 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker32 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker33 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker34 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker35 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker36 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker37 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker38 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker39 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker40 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker41 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker42 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker43 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker44 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker45 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker46 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker47 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker48 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker49 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker50 = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerSupportsCancellation = True
        '
        'BackgroundWorker4
        '
        Me.BackgroundWorker4.WorkerSupportsCancellation = True
        '
        'BackgroundWorker5
        '
        Me.BackgroundWorker5.WorkerSupportsCancellation = True
        '
        'BackgroundWorker6
        '
        Me.BackgroundWorker6.WorkerSupportsCancellation = True
        '
        'BackgroundWorker7
        '
        Me.BackgroundWorker7.WorkerSupportsCancellation = True
        '
        'BackgroundWorker8
        '
        Me.BackgroundWorker8.WorkerSupportsCancellation = True
        '
        'BackgroundWorker9
        '
        Me.BackgroundWorker9.WorkerSupportsCancellation = True
        '
        'BackgroundWorker10
        '
        Me.BackgroundWorker10.WorkerSupportsCancellation = True
        '
        'BackgroundWorker11
        '
        Me.BackgroundWorker11.WorkerSupportsCancellation = True
        '
        'BackgroundWorker12
        '
        Me.BackgroundWorker12.WorkerSupportsCancellation = True
        '
        'BackgroundWorker13
        '
        Me.BackgroundWorker13.WorkerSupportsCancellation = True
        '
        'BackgroundWorker14
        '
        Me.BackgroundWorker14.WorkerSupportsCancellation = True
        '
        'BackgroundWorker15
        '
        Me.BackgroundWorker15.WorkerSupportsCancellation = True
        '
        'BackgroundWorker16
        '
        Me.BackgroundWorker16.WorkerSupportsCancellation = True
        '
        'BackgroundWorker17
        '
        Me.BackgroundWorker17.WorkerSupportsCancellation = True
        '
        'BackgroundWorker18
        '
        Me.BackgroundWorker18.WorkerSupportsCancellation = True
        '
        'BackgroundWorker19
        '
        Me.BackgroundWorker19.WorkerSupportsCancellation = True
        '
        'BackgroundWorker20
        '
        Me.BackgroundWorker20.WorkerSupportsCancellation = True
        '
        'BackgroundWorker21
        '
        Me.BackgroundWorker21.WorkerSupportsCancellation = True
        '
        'BackgroundWorker22
        '
        Me.BackgroundWorker22.WorkerSupportsCancellation = True
        '
        'BackgroundWorker23
        '
        Me.BackgroundWorker23.WorkerSupportsCancellation = True
        '
        'BackgroundWorker24
        '
        Me.BackgroundWorker24.WorkerSupportsCancellation = True
        '
        'BackgroundWorker25
        '
        Me.BackgroundWorker25.WorkerSupportsCancellation = True
        '
        'BackgroundWorker26
        '
        Me.BackgroundWorker26.WorkerSupportsCancellation = True
        '
        'BackgroundWorker27
        '
        Me.BackgroundWorker27.WorkerSupportsCancellation = True
        '
        'BackgroundWorker28
        '
        Me.BackgroundWorker28.WorkerSupportsCancellation = True
        '
        'BackgroundWorker29
        '
        Me.BackgroundWorker29.WorkerSupportsCancellation = True
        '
        'BackgroundWorker30
        '
        Me.BackgroundWorker30.WorkerSupportsCancellation = True
        '
        'BackgroundWorker31
        '
        Me.BackgroundWorker31.WorkerSupportsCancellation = True
        '
        'BackgroundWorker32
        '
        Me.BackgroundWorker32.WorkerSupportsCancellation = True
        '
        'BackgroundWorker33
        '
        Me.BackgroundWorker33.WorkerSupportsCancellation = True
        '
        'BackgroundWorker34
        '
        Me.BackgroundWorker34.WorkerSupportsCancellation = True
        '
        'BackgroundWorker35
        '
        Me.BackgroundWorker35.WorkerSupportsCancellation = True
        '
        'BackgroundWorker36
        '
        Me.BackgroundWorker36.WorkerSupportsCancellation = True
        '
        'BackgroundWorker37
        '
        Me.BackgroundWorker37.WorkerSupportsCancellation = True
        '
        'BackgroundWorker38
        '
        Me.BackgroundWorker38.WorkerSupportsCancellation = True
        '
        'BackgroundWorker39
        '
        Me.BackgroundWorker39.WorkerSupportsCancellation = True
        '
        'BackgroundWorker40
        '
        Me.BackgroundWorker40.WorkerSupportsCancellation = True
        '
        'BackgroundWorker41
        '
        Me.BackgroundWorker41.WorkerSupportsCancellation = True
        '
        'BackgroundWorker42
        '
        Me.BackgroundWorker42.WorkerSupportsCancellation = True
        '
        'BackgroundWorker43
        '
        Me.BackgroundWorker43.WorkerSupportsCancellation = True
        '
        'BackgroundWorker44
        '
        Me.BackgroundWorker44.WorkerSupportsCancellation = True
        '
        'BackgroundWorker45
        '
        Me.BackgroundWorker45.WorkerSupportsCancellation = True
        '
        'BackgroundWorker46
        '
        Me.BackgroundWorker46.WorkerSupportsCancellation = True
        '
        'BackgroundWorker47
        '
        Me.BackgroundWorker47.WorkerSupportsCancellation = True
        '
        'BackgroundWorker48
        '
        Me.BackgroundWorker48.WorkerSupportsCancellation = True
        '
        'BackgroundWorker49
        '
        Me.BackgroundWorker49.WorkerSupportsCancellation = True
        '
        'BackgroundWorker50
        '
        Me.BackgroundWorker50.WorkerSupportsCancellation = True
        '
        'Frm_UpdateCostofSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 261)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_UpdateCostofSales"
        Me.Text = "Update Cost of Sales"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker4 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker5 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker6 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker7 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker8 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker9 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker10 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker11 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker12 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker13 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker14 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker15 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker16 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker17 As System.ComponentModel.BackgroundWorker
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
End Class
