' Stands in for the Crystal Reports viewer control (CrystalDecisions.Windows.Forms). It renders
' no layout: it shows what the program handed it, the report class, the selection formula, the
' parameters (name = value) and the rows of a data source where one was set.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _text As New TextBox
        Private ReadOnly _grid As New DataGridView
        Private ReadOnly _split As New SplitContainer
        Private _reportSource As Object
        Private _selectionFormula As String = ""
        Private _parameterFieldInfo As ParameterFields

        Public Sub New()
            _text.Multiline = True
            _text.ReadOnly = True
            _text.ScrollBars = ScrollBars.Both
            _text.WordWrap = False
            _text.Dock = DockStyle.Fill
            _grid.ReadOnly = True
            _grid.AllowUserToAddRows = False
            _grid.AllowUserToDeleteRows = False
            _grid.Dock = DockStyle.Fill
            _split.Orientation = Orientation.Horizontal
            _split.Dock = DockStyle.Fill
            _split.Panel1.Controls.Add(_text)
            _split.Panel2.Controls.Add(_grid)
            _split.Panel2Collapsed = True
            Controls.Add(_split)
        End Sub

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(value As Object)
                _reportSource = value
                RefreshReport()
            End Set
        End Property

        Public Property SelectionFormula As String
            Get
                Return _selectionFormula
            End Get
            Set(value As String)
                _selectionFormula = If(value, "")
                RefreshReport()
            End Set
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ParameterFieldInfo As ParameterFields
            Get
                Return _parameterFieldInfo
            End Get
            Set(value As ParameterFields)
                _parameterFieldInfo = value
                RefreshReport()
            End Set
        End Property

        Public Property ViewTimeSelectionFormula As String = ""
        Public Property ActiveViewIndex As Integer = -1
        Public Property DisplayGroupTree As Boolean = True
        Public Property EnableToolTips As Boolean = True
        Public Property ShowRefreshButton As Boolean = True

        Public Sub RefreshReport()
            _text.Text = ReportText.Describe(_reportSource, _selectionFormula, _parameterFieldInfo, False).Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf)
            Dim tables = ReportText.DataTablesOf(ReportText.DocumentOf(_reportSource))
            _grid.DataSource = If(tables.Count > 0, tables(0), Nothing)
            _split.Panel2Collapsed = tables.Count = 0
        End Sub

        ''' <summary>There is no zoom to set in this stand-in.</summary>
        Public Sub Zoom(zoomLevel As Integer)
        End Sub

        ''' <summary>Prints what the viewer shows, with the rows, as a file of the folder of ReportText.Print.</summary>
        Public Sub PrintReport()
            ReportText.Print(_reportSource, _selectionFormula, _parameterFieldInfo)
        End Sub

    End Class

End Namespace
