Imports MySql.Data.MySqlClient
Partial Public Class Frm_Permissions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private AddorEdit As String = ""
    Private sqlCmd_saletax As New MySqlCommand
    Private ds_saletax As New DataSet
    Private da_saletax As New MySqlDataAdapter
    Private Cmd_Results As New MySqlCommand
    Private ds_Results As New DataSet
    Private da_Results As New MySqlDataAdapter

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer adds none, and finalizer calls pass
            ' disposing as False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally guarantees the base form still releases its resources even if disposing the
            ' component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
