' Holds the form's shared state: paired MySQL command, adapter and dataset fields, an empty string
' grid, unit values starting at 1, flags, and a constructor that builds the designer controls.
Imports slcMultiCombo.MultiColumnCombo
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice4
    Public AddorEdit As String = ""
    Dim sqlCmd_saletax As New MySqlCommand
    Dim ds_saletax As New DataSet
    Dim da_saletax As New MySqlDataAdapter
    Dim sqlCmd_Units As New MySqlCommand
    Dim ds_Units As New DataSet
    Dim da_Units As New MySqlDataAdapter

    ''' <summary>
    ''' Both dimensions have length zero, so each upper bound is -1 until replaced.
    ''' </summary>
    Dim Clipboard_GrdSaleTax(,) As String = New String(-1, -1) {}

    ''' <summary>
    ''' Without an As clause these are Object fields holding a boxed Integer.
    ''' </summary>
    Private UnitQtyEqualTo = 1
    Private UnitRateEqualTo = 1
    Dim UnitComboFilled As Boolean = False
    Dim RateChanged As Boolean = False
    Public wastage_saletaxmId As Long = 0
    Dim Cmd_Results As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds_Results As New DataSet
    Dim da_Results As New MySqlDataAdapter
    Dim Pbal As Decimal = 0
    Dim ItemLoading_Started As Boolean = False
    Private Currency_id As Long = 0

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
