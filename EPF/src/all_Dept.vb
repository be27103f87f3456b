' A department picker form that fills a grid with department ids, tick boxes and names from MySQL,
' filtered by a name prefix typed in the search box. The user ticks rows by clicking, by keyboard
' or with the two links, and the confirm button joins the ticked ids into Department_Id_Report_new
' before opening the next report dialog. Ticks survive search refreshes: save_ticks gets the grid
' and ticked_ids before each refill, and fill_grid re-ticks any row whose id is in that set.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Public Class all_Dept
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim ds_1 As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim email_id As New Regex("\S+@\S+\.\S+")
    Dim website As New Regex("www+.\S+\.\S+")
    Dim a As Integer
    Dim btn_status As String
    Public bMgr As BindingManagerBase
    ''' <summary>
    ''' Ids are held as strings so they match the CStr of the reader's id in fill_grid; the set is
    ''' emptied on each form load.
    ''' </summary>
    Private ticked_ids As New HashSet(Of String)
    ''' <summary>
    ''' Escape closes the form, Alt+A ticks every row and Alt+U unticks every row. Any other key
    ''' jumps to the next row whose name in column 2 starts with that character.
    ''' </summary>
    Private Sub all_Dept_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.A Or Keys.Alt) Then
            For i As Integer = 0 To dtg_cash.Rows.Count - 1
                dtg_cash.Rows(i).Cells(1).Value = True
            Next
        ElseIf e.KeyData = (Keys.U Or Keys.Alt) Then
            For i As Integer = 0 To dtg_cash.Rows.Count - 1
                dtg_cash.Rows(i).Cells(1).Value = 0
            Next
        Else
            Try
                ' A key value that does not fit a Char, such as one carrying a modifier, throws
                ' here, and the Catch ends the handler quietly; a missing current row also lands
                ' there.
                Dim str As String = Convert.ToChar(e.KeyData)

                ' The search starts below the current row: pressing D on row 3 checks rows 4
                ' onward first.
                For i = dtg_cash.CurrentRow.Index + 1 To dtg_cash.Rows.Count - 1

                    If LCase(dtg_cash.Rows(i).Cells(2).Value).StartsWith(LCase(str)) = True Then
                        dtg_cash.ClearSelection()
                        dtg_cash.FirstDisplayedScrollingRowIndex() = i

                        dtg_cash.Item(2, i).Selected = True
                        dtg_cash.CurrentCell = Me.dtg_cash(2, i)
                        Exit Sub
                    End If
                Next

                ' Wrap-around pass from the top, reached only when no row below matched; it can
                ' land on the current row again.
                For i = 0 To dtg_cash.Rows.Count - 1
                    If LCase(dtg_cash.Rows(i).Cells(2).Value).StartsWith(LCase(str)) = True Then
                        dtg_cash.ClearSelection()
                        dtg_cash.FirstDisplayedScrollingRowIndex() = i
                        dtg_cash.Item(2, i).Selected = True
                        dtg_cash.CurrentCell = Me.dtg_cash(2, i)
                        Exit Sub
                    End If
                Next
            Catch ex As Exception
                Exit Sub
            End Try
        End If
    End Sub
    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub
    Private Sub all_Dept_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        connection()
        ticked_ids.Clear()
        fill_grid()
        dis_header(dtg_cash)
    End Sub
    Sub fill_grid()
        dtg_cash.Rows.Clear()
        ds = New DataSet
        ds.Clear()
        If REPORTVAR = "EMP_DETAIL" Then
            ' Lists only departments used by employees in the branches of Branch_Id_Report_new;
            ' employees with department 0 are skipped, and the group by gives one row per
            ' department.
            cmd = New MySqlCommand("SELECT d.id,d.department,e.department FROM employee_detail e left join department_master d on d.id=e.department left join branch_master b on b.id=e.branch1  where e.branch1 in (" & Branch_Id_Report_new & ") and e.department<>0 and d.department like @name  group by d.id", conn)
        Else
            cmd = New MySqlCommand("select d.id,d.department from department_master d where department like @name", conn)
        End If

        ' Prefix match: "sal" becomes "sal%", and an empty box becomes "%", which lists every
        ' department.
        cmd.Parameters.AddWithValue("@name", Trim(txt_search.Text) + "%")
        reader = cmd.ExecuteReader()
        While reader.Read()

            dtg_cash.Rows.Add()
            dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(0).Value = reader.Item(0)
            dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(1).Value = 0
            ' Rows start unticked (0) and are ticked again only if their id was saved before this
            ' refill.
            If ticked_ids.Contains(CStr(reader.Item(0))) Then dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(1).Value = True
            dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(2).Value = reader.Item(1)

        End While
        reader.Close()

        dtg_cash.Columns(1).Width = 50
    End Sub

    Private Sub dtg_cash_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellClick
        If e.ColumnIndex = 1 Then
            ' Ticks are stored as Booleans, which Mono's check box draws; True compares equal to -1.
            dtg_cash.CurrentCell.Value = Not CBool(dtg_cash.CurrentCell.Value)
        End If
    End Sub

    Private Sub dtg_cash_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Department_Id_Report_new = ""
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            ' Both -1 and 1 count as ticked, so a True value (equal to -1) passes and an unticked
            ' 0 does not.
            If dtg_cash.Rows(i).Cells(1).Value = -1 Or dtg_cash.Rows(i).Cells(1).Value = 1 Then
                Department_Id_Report_new = Department_Id_Report_new + "," & dtg_cash.Rows(i).Cells(0).Value
            End If
        Next
        save_ticks(dtg_cash, ticked_ids)
        ' Adds ids ticked under an earlier search that are no longer in the grid. Wrapping both
        ' sides in commas stops id 1 from matching inside 12.
        For Each id As String In ticked_ids
            If Not ("," & Department_Id_Report_new & ",").Contains("," & id & ",") Then
                Department_Id_Report_new = Department_Id_Report_new & "," & id
            End If
        Next
        If Department_Id_Report_new = "" Then
            MsgBox("Select Any Department", MsgBoxStyle.Critical)
            dtg_cash.Focus()
        Else
            ' Drops the leading comma, so ",3,7" becomes "3,7".
            Department_Id_Report_new = Mid(Department_Id_Report_new, 2)
            ' Total_Summ opens a new summary grid; any other report goes on to the all_desi
            ' dialog.
            If REPORTVAR = "Total_Summ" Then
                Dim gr As New grid_total_summ
                gr.ShowDialog()
            Else
                all_desi.ShowDialog()
            End If
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            dtg_cash.Rows(i).Cells(1).Value = True
        Next
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            dtg_cash.Rows(i).Cells(1).Value = 0
        Next
    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' Ticks must be saved first because fill_grid clears every row before it reloads.
        save_ticks(dtg_cash, ticked_ids)
        Call fill_grid()
    End Sub
End Class
