' Builds the employee form and tears it down, keeping form-level MySQL commands, adapters and
' datasets for sales tax and results data; Dispose frees designer components first, then base
' resources.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Employees
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項

    Dim AddorEdit As String = ""
    Dim sqlCmd_saletax As New MySqlCommand
    Dim ds_saletax As New DataSet
    Dim da_saletax As New MySqlDataAdapter
    Dim Cmd_Results As New MySqlCommand
    Dim ds_Results As New DataSet
    Dim da_Results As New MySqlDataAdapter

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Component disposal happens only on an explicit Dispose call with a created
            ' components container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so base cleanup still happens if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
