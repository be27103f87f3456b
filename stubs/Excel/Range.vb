' Stand-in for Microsoft Excel's cell ranges, written for this program. Cells live in NPOI's workbook; Value
' gives what Excel gives: Nothing for an empty cell, a Double for a number, a Date for a date, else text.
Imports System.Globalization
Imports NPOI.SS.UserModel

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>A block of cells of one sheet, rows Top..Bottom and columns Left..Right, counted from 1.</summary>
    Public Class Range
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly Top, Left, Bottom, Right As Integer
        ''' <summary>Whole rows: only the cells that exist are touched.</summary>
        Private ReadOnly _wholeRows As Boolean

        Friend Sub New(ByVal sheet As Worksheet, ByVal top As Integer, ByVal left As Integer, ByVal bottom As Integer, ByVal right As Integer, Optional ByVal wholeRows As Boolean = False)
            Me.Sheet = sheet
            Me.Top = top
            Me.Left = left
            Me.Bottom = bottom
            Me.Right = right
            _wholeRows = wholeRows
        End Sub

        ''' <summary>Cells(row, column), counted from this range's first cell. Setting it sets that cell's Value.</summary>
        Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Dim r As Integer = Top + CInt(RowIndex) - 1
                Dim c As Integer = Left + CInt(ColumnIndex) - 1
                Return New Range(Sheet, r, c, r, c)
            End Get
            Set(ByVal value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Worksheet As Worksheet
            Get
                Return Sheet
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(Sheet, Top, 1, Bottom, Sheet.Book.Version.MaxColumns, True)
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        ''' <summary>The first cell's value; setting it fills every cell of the range.</summary>
        Public Property Value As Object
            Get
                Dim row As IRow = Sheet.Sheet.GetRow(Top - 1)
                If row Is Nothing Then Return Nothing
                Dim cell As ICell = row.GetCell(Left - 1)
                If cell Is Nothing Then Return Nothing
                Dim kind As CellType = If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                Select Case kind
                    Case CellType.Numeric
                        If DateUtil.IsCellDateFormatted(cell) Then Return cell.DateCellValue
                        Return cell.NumericCellValue
                    Case CellType.String
                        Return cell.StringCellValue
                    Case CellType.Boolean
                        Return cell.BooleanCellValue
                    Case CellType.Error
                        Return FormulaError.ForInt(cell.ErrorCellValue).String
                End Select
                Return Nothing
            End Get
            Set(ByVal value As Object)
                ForEachCell(Sub(cell) Store(cell, value))
            End Set
        End Property

        ''' <summary>Pastes the clipboard's text (tab-separated rows, as a grid copies them) from this cell on;
        ''' numbers become numbers. With no clipboard on the host, nothing is pasted.</summary>
        Public Function PasteSpecial(Optional ByVal Paste As XlPasteType = XlPasteType.xlPasteAll) As Object
            Dim text As String
            Try
                text = System.Windows.Forms.Clipboard.GetText()
            Catch ex As Exception
                Return Nothing
            End Try
            Dim lines() As String = text.Replace(vbCrLf, vbLf).TrimEnd(ChrW(10)).Split(ChrW(10))
            For i As Integer = 0 To lines.Length - 1
                Dim fields() As String = lines(i).Split(ChrW(9))
                For j As Integer = 0 To fields.Length - 1
                    Dim number As Double
                    Dim target As Range = DirectCast(Item(i + 1, j + 1), Range)
                    If Double.TryParse(fields(j), NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, number) Then
                        target.Value = number
                    Else
                        target.Value = fields(j)
                    End If
                Next
            Next
            Return Nothing
        End Function

        ''' <summary>Draws a thin line around the range's outer edge (the program asks for thin, automatic colour).</summary>
        Public Function BorderAround(Optional ByVal LineStyle As Object = Nothing, Optional ByVal Weight As XlBorderWeight = XlBorderWeight.xlThin, Optional ByVal ColorIndex As XlColorIndex = XlColorIndex.xlColorIndexAutomatic, Optional ByVal Color As Object = Nothing) As Object
            ForEachCell(Sub(cell)
                            Dim r As Integer = cell.RowIndex + 1
                            Dim c As Integer = cell.ColumnIndex + 1
                            Dim edges As String = If(r = Top, "T", "") & If(r = Bottom, "B", "") & If(c = Left, "L", "") & If(c = Right, "R", "")
                            If edges = "" Then Return
                            cell.CellStyle = Sheet.Book.StyleLike(cell.CellStyle, "border" & edges,
                                Sub(style)
                                    If edges.Contains("T") Then style.BorderTop = BorderStyle.Thin
                                    If edges.Contains("B") Then style.BorderBottom = BorderStyle.Thin
                                    If edges.Contains("L") Then style.BorderLeft = BorderStyle.Thin
                                    If edges.Contains("R") Then style.BorderRight = BorderStyle.Thin
                                End Sub)
                        End Sub)
            Return Nothing
        End Function

        ''' <summary>Runs action on the range's cells: for whole rows on those that exist, else on all of them,
        ''' made where missing.</summary>
        Friend Sub ForEachCell(ByVal action As Action(Of ICell))
            Dim sheet As ISheet = Me.Sheet.Sheet
            For r As Integer = Top - 1 To Bottom - 1
                Dim row As IRow = sheet.GetRow(r)
                If _wholeRows Then
                    If row Is Nothing Then Continue For
                    For Each cell As ICell In row.Cells.ToArray()
                        If cell.ColumnIndex >= Left - 1 AndAlso cell.ColumnIndex <= Right - 1 Then action(cell)
                    Next
                    Continue For
                End If
                If row Is Nothing Then row = sheet.CreateRow(r)
                For c As Integer = Left - 1 To Right - 1
                    action(If(row.GetCell(c), row.CreateCell(c)))
                Next
            Next
        End Sub

        ''' <summary>Stores a value as Excel does: nothing or "" empties the cell, numbers and dates are numbers,
        ''' a leading ' only marks text.</summary>
        Private Sub Store(ByVal cell As ICell, ByVal value As Object)
            Select Case Convert.GetTypeCode(value)
                Case TypeCode.Empty, TypeCode.DBNull
                    cell.SetCellType(CellType.Blank)
                Case TypeCode.Boolean
                    cell.SetCellValue(CBool(value))
                Case TypeCode.SByte To TypeCode.Decimal
                    cell.SetCellValue(Convert.ToDouble(value, CultureInfo.InvariantCulture))
                Case TypeCode.DateTime
                    cell.SetCellValue(CDate(value))
                    cell.CellStyle = Sheet.Book.StyleLike(cell.CellStyle, "date", Sub(style) style.DataFormat = 14)
                Case Else
                    Dim text As String = value.ToString()
                    If text = "" Then
                        cell.SetCellType(CellType.Blank)
                    Else
                        cell.SetCellValue(If(TypeOf value Is String AndAlso text.StartsWith("'"), text.Substring(1), text))
                    End If
            End Select
        End Sub
    End Class

    Public Class Font
        Private ReadOnly _range As Range

        Friend Sub New(ByVal range As Range)
            _range = range
        End Sub

        ''' <summary>Whether the first cell is bold; setting it sets every cell of the range.</summary>
        Public Property Bold As Object
            Get
                Dim row As IRow = _range.Sheet.Sheet.GetRow(_range.Top - 1)
                Dim cell As ICell = If(row Is Nothing, Nothing, row.GetCell(_range.Left - 1))
                Return cell IsNot Nothing AndAlso cell.CellStyle.GetFont(cell.Sheet.Workbook).IsBold
            End Get
            Set(ByVal value As Object)
                Dim bold As Boolean = CBool(value)
                Dim book As Workbook = _range.Sheet.Book
                _range.ForEachCell(Sub(cell)
                                       cell.CellStyle = book.StyleLike(cell.CellStyle, "bold" & bold,
                                           Sub(style)
                                               Dim font As IFont = book.FontLike(style.GetFont(book.Book))
                                               font.IsBold = bold
                                               style.SetFont(font)
                                           End Sub)
                                   End Sub)
            End Set
        End Property
    End Class

End Namespace
