' Holds the form's shared state (three MySQL command, adapter and dataset sets, unit factors,
' flags, a grid clipboard array, a balance and a currency id), plus construction and disposal.
Imports System.Math
Imports System.Data.OleDb
Imports GSMCommServer
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public AddorEdit As String = ""


    Dim sqlCmd_saletax As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds_saletax As New DataSet
    Dim da_saletax As New MySql.Data.MySqlClient.MySqlDataAdapter


    Dim sqlCmd_Units As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds_Units As New DataSet
    Dim da_Units As New MySql.Data.MySqlClient.MySqlDataAdapter


    ''' <summary>
    ''' Starts as an empty two-dimensional array, so it has no elements until assigned.
    ''' </summary>
    Dim Clipboard_GrdSaleTax(,) As String = {}
    Dim UnitQtyEqualTo = 1, UnitRateEqualTo = 1, Tb_TxtItemsRetailRateC = 0
    Dim UnitComboFilled As Boolean = False
    Dim RateChanged As Boolean = False

    Private Cmd_Results As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds_Results As New DataSet
    Private da_Results As New MySql.Data.MySqlClient.MySqlDataAdapter

    Dim Pbal As Decimal = 0.0

    Dim Currency_id = 0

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
            ' Sits in Finally so base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
