Imports MySql.Data.MySqlClient
Partial Public Class Frm_CandidatesEmployees
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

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

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped on the finalizer path, where contained managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still released even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
