' Stands in for the Crystal Reports runtime assembly CrystalDecisions.CrystalReports.Engine.
' There is no report renderer here: a document keeps what the program hands it (data source,
' selection formula, parameter values, texts, suppressed sections), the viewer shows that, and
' an export writes it as a plain text file (a print too, see ReportText.Print). Only the members
' the program calls are here.
Imports System.ComponentModel
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _reportDefinition As New ReportDefinition
        Private ReadOnly _dataDefinition As New DataDefinition
        Private ReadOnly _exportOptions As New ExportOptions

        Public Property RecordSelectionFormula As String = ""

        ''' <summary>The file given to Load, if any.</summary>
        Public ReadOnly Property FileName As String = ""

        ''' <summary>The DataSet or DataTable given to SetDataSource.</summary>
        Friend DataSource As Object

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                Return _exportOptions
            End Get
        End Property

        Public Overridable Sub Load(filename As String)
            _FileName = filename
        End Sub

        Public Sub SetDataSource(dataSet As DataSet)
            DataSource = dataSet
        End Sub

        Public Sub SetDataSource(dataTable As DataTable)
            DataSource = dataTable
        End Sub

        Public Sub SetParameterValue(name As String, val As Object)
            Dim values As New ParameterValues
            values.Add(New ParameterDiscreteValue With {.Value = val})
            DataDefinition.ParameterFields(name).ApplyCurrentValues(values)
        End Sub

        ''' <summary>Writes the report as text to the disk file named in ExportOptions.</summary>
        Public Sub Export()
            Dim disk = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If ExportOptions.ExportDestinationType <> ExportDestinationType.DiskFile OrElse disk Is Nothing Then
                Throw New InvalidOperationException("Export: no disk file destination is set.")
            End If
            ExportToDisk(ExportOptions.ExportFormatType, disk.DiskFileName)
        End Sub

        Public Sub ExportToDisk(formatType As ExportFormatType, fileName As String)
            ' The program names its files Windows style (StartupPath & "\name.pdf").
            If Path.DirectorySeparatorChar = "/"c Then fileName = fileName.Replace("\"c, "/"c)
            File.WriteAllText(fileName, ReportText.Describe(Me, Nothing, Nothing, True))
        End Sub

        ''' <summary>The database logon the report would read its rows with (kept, not used: no rows are read here).</summary>
        Public ReadOnly Property LogonServer As String = ""

        Public Sub SetDatabaseLogon(user As String, password As String, server As String, database As String)
            _LogonServer = server
        End Sub

        ''' <summary>Prints what the export writes, as a file of the folder of ReportText.Print.</summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            ReportText.Print(Me, Nothing, Nothing)
        End Sub

        Public Sub Close()
            DataSource = Nothing
        End Sub

        ''' <summary>The name the viewer and the export show for this report.</summary>
        Friend Overridable ReadOnly Property DisplayName As String
            Get
                If FileName <> "" Then Return FileName
                Return Me.GetType().Name
            End Get
        End Property
    End Class

    ''' <summary>Base of the typed report classes (the Dsr_ wrappers).</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String = ""
        Public Overridable Property FullResourceName As String = ""
        Public Overridable Property NewGenerator As Boolean
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
        Public ReadOnly Property ReportObjects As New ReportObjects
    End Class

    ''' <summary>
    ''' With no layout file, a section is made the first time it is asked for, by position or by
    ''' name.
    ''' </summary>
    Public Class Sections
        Implements IEnumerable(Of Section)

        Private ReadOnly _list As New List(Of Section)

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                While _list.Count <= index
                    _list.Add(New Section("Section" & (_list.Count + 1)))
                End While
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As Section
            Get
                Dim found = _list.FirstOrDefault(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then
                    found = New Section(name)
                    _list.Add(found)
                End If
                Return found
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Section) Implements IEnumerable(Of Section).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class Section
        Friend Sub New(name As String)
            Me.Name = name
        End Sub
        Public ReadOnly Property Name As String
        Public ReadOnly Property SectionFormat As New SectionFormat
    End Class

    Public Class SectionFormat
        Public Property EnableSuppress As Boolean
    End Class

    Public MustInherit Class ReportObject
        Public Property Name As String = ""
        Public Property Width As Integer
        Public Property Height As Integer
    End Class

    Public Class FieldObject
        Inherits ReportObject
    End Class

    ''' <summary>
    ''' With no layout file to say what kind a named object is, the one made on demand must serve
    ''' the program both as a text object and as a field object; so TextObject derives from
    ''' FieldObject in this stand-in.
    ''' </summary>
    Public Class TextObject
        Inherits FieldObject
        Public Property Text As String
    End Class

    ''' <summary>Report objects by name, made the first time a name is asked for.</summary>
    Public Class ReportObjects
        Implements IEnumerable(Of ReportObject)

        Private ReadOnly _list As New List(Of ReportObject)

        Default Public ReadOnly Property Item(name As String) As ReportObject
            Get
                Dim found = _list.FirstOrDefault(Function(o) String.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then
                    found = New TextObject With {.Name = name}
                    _list.Add(found)
                End If
                Return found
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ReportObject) Implements IEnumerable(Of ReportObject).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    ''' <summary>Parameter definitions, made the first time they are asked for.</summary>
    Public Class ParameterFieldDefinitions
        Implements IEnumerable(Of ParameterFieldDefinition)

        Private ReadOnly _list As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(index As Integer) As ParameterFieldDefinition
            Get
                While _list.Count <= index
                    _list.Add(New ParameterFieldDefinition("Parameter" & (_list.Count + 1)))
                End While
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As ParameterFieldDefinition
            Get
                Dim found = _list.FirstOrDefault(Function(p) String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then
                    found = New ParameterFieldDefinition(name)
                    _list.Add(found)
                End If
                Return found
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ParameterFieldDefinition) Implements IEnumerable(Of ParameterFieldDefinition).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Private _current As New ParameterValues

        Friend Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String

        ''' <summary>A copy of the values in force; ApplyCurrentValues puts changes into force.</summary>
        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Dim copy As New ParameterValues
                For Each v In _current
                    copy.Add(v)
                Next
                Return copy
            End Get
        End Property

        Public Sub ApplyCurrentValues(currentValues As ParameterValues)
            _current = New ParameterValues
            If currentValues IsNot Nothing Then
                For Each v In currentValues
                    _current.Add(v)
                Next
            End If
        End Sub

        Friend ReadOnly Property Values As ParameterValues
            Get
                Return _current
            End Get
        End Property
    End Class

End Namespace
