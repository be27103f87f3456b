' Lists branches from branch_master whose names start with the text in the search box, lets the
' user tick rows, and on confirm joins the ticked ids into Branch_Id_Report_new before opening
' all_Dept modally. The ticked_ids set is handed to save_ticks before each refill and read back as
' rows are added, so ticks can outlast a change of filter. On load the connection is opened before
' fill_grid uses conn, and dis_header runs once the grid is filled. Keyboard handling, tick
' toggling and the link labels all act on the tick cell in column 1.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Public Class all_branch

    Dim d As String
    Dim cmd As New MySqlClient.MySqlCommand
    Dim ds As New DataSet, ds_1 As New DataSet, ds1 As New DataSet
    Dim adp As New MySqlClient.MySqlDataAdapter
    Dim reader As MySqlClient.MySqlDataReader
    Dim email_id As New Regex("\S+@\S+\.\S+")
    Dim website As New Regex("www+.\S+\.\S+")
    Dim a As Integer
    ''' <summary>
    ''' Ids are held as strings so they match CStr(reader(0)) in fill_grid and the string test in
    ''' Button1_Click.
    ''' </summary>
    Private ticked_ids As New HashSet(Of String)
    ''' <summary>
    ''' Escape closes the form, Alt+A ticks every row and Alt+U clears every row. Any other key is
    ''' searched for as the first letter of a name in column 2, first below the current row and then
    ''' from the top. With rows Agra, Ajmer and Bhopal and Agra current, pressing A selects Ajmer,
    ''' and pressing A again wraps back to Agra.
    ''' </summary>
    Private Sub m_from_party_KeyDown(ByVal sender As Object, _
 ByVal e As System.Windows.Forms.KeyEventArgs) _
 Handles Me.KeyDown
        Dim c As Integer
        If (e.KeyData = Keys.Escape) Then
            Me.Close()
        ElseIf e.KeyData = (Keys.A Or Keys.Alt) Then
            For c = 0 To dtg_cash.Rows.Count - 1
                dtg_cash.Rows(c).Cells(1).Value = True
            Next
        ElseIf e.KeyData = (Keys.U Or Keys.Alt) Then
            For c = 0 To dtg_cash.Rows.Count - 1
                dtg_cash.Rows(c).Cells(1).Value = 0
            Next
        Else
            ' Any exception, such as having no current row, ends the search with the selection
            ' unchanged.
            Try
                Dim c1 As String = Convert.ToChar(e.KeyData)
                For i = dtg_cash.CurrentRow.Index + 1 To dtg_cash.Rows.Count - 1

                    If CStr(LCase(dtg_cash.Rows(i).Cells(2).Value)).StartsWith(LCase(c1)) Then

                        dtg_cash.ClearSelection()

                        dtg_cash.FirstDisplayedScrollingRowIndex = i

                        dtg_cash.Item(2, i).Selected = True

                        dtg_cash.CurrentCell = dtg_cash.Item(2, i)
                        Exit Sub


                    End If

                Next
                For i = 0 To dtg_cash.Rows.Count - 1
                    If CStr(LCase(dtg_cash.Rows(i).Cells(2).Value)).StartsWith(LCase(c1)) Then

                        dtg_cash.ClearSelection()

                        dtg_cash.FirstDisplayedScrollingRowIndex = i

                        dtg_cash.Item(2, i).Selected = True

                        dtg_cash.CurrentCell = dtg_cash.Item(2, i)
                        Exit Sub
                    End If
                Next

            Catch ex As Exception
                Exit Sub
            End Try

        End If

    End Sub
    Sub New()

        InitializeComponent()
        Call set_theme_in_forms(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub all_branch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        connection()
        Call fill_grid()
        Call dis_header(dtg_cash)
    End Sub
    Public Sub fill_grid()
        ' Refilling keeps earlier ticks, so typing in the search box does not lose earlier choices.
        save_ticks(dtg_cash, ticked_ids)
        dtg_cash.Rows.Clear()
        ds = New DataSet
        ds.Clear()
        ' The trailing % gives a prefix match, so an empty box lists every branch. Ordering by
        ' name makes the key search move through the names alphabetically.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select id,name from branch_master where name like @name order by name ", conn)
        cmd.Parameters.AddWithValue("@name", Trim(txt_search.Text) & "%")
        adp.SelectCommand = cmd
        adp.Fill(ds)
        reader = cmd.ExecuteReader()
        Do While reader.Read
            ' Column 0 holds the id, column 1 the tick (0 unless the id is in ticked_ids) and
            ' column 2 the name.
            dtg_cash.Rows.Add()
            dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(0).Value = reader(0)
            dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(1).Value = 0
            If ticked_ids.Contains(CStr(reader(0))) Then dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(1).Value = True
            dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(2).Value = reader(1)

        Loop
        ' The reader is closed so the shared connection can run the next command.
        reader.Close()
        dtg_cash.Columns(1).Width = 50
    End Sub
    Public bMgr As BindingManagerBase
    Public tb As New DataTable
    Public dd As New DataTable
    Private Sub dtg_cash_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellClick
        If e.ColumnIndex = 1 Then
            ' The column is read-only, so ticks change only here. A tick is stored as True, which
            ' Mono's check box draws and which compares equal to -1.
            dtg_cash.CurrentCell.Value = Not CBool(dtg_cash.CurrentCell.Value)
        End If


    End Sub

    Private btn_status As String
    Private Sub dtg_cash_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick


    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ids from ticked rows are added with a leading comma, then any id from ticked_ids not already
    ''' there is appended. Wrapping both sides in commas keeps id 1 from matching inside 12. With
    ''' rows 3 and 7 ticked and 12 in ticked_ids, the string becomes ",3,7,12" and Mid turns it into
    ''' "3,7,12".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Branch_Id_Report_new = ""
        For i = 0 To dtg_cash.Rows.Count - 1
            ' Ticks are True (-1) from the toggle, Select All and Alt+A; a row counts as chosen when its
            ' value is -1 or 1.
            If dtg_cash.Rows(i).Cells(1).Value = -1 Or dtg_cash.Rows(i).Cells(1).Value = 1 Then
                Branch_Id_Report_new = Branch_Id_Report_new & "," & dtg_cash.Rows(i).Cells(0).Value
            End If
        Next
        save_ticks(dtg_cash, ticked_ids)
        For Each id As String In ticked_ids
            If Not ("," & Branch_Id_Report_new & ",").Contains("," & id & ",") Then
                Branch_Id_Report_new = Branch_Id_Report_new & "," & id
            End If
        Next
        ' An empty string means no id was found, so the user is warned and focus returns to the
        ' grid.
        If Branch_Id_Report_new = "" Then
            MsgBox("Select Any Branch", MsgBoxStyle.Critical)
            dtg_cash.Focus()
        Else
            Branch_Id_Report_new = Mid(Branch_Id_Report_new, 2)
            all_Dept.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Like Alt+A, this ticks only the rows the current filter shows.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        For i = 0 To dtg_cash.Rows.Count - 1
            dtg_cash.Rows(i).Cells(1).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Like Alt+U, this clears only the rows the current filter shows.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For i = 0 To dtg_cash.Rows.Count - 1
            dtg_cash.Rows(i).Cells(1).Value = 0
        Next
    End Sub

    ''' <summary>
    ''' Each keystroke queries the database again and rebuilds the grid.
    ''' </summary>
    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        fill_grid()
    End Sub
End Class
