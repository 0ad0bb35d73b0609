' Stands in for the Crystal Reports runtime assembly CrystalDecisions.Shared (parameters and
' export settings). Only the members the program calls are here.
Imports System.Collections.ObjectModel

Namespace CrystalDecisions.Shared

    ''' <summary>What a parameter-accessor property of a report wrapper hands back.</summary>
    Public Interface IParameterField
    End Interface

    Public MustInherit Class ParameterValue
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue
        Public Property Value As Object
    End Class

    Public Class ParameterRangeValue
        Inherits ParameterValue
        Public Property StartValue As Object
        Public Property EndValue As Object
    End Class

    Public Class ParameterValues
        Inherits Collection(Of ParameterValue)
    End Class

    Public Class ParameterField
        Implements IParameterField
        Public Property ParameterFieldName As String = ""
        Public Property CurrentValues As New ParameterValues
    End Class

    Public Class ParameterFields
        Inherits Collection(Of ParameterField)
    End Class

    Public Enum ExportFormatType
        NoFormat = 0
        PortableDocFormat = 5
    End Enum

    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
    End Enum

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String = ""
    End Class

    Public Class PdfRtfWordFormatOptions
    End Class

    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    ''' <summary>Handed to ICachedReport.GetCustomizedCacheKey; the program never reads it.</summary>
    Public Class RequestContext
    End Class

End Namespace
