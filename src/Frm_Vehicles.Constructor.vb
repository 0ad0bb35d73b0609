' Declares the vehicles form's constructor, its disposal override and the form-level MySQL
' command, adapter and dataset fields that the rest of the partial class shares.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Frm_Vehicles
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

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

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base disposal sits in Finally, so the form's own resources are still released
            ' even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
