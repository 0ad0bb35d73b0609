Partial Class Frm_ProcessingRice
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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
    Private sqlCmd_contract As New MySql.Data.MySqlClient.MySqlCommand
    Private ds_contract As New DataSet
    Private da_contract As New MySql.Data.MySqlClient.MySqlDataAdapter
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
