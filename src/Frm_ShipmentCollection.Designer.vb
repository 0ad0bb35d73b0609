Partial Class Frm_ShipmentCollection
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private sqlCmd_trans As New MySql.Data.MySqlClient.MySqlCommand
    Private ds_trans As New DataSet
    Private da_trans As New MySql.Data.MySqlClient.MySqlDataAdapter

End Class
