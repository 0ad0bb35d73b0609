' Part of the Crystal Reports stand-in: writes out what the program handed a report (class,
' selection formula, parameters, texts, suppressed sections, data source rows). The viewer shows
' this text; an export writes it to the file the program names, a print to a file of
' <temp>/dornemex-stand-ins/printed.
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Friend Module ReportText

        ''' <summary>The report document behind a viewer's ReportSource.</summary>
        Friend Function DocumentOf(source As Object) As ReportDocument
            Dim cached = TryCast(source, ICachedReport)
            If cached IsNot Nothing Then Return cached.CreateReport()
            Return TryCast(source, ReportDocument)
        End Function

        Friend Function DataTablesOf(doc As ReportDocument) As List(Of DataTable)
            Dim tables As New List(Of DataTable)
            If doc Is Nothing Then Return tables
            If TypeOf doc.DataSource Is DataSet Then
                tables.AddRange(DirectCast(doc.DataSource, DataSet).Tables.Cast(Of DataTable)())
            ElseIf TypeOf doc.DataSource Is DataTable Then
                tables.Add(DirectCast(doc.DataSource, DataTable))
            End If
            Return tables
        End Function

        Friend Function Describe(source As Object, viewerFormula As String, viewerParameters As ParameterFields, withRows As Boolean) As String
            Dim sb As New StringBuilder
            Dim doc = DocumentOf(source)
            If source Is Nothing Then
                sb.AppendLine("Report: (none)")
            ElseIf doc Is Nothing Then
                sb.AppendLine("Report: " & source.ToString())
            Else
                sb.AppendLine("Report: " & doc.DisplayName)
            End If

            If Not String.IsNullOrEmpty(viewerFormula) Then sb.AppendLine("Selection formula: " & viewerFormula)
            If doc IsNot Nothing AndAlso Not String.IsNullOrEmpty(doc.RecordSelectionFormula) Then
                sb.AppendLine("Record selection formula: " & doc.RecordSelectionFormula)
            End If

            Dim paramLines As New List(Of String)
            If viewerParameters IsNot Nothing Then
                For Each p In viewerParameters
                    paramLines.Add(p.ParameterFieldName & " = " & ValuesText(p.CurrentValues))
                Next
            End If
            If doc IsNot Nothing Then
                For Each p In doc.DataDefinition.ParameterFields
                    If p.Values.Count > 0 Then paramLines.Add(p.Name & " = " & ValuesText(p.Values))
                Next
            End If
            If paramLines.Count > 0 Then
                sb.AppendLine("Parameters:")
                For Each line In paramLines
                    sb.AppendLine("  " & line)
                Next
            End If

            If doc IsNot Nothing Then
                Dim texts = doc.ReportDefinition.ReportObjects.OfType(Of TextObject)().Where(Function(t) t.Text IsNot Nothing).ToList()
                If texts.Count > 0 Then
                    sb.AppendLine("Texts:")
                    For Each t In texts
                        sb.AppendLine("  " & t.Name & " = " & t.Text)
                    Next
                End If
                Dim hidden = doc.ReportDefinition.Sections.Where(Function(s) s.SectionFormat.EnableSuppress).Select(Function(s) s.Name).ToList()
                If hidden.Count > 0 Then sb.AppendLine("Suppressed sections: " & String.Join(", ", hidden))

                For Each table In DataTablesOf(doc)
                    sb.AppendLine("Data: " & table.TableName & " (" & table.Rows.Count & " rows)")
                    If withRows Then
                        sb.AppendLine("  " & String.Join(vbTab, table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName)))
                        For Each row As DataRow In table.Rows
                            sb.AppendLine("  " & String.Join(vbTab, row.ItemArray.Select(Function(v) Convert.ToString(v))))
                        Next
                    End If
                Next
            End If
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' The printer: writes the text an export writes to a new file of the folder "printed" of
        ''' the stand-ins' kept data (&lt;temp&gt;/dornemex-stand-ins/printed), named by the report.
        ''' </summary>
        Friend Sub Print(source As Object, viewerFormula As String, viewerParameters As ParameterFields)
            ' Crystal's PrintToPrinter sends the report to a printer, but here the export text
            ' goes to a new file in a temporary folder, with a millisecond timestamp in its name.
            Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "dornemex-stand-ins", "printed")
            IO.Directory.CreateDirectory(folder)
            Dim doc = DocumentOf(source)
            Dim name = If(doc Is Nothing, "report", IO.Path.GetFileNameWithoutExtension(doc.DisplayName.Replace("\"c, "/"c)))
            IO.File.WriteAllText(IO.Path.Combine(folder, name & " " & Now.ToString("yyyyMMdd-HHmmss-fff") & ".txt"), Describe(source, viewerFormula, viewerParameters, True))
        End Sub

        Private Function ValuesText(values As ParameterValues) As String
            Dim parts As New List(Of String)
            For Each v In values
                If TypeOf v Is ParameterDiscreteValue Then
                    parts.Add(Convert.ToString(DirectCast(v, ParameterDiscreteValue).Value))
                ElseIf TypeOf v Is ParameterRangeValue Then
                    Dim r = DirectCast(v, ParameterRangeValue)
                    parts.Add(Convert.ToString(r.StartValue) & " .. " & Convert.ToString(r.EndValue))
                End If
            Next
            Return String.Join(", ", parts)
        End Function

    End Module

End Namespace
