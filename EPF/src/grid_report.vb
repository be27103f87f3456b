Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' What the salary register, deduction and attendance register grids share: their columns, the
''' amounts and TOTAL row, and the export of the grid into xls\clip_board.xls.
''' </summary>
Module grid_report

    Sub grid_add_column(ByVal dtg As DataGridView, ByVal head As String, Optional ByVal show As Boolean = True)
        Dim dc As New DataGridViewTextBoxColumn
        dc.HeaderText = head
        dc.Visible = show
        dtg.Columns.Add(dc)
    End Sub

    ''' <summary>
    ''' One column per name the query returns.
    ''' </summary>
    Sub grid_master_columns(ByVal dtg As DataGridView, ByVal sql As String)
        Dim cmd As New MySqlCommand(sql, conn)
        Dim reader As MySqlDataReader = cmd.ExecuteReader
        While reader.Read
            grid_add_column(dtg, reader("name").ToString)
        End While
        reader.Close()
    End Sub

    ''' <summary>
    ''' Writes into the last row the amount of each column from first to last, matched by header.
    ''' </summary>
    Sub grid_amounts(ByVal dtg As DataGridView, ByVal amt As DataTable, ByVal emp_id As String, ByVal type As String, ByVal first As Integer, ByVal last As Integer)
        For col As Integer = first To last
            dtg.Rows(dtg.RowCount - 1).Cells(col).Value = Val(amt.Compute("sum(amt)", "[emp_id]='" & emp_id & "' and [type]='" & type & "' and [name]='" & dtg.Columns(col).HeaderText.Replace("'", "''") & "'").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Adds the TOTAL row: the sum of each column from first_col on.
    ''' </summary>
    Sub grid_total(ByVal dtg As DataGridView, ByVal first_col As Integer)
        dtg.Rows.Add()
        For col As Integer = first_col To dtg.ColumnCount - 1
            Dim sum_colwise As Double = 0
            For row As Integer = 0 To dtg.RowCount - 2
                sum_colwise = sum_colwise + Val(dtg.Rows(row).Cells(col).Value)
            Next
            dtg.Rows(dtg.RowCount - 1).Cells(col).Value = Math.Round(sum_colwise, 2)
        Next
        dtg.Rows(dtg.RowCount - 1).Cells(1).Value = "TOTAL"
        ' A style of its own: under Mono the added rows share one DefaultCellStyle.
        Dim total_style As New DataGridViewCellStyle
        total_style.BackColor = Color.Black
        total_style.SelectionBackColor = Color.Black
        total_style.ForeColor = Color.White
        total_style.SelectionForeColor = Color.White
        dtg.Rows(dtg.RowCount - 1).DefaultCellStyle = total_style
    End Sub

    ''' <summary>
    ''' The whole grid goes to the clipboard, which clip_board_to_excel pastes.
    ''' </summary>
    Sub grid_to_excel(ByVal dtg As DataGridView, ByVal head As String, ByVal name As String)
        Try
            dtg.SelectAll()
            Clipboard.SetDataObject(dtg.GetClipboardContent())
            dtg.ClearSelection()
            Call clip_board_to_excel(head, name)
        Catch ex As System.Runtime.InteropServices.ExternalException
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Pastes the clipboard under the employer and head into xls\clip_board.xls, saved in Temp as
    ''' name_&lt;time&gt;.xls.
    ''' </summary>
    Sub clip_board_to_excel(ByVal head As String, ByVal name As String)
        Dim xlsht As Object = Nothing
        Try
            Dim savefilename As String
            Dim excelfilepath As String
            Dim xlWb As Excel.Workbook
            excelfilepath = SYS_START_PATH & "\xls\clip_board.xls"

            xlsht = CreateObject("Excel.Application")

            If xlsht Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            With xlsht
                xlWb = .Workbooks.Open(excelfilepath)
                xlWb.Activate()
                .Worksheets(1).Select()
                .Cells(1, 1).Value = MDIParent1.txt_employer.Text
                .Cells(2, 1).Value = head

                Dim dataObj As IDataObject = Clipboard.GetDataObject()
                If dataObj.GetDataPresent(DataFormats.Text) Then
                    .Range("A3").PasteSpecial(Excel.XlPasteType.xlPasteAll)
                End If

                Dim tempFolder As String
                tempFolder = Environment.GetEnvironmentVariable("Temp")

                savefilename = tempFolder & "\" & name & "_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
                .ActiveCell.Worksheet.SaveAs(savefilename)
                .Visible = True
                xlWb.Activate()

            End With
        Catch ex As Exception
            quit_excel(xlsht)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Module
