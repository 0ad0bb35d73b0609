Public Class Frm_GenerateBackupAndEmail
    Inherits Form
    ' The scheduled backup that mdiMain's backup timer starts. Its work comes with the data tools.
    Public Sub Frm_GenerateBackupAndEmail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub
End Class
