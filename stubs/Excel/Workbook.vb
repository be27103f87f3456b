' Stand-in for Microsoft Excel's workbooks and worksheets, written for this program. NPOI reads and writes
' the files; SaveAs writes the format that the file name's extension asks for (.xls or .xlsx).
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Class Workbook
        Private ReadOnly _app As Application
        Private ReadOnly _styles As New Dictionary(Of String, ICellStyle)
        Friend Book As IWorkbook
        Friend ActiveSheet As Worksheet

        Friend Sub New(ByVal app As Application, ByVal filename As String)
            _app = app
            If Path.GetExtension(filename).ToLowerInvariant() = ".csv" Then
                ReadCsv(HostPath(filename))
                Return
            End If
            Using stream As New MemoryStream(File.ReadAllBytes(HostPath(filename)))
                Book = WorkbookFactory.Create(stream)
            End Using
            ActiveSheet = New Worksheet(Me, Book.ActiveSheetIndex)
        End Sub

        ''' <summary>A .csv opens as Excel opens it: one sheet named after the file, comma-separated fields,
        ''' double-quoted where they hold commas, quotes ("") or line breaks; numbers become numbers.</summary>
        Private Sub ReadCsv(ByVal path As String)
            Book = New HSSFWorkbook()
            Book.CreateSheet(Left(IO.Path.GetFileNameWithoutExtension(path), 31))
            ActiveSheet = New Worksheet(Me, 0)
            Dim text As String = File.ReadAllText(path).Replace(vbCrLf, vbLf).TrimEnd(ChrW(10)) & vbLf
            Dim field As New Text.StringBuilder()
            Dim quoted As Boolean = False
            Dim row As Integer = 1, column As Integer = 1
            For i As Integer = 0 To text.Length - 1
                Dim c As Char = text(i)
                If quoted AndAlso c = """"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = """"c Then
                    field.Append(c)
                    i += 1
                ElseIf c = """"c Then
                    quoted = Not quoted
                ElseIf quoted OrElse (c <> ","c AndAlso c <> ChrW(10)) Then
                    field.Append(c)
                Else
                    Dim number As Double
                    ' Only numbers are recognised, always with "." as the decimal point; text that
                    ' looks like a date stays text here, while Excel turns it into a date.
                    Dim isNumber As Boolean = Double.TryParse(field.ToString(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, number)
                    ActiveSheet.Cells.Item(row, column) = If(isNumber, CObj(number), field.ToString())
                    field.Clear()
                    column += 1
                    If c <> ","c Then
                        row += 1
                        column = 1
                    End If
                End If
            Next
        End Sub

        Friend ReadOnly Property Version As NPOI.SS.SpreadsheetVersion
            Get
                Return If(TypeOf Book Is HSSFWorkbook, NPOI.SS.SpreadsheetVersion.EXCEL97, NPOI.SS.SpreadsheetVersion.EXCEL2007)
            End Get
        End Property

        ''' <summary>Closes the workbook unsaved (the program passes SaveChanges False).</summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            ' SaveChanges is ignored: the workbook is only let go and never written, whereas Excel
            ' saves it first when SaveChanges is True.
            If _app.ActiveWorkbook Is Me Then _app.ActiveWorkbook = Nothing
        End Sub

        Public Sub Activate()
            _app.ActiveWorkbook = Me
        End Sub

        Friend ReadOnly Property Worksheets As Sheets
            Get
                Return New Sheets(Me)
            End Get
        End Property

        Friend Sub SaveAs(ByVal filename As String)
            Dim path As String = HostPath(filename)
            Dim ext As String = IO.Path.GetExtension(path).ToLowerInvariant()
            Dim isXlsx As Boolean = TypeOf Book Is XSSFWorkbook
            If ext = ".xls" AndAlso isXlsx Then
                Book = CopyInto(New HSSFWorkbook())
            ElseIf (ext = ".xlsx" OrElse ext = ".xlsm") AndAlso Not isXlsx Then
                Book = CopyInto(New XSSFWorkbook())
            End If
            For s As Integer = 0 To Book.NumberOfSheets - 1
                Book.GetSheetAt(s).ForceFormulaRecalculation = True
            Next
            ' An existing file is overwritten without a prompt, even with DisplayAlerts True,
            ' whereas Excel asks before replacing it.
            Using stream As New FileStream(path, FileMode.Create, FileAccess.Write)
                Book.Write(stream)
            End Using
        End Sub

        ''' <summary>A style like source with one change, made once for each source style and change.</summary>
        Friend Function StyleLike(ByVal source As ICellStyle, ByVal change As String, ByVal apply As Action(Of ICellStyle)) As ICellStyle
            Dim key As String = source.Index & "|" & change
            Dim style As ICellStyle = Nothing
            If Not _styles.TryGetValue(key, style) Then
                style = Book.CreateCellStyle()
                style.CloneStyleFrom(source)
                apply(style)
                _styles(key) = style
            End If
            Return style
        End Function

        ''' <summary>A new font like the given one, in this workbook.</summary>
        Friend Function FontLike(ByVal font As IFont) As IFont
            Dim copy As IFont = Book.CreateFont()
            copy.FontName = font.FontName
            copy.FontHeight = font.FontHeight
            copy.IsBold = font.IsBold
            copy.IsItalic = font.IsItalic
            copy.IsStrikeout = font.IsStrikeout
            copy.Underline = font.Underline
            copy.Color = font.Color
            Return copy
        End Function

        ''' <summary>Excel takes Windows paths; on this host "\" is written "/".</summary>
        Private Shared Function HostPath(ByVal filename As String) As String
            If Path.DirectorySeparatorChar = "/"c Then Return filename.Replace("\"c, "/"c)
            Return filename
        End Function

        ''' <summary>Copies sheets, cells, styles, merged cells and sizes into a workbook of the other format.</summary>
        Private Function CopyInto(ByVal target As IWorkbook) As IWorkbook
            Dim source As IWorkbook = Book
            Dim styles As New Dictionary(Of Short, ICellStyle)
            Dim format As IDataFormat = target.CreateDataFormat()
            Book = target
            _styles.Clear()
            For s As Integer = 0 To source.NumberOfSheets - 1
                Dim from As ISheet = source.GetSheetAt(s)
                Dim into As ISheet = target.CreateSheet(source.GetSheetName(s))
                Dim lastColumn As Integer = 0
                For m As Integer = 0 To from.NumMergedRegions - 1
                    into.AddMergedRegion(from.GetMergedRegion(m))
                Next
                Dim rows As IEnumerator = from.GetRowEnumerator()
                While rows.MoveNext()
                    Dim row As IRow = DirectCast(rows.Current, IRow)
                    Dim newRow As IRow = into.CreateRow(row.RowNum)
                    newRow.Height = row.Height
                    lastColumn = Math.Max(lastColumn, row.LastCellNum)
                    For Each cell As ICell In row.Cells
                        Dim copy As ICell = newRow.CreateCell(cell.ColumnIndex)
                        Dim style As ICellStyle = Nothing
                        If Not styles.TryGetValue(cell.CellStyle.Index, style) Then
                            style = StyleCopy(cell.CellStyle, source, format)
                            styles(cell.CellStyle.Index) = style
                        End If
                        copy.CellStyle = style
                        CopyValue(cell, copy)
                    Next
                End While
                For c As Integer = 0 To lastColumn - 1
                    into.SetColumnWidth(c, from.GetColumnWidth(c))
                Next
            Next
            Return target
        End Function

        Private Function StyleCopy(ByVal from As ICellStyle, ByVal source As IWorkbook, ByVal format As IDataFormat) As ICellStyle
            Dim style As ICellStyle = Book.CreateCellStyle()
            style.Alignment = from.Alignment
            style.VerticalAlignment = from.VerticalAlignment
            style.WrapText = from.WrapText
            style.BorderTop = from.BorderTop
            style.BorderBottom = from.BorderBottom
            style.BorderLeft = from.BorderLeft
            style.BorderRight = from.BorderRight
            style.FillPattern = from.FillPattern
            style.FillForegroundColor = from.FillForegroundColor
            Dim rgb() As Byte = If(from.FillForegroundColorColor Is Nothing, Nothing, from.FillForegroundColorColor.RGB)
            If TypeOf Book Is HSSFWorkbook AndAlso TypeOf source Is XSSFWorkbook AndAlso rgb IsNot Nothing Then
                ' An .xlsx colour is a red-green-blue value; an .xls one is the nearest colour of its palette.
                style.FillForegroundColor = DirectCast(Book, HSSFWorkbook).GetCustomPalette().FindSimilarColor(rgb(0), rgb(1), rgb(2)).Indexed
            End If
            style.DataFormat = format.GetFormat(from.GetDataFormatString())
            style.SetFont(FontLike(from.GetFont(source)))
            Return style
        End Function

        Private Shared Sub CopyValue(ByVal cell As ICell, ByVal copy As ICell)
            Dim kind As CellType = cell.CellType
            If kind = CellType.Formula Then
                ' The formula goes over where NPOI can parse it; the value set below is then its last result.
                kind = cell.CachedFormulaResultType
                Try
                    copy.SetCellFormula(cell.CellFormula)
                Catch ex As Exception
                End Try
            End If
            Select Case kind
                Case CellType.Numeric : copy.SetCellValue(cell.NumericCellValue)
                Case CellType.String : copy.SetCellValue(cell.StringCellValue)
                Case CellType.Boolean : copy.SetCellValue(cell.BooleanCellValue)
                Case CellType.Error : copy.SetCellErrorValue(cell.ErrorCellValue)
            End Select
        End Sub
    End Class

    ''' <summary>A workbook's worksheets; Worksheets(1) is the first.</summary>
    Public Class Sheets
        Private ReadOnly _book As Workbook

        Friend Sub New(ByVal book As Workbook)
            _book = book
        End Sub

        ''' <summary>
        ''' Only a number picks a sheet here; Excel's Worksheets also takes a sheet's name.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Worksheet
            Get
                If Index < 1 OrElse Index > _book.Book.NumberOfSheets Then Throw New ArgumentOutOfRangeException("Index")
                Return New Worksheet(_book, Index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly Book As Workbook
        Private ReadOnly _index As Integer

        Friend Sub New(ByVal book As Workbook, ByVal index As Integer)
            Me.Book = book
            _index = index
        End Sub

        ''' <summary>The NPOI sheet; looked up each time, since SaveAs may change the workbook's format.</summary>
        Friend ReadOnly Property Sheet As ISheet
            Get
                Return Book.Book.GetSheetAt(_index)
            End Get
        End Property

        ''' <summary>Makes this the active sheet of its workbook.</summary>
        Public Sub [Select]()
            Book.ActiveSheet = Me
        End Sub

        ''' <summary>Saves the whole workbook under this name, as Excel does.</summary>
        Public Sub SaveAs(ByVal Filename As String)
            Book.SaveAs(Filename)
        End Sub

        Friend ReadOnly Property Cells As Range
            Get
                Dim version As NPOI.SS.SpreadsheetVersion = Book.Version
                Return New Range(Me, 1, 1, version.MaxRows, version.MaxColumns, True)
            End Get
        End Property

        Friend Function Range(ByVal cell1 As Object, ByVal cell2 As Object) As Range
            Dim first As Range = Area(cell1)
            If cell2 Is Nothing Then Return first
            Dim last As Range = Area(cell2)
            Return New Range(Me, Math.Min(first.Top, last.Top), Math.Min(first.Left, last.Left), Math.Max(first.Bottom, last.Bottom), Math.Max(first.Right, last.Right))
        End Function

        Private Function Area(ByVal cell As Object) As Range
            If TypeOf cell Is Range Then Return DirectCast(cell, Range)
            ' Only A1-style addresses are parsed; a defined name, which Excel's Range also takes,
            ' is not looked up here.
            Dim address As NPOI.SS.Util.CellRangeAddress = NPOI.SS.Util.CellRangeAddress.ValueOf(CStr(cell))
            Return New Range(Me, address.FirstRow + 1, address.FirstColumn + 1, address.LastRow + 1, address.LastColumn + 1)
        End Function
    End Class

End Namespace
