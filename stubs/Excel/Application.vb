' Stand-in for Microsoft Excel and its interop assembly (Microsoft.Office.Interop.Excel), written for this
' program. There is no Excel and no COM here: CreateObject("Excel.Application") finds ApplicationClass by its
' ProgId. It holds only the members the program calls. Workbook files are really opened and saved, through
' NPOI (.xls and .xlsx); Visible shows nothing.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>The running "Excel": its Cells, Range, Worksheets and ActiveCell act on the active workbook.</summary>
    Public Class Application
        Private ReadOnly _workbooks As Workbooks
        Friend ActiveWorkbook As Workbook

        Public Sub New()
            _workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        ''' <summary>Ends this "Excel": its workbooks are let go unsaved.</summary>
        Public Sub Quit()
            ActiveWorkbook = Nothing
        End Sub

        ''' <summary>Kept only: this stand-in has no window to show.</summary>
        Public Property Visible As Boolean

        ''' <summary>Kept only: this stand-in asks nothing.</summary>
        Public Property DisplayAlerts As Boolean = True

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Book.Worksheets
            End Get
        End Property

        ''' <summary>Every cell of the active sheet; Cells(row, column) is one of them.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return Book.ActiveSheet.Cells
            End Get
        End Property

        ''' <summary>Range("A3"), Range("A1:C4") or Range(Cells(..), Cells(..)) on the active sheet.</summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Return Book.ActiveSheet.Range(Cell1, Cell2)
            End Get
        End Property

        ''' <summary>The active sheet's first cell (the stand-in keeps no cursor).</summary>
        Public ReadOnly Property ActiveCell As Range
            Get
                Return New Range(Book.ActiveSheet, 1, 1, 1, 1)
            End Get
        End Property

        Private ReadOnly Property Book As Workbook
            Get
                If ActiveWorkbook Is Nothing Then Throw New InvalidOperationException("No workbook is open.")
                Return ActiveWorkbook
            End Get
        End Property
    End Class

    ''' <summary>What New ApplicationClass() and CreateObject("Excel.Application") make.</summary>
    <ProgId("Excel.Application")>
    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        ''' <summary>Reads the file (.xls or .xlsx, told by its content) and makes it the active workbook.</summary>
        Public Function Open(ByVal Filename As String) As Workbook
            Dim book As New Workbook(_app, Filename)
            book.Activate()
            Return book
        End Function
    End Class

    Public Enum XlPasteType
        xlPasteAll = -4104
        xlPasteValues = -4163
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
    End Enum

    Public Enum XlColorIndex
        xlColorIndexAutomatic = -4105
    End Enum

    ''' <summary>A named cell style. The program only declares a variable of this type.</summary>
    Public Class Style
    End Class

End Namespace
