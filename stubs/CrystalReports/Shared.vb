' A stand-in for Crystal Reports, written for this program (EPF): the parameter values and
' export formats that EPF hands to its reports.
Namespace CrystalDecisions.Shared

    ''' <summary>The formats EPF exports to. The stand-in writes the same plain text for each.</summary>
    Public Enum ExportFormatType
        CrystalReport
        WordForWindows
        PortableDocFormat
        ExcelRecord
    End Enum

    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits System.Collections.ObjectModel.Collection(Of ParameterDiscreteValue)
    End Class

End Namespace
