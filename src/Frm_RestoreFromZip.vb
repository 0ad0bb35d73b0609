Imports Ionic.Zip

Public Class Frm_RestoreFromZip
    Private Sub Frm_RestoreFromZip_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        OpenFileDialog1.FileName = "*.zip"
        OpenFileDialog1.ShowDialog()
        ' A cancelled dialog leaves an empty or placeholder name, so nothing is extracted.
        If OpenFileDialog1.FileName = "" Or OpenFileDialog1.FileName = "*.zip" Then
            Cursor.Current = Cursors.Arrow
            Exit Sub
        End If
        Using zip As New ZipFile(OpenFileDialog1.FileName)
            zip.ExtractAll(Application.StartupPath, ExtractExistingFileAction.OverwriteSilently)
        End Using
        ' True makes Shell wait for the batch file to end before the cursor is restored.
        Shell(Application.StartupPath & "\restore.bat", AppWinStyle.NormalFocus, True)
        Cursor.Current = Cursors.Arrow
    End Sub
    Private Sub Frm_UpdateCostofSales_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Mono raises Shown inside Show, before Open_Voucher has listed the window: it is disposed
        ' once that is done.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Dispose))
    End Sub
End Class
