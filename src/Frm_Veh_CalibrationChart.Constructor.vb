' Builds the form and releases its designer components, and holds MySQL command, adapter and
' dataset fields for sale tax and result data.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data
Imports System.Math
Imports System
Imports CrystalDecisions
Imports CrystalDecisions.Enterprise
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports

Partial Public Class Frm_Veh_CalibrationChart
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim AddorEdit As String = ""

    ''' <summary>
    ''' Created with each form instance, so these are never Nothing when first read.
    ''' </summary>
    Dim sqlCmd_saletax As New MySqlCommand
    Dim ds_saletax As New DataSet
    Dim da_saletax As New MySqlDataAdapter


    Dim Cmd_Results As New MySqlCommand
    Dim ds_Results As New DataSet
    Dim da_Results As New MySqlDataAdapter

    ''' <summary>
    ''' InitializeComponent must run first so the form's controls exist before any use.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and only when the container was
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so base cleanup still runs if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
