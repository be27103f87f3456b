' A stand-in for Crystal Reports, written for this program (EPF). It does not read .rpt layouts:
' a report here is its name, its parameter values and the rows of the data it was given, and
' ExportToDisk writes those as plain text, whatever the format asked for.
Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>A report: the data set on it and its parameters, as the viewer and the export show them.</summary>
    Public Class ReportDocument
        Private ReadOnly definition As New DataDefinition
        Friend ReadOnly Tables As New List(Of DataTable)

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return definition
            End Get
        End Property

        ''' <summary>The report's name is its class name (rpt_salary_register and so on).</summary>
        Friend ReadOnly Property ReportName As String
            Get
                Return Me.GetType().Name
            End Get
        End Property

        ''' <summary>Takes a copy of the rows as they are now; a later SetDataSource replaces them.</summary>
        Public Sub SetDataSource(ByVal table As DataTable)
            Tables.Clear()
            If table IsNot Nothing Then Tables.Add(table.Copy())
        End Sub

        Public Sub SetDataSource(ByVal data As DataSet)
            Tables.Clear()
            If data Is Nothing Then Return
            For Each table As DataTable In data.Tables
                Tables.Add(table.Copy())
            Next
        End Sub

        Public Sub ExportToDisk(ByVal format As CrystalDecisions.Shared.ExportFormatType, ByVal fileName As String)
            Dim text As String = "(" & format.ToString() & " export, written as plain text)" & Environment.NewLine &
                                 CrystalDecisions.ReportSource.ReportText.Render(Me)
            System.IO.File.WriteAllText(fileName, text)
        End Sub

        ''' <summary>Lets go of the report's data.</summary>
        Public Sub Close()
            Tables.Clear()
        End Sub
    End Class

    ''' <summary>The base of the program's report classes; each one names its report by its class name.</summary>
    Public Class ReportClass
        Inherits ReportDocument
    End Class

    Public Class DataDefinition
        Private ReadOnly fields As New ParameterFieldDefinitions

        Public ReadOnly Property ParameterFields As ParameterFieldDefinitions
            Get
                Return fields
            End Get
        End Property
    End Class

    ''' <summary>The report's parameters by name. With no layout to declare them, a name is added the first time it is asked for.</summary>
    Public Class ParameterFieldDefinitions
        Friend ReadOnly Fields As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal name As String) As ParameterFieldDefinition
            Get
                For Each field As ParameterFieldDefinition In Fields
                    If String.Equals(field.Name, name, StringComparison.OrdinalIgnoreCase) Then Return field
                Next
                Dim added As New ParameterFieldDefinition(name)
                Fields.Add(added)
                Return added
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Private ReadOnly fieldName As String
        Friend ReadOnly Values As New List(Of CrystalDecisions.Shared.ParameterDiscreteValue)

        Friend Sub New(ByVal name As String)
            fieldName = name
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return fieldName
            End Get
        End Property

        ''' <summary>A copy of the applied values: changes to it count only once they are passed to ApplyCurrentValues.</summary>
        Public ReadOnly Property CurrentValues As CrystalDecisions.Shared.ParameterValues
            Get
                Dim copy As New CrystalDecisions.Shared.ParameterValues
                For Each value As CrystalDecisions.Shared.ParameterDiscreteValue In Values
                    copy.Add(value)
                Next
                Return copy
            End Get
        End Property

        Public Sub ApplyCurrentValues(ByVal currentValues As CrystalDecisions.Shared.ParameterValues)
            Values.Clear()
            Values.AddRange(currentValues)
        End Sub
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    ''' <summary>Lays a report out as text: its name, its parameters, then each table's columns and rows.</summary>
    Friend Module ReportText
        Friend Function Render(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument) As String
            Dim text As New System.Text.StringBuilder
            text.AppendLine(report.ReportName)
            text.AppendLine(New String("="c, report.ReportName.Length))
            For Each field As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition In report.DataDefinition.ParameterFields.Fields
                Dim shown As New List(Of String)
                For Each value As CrystalDecisions.Shared.ParameterDiscreteValue In field.Values
                    shown.Add(Cell(value.Value))
                Next
                text.AppendLine(field.Name & " = " & String.Join(", ", shown))
            Next
            If report.Tables.Count = 0 Then text.AppendLine().AppendLine("(no data)")
            For Each table As DataTable In report.Tables
                text.AppendLine().AppendLine(table.TableName & ": " & table.Rows.Count & " row(s)")
                Dim widths(table.Columns.Count - 1) As Integer
                For c As Integer = 0 To table.Columns.Count - 1
                    widths(c) = table.Columns(c).ColumnName.Length
                    For Each row As DataRow In table.Rows
                        widths(c) = Math.Max(widths(c), Cell(row(c)).Length)
                    Next
                Next
                Dim line As New List(Of String)
                For c As Integer = 0 To table.Columns.Count - 1
                    line.Add(table.Columns(c).ColumnName.PadRight(widths(c)))
                Next
                text.AppendLine(String.Join("  ", line).TrimEnd())
                For Each row As DataRow In table.Rows
                    line.Clear()
                    For c As Integer = 0 To table.Columns.Count - 1
                        line.Add(Cell(row(c)).PadRight(widths(c)))
                    Next
                    text.AppendLine(String.Join("  ", line).TrimEnd())
                Next
            Next
            Return text.ToString()
        End Function

        Private Function Cell(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If TypeOf value Is Byte() Then Return "(" & CType(value, Byte()).Length & " bytes)"
            If TypeOf value Is Date AndAlso CDate(value).TimeOfDay = TimeSpan.Zero Then Return CDate(value).ToString("dd/MM/yyyy")
            Return Convert.ToString(value).Replace(vbCr, " ").Replace(vbLf, " ")
        End Function
    End Module

End Namespace
