Namespace My
    ' The start: the application framework that MyType WindowsForms expects opens mdiMain, whose
    ' Load shows Frm_Connect.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DORNEMEX.mdiMain
        End Sub
    End Class
End Namespace
