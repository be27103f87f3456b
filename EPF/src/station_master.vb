Imports MySql.Data.MySqlClient
''' <summary>
''' Form that keeps the station_master table. It lists rows in dtg_desi and adds, renames or deletes
''' stations, storing each name trimmed and upper-cased. When FORMVAR is "employee_station" it also
''' refreshes employee_detail's station list after each change.
''' </summary>
Public Class station_master
    ''' <summary>
    ''' Holds the text last typed into an InputBox by add or edit.
    ''' </summary>
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Stays open only between ExecuteReader and Close, and must be closed before the insert or
    ''' update runs on the same connection.
    ''' </summary>
    Dim reader As MySqlDataReader

    ''' <summary>
    ''' Escape closes the form. Alt+A, Alt+E, Alt+D and Alt+U run add, edit, delete and cancel only
    ''' while that button is enabled, so the shortcuts follow the same mode as the buttons. Alt+X
    ''' always exits.
    ''' </summary>
    Private Sub station_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.A Or Keys.Alt) Then
            If btn_add.Enabled = True Then
                btn_add_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.E Or Keys.Alt) Then
            If btn_edit.Enabled = True Then
                btn_edit_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.D Or Keys.Alt) Then
            If btn_delete.Enabled = True Then
                btn_delete_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.U Or Keys.Alt) Then
            If btn_cancel.Enabled = True Then
                btn_cancel_Click(sender, e)

            End If
        ElseIf e.KeyData = (Keys.X Or Keys.Alt) Then
            btn_exit_Click(sender, e)
        End If
    End Sub


    Public Sub New()

        InitializeComponent()
        ' Runs after InitializeComponent so that the form's controls already exist when the theme
        ' is applied.
        Call set_theme_in_forms(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub station_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If no connection can be made, the form closes before any query runs.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If

        Call datagrid_data()

        ' Starts in add mode; edit and delete stay off until a grid row is clicked.
        btn_add.Enabled = True
        btn_delete.Enabled = False
        btn_edit.Enabled = False

    End Sub


    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        d = InputBox("Enter Station", "", "")
        ' Blank or whitespace-only input does nothing. So does Cancel, which returns an empty
        ' string. For example, "  delhi " is checked and stored as "DELHI".
        If Trim(d) <> "" Then
            cmd = New MySqlCommand("Select * from station_master where station=@station", conn)
            cmd.Parameters.AddWithValue("@station", UCase(Trim(d)))
            reader = cmd.ExecuteReader
            ' Any existing row with the same normalized name blocks the insert.
            If reader.Read Then
                MsgBox("Station Name Already Exist", MsgBoxStyle.Critical)
                reader.Close()
                Exit Sub
            End If
            reader.Close()
            cmd = New MySqlCommand("insert into station_master(station) values(@station)", conn)
            cmd.Parameters.AddWithValue("@station", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            If FORMVAR = "employee_station" Then
                employee_detail.Fill_station()
            End If
            Call datagrid_data()

        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid from a new DataSet on each call, so rows are replaced rather than appended.
    ''' Column 0 is id and column 1 is the station name; edit and delete read the cells in that
    ''' order.
    ''' </summary>
    Sub datagrid_data()

        ds = New DataSet
        cmd = New MySqlCommand("select id as 'Serial No',station as 'Station' from station_master order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "station_master")
        dtg_desi.DataSource = ds
        dtg_desi.DataMember = "station_master"
        cmd.Dispose()
        ' An empty grid is disabled, so no cell click can turn on edit or delete. Otherwise the
        ' selection is cleared so no row looks chosen after a reload.
        If dtg_desi.Rows.Count = 0 Then
            dtg_desi.Enabled = False
        Else
            dtg_desi.Enabled = True
            dtg_desi.ClearSelection()
        End If

    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' The prompt opens with the current row's station name as its default text.
        d = InputBox("Update station", "TDS", dtg_desi.CurrentRow.Cells(1).Value)
        If Trim(d) <> "" Then
            ' The id<>@id condition skips the row being edited. Saving the same name, or changing
            ' only its case or spacing, is therefore not a duplicate.
            cmd = New MySqlCommand("Select * from station_master where station=@station and id<>@id", conn)
            cmd.Parameters.AddWithValue("@station", UCase(Trim(d)))
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            reader = cmd.ExecuteReader
            If reader.Read Then
                MsgBox("Station Name Already Exist", MsgBoxStyle.Critical)
                reader.Close()
                Exit Sub
            End If
            reader.Close()
            cmd = New MySqlCommand("update station_master set station=@station where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.Parameters.AddWithValue("@station", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            Call datagrid_data()
            ' After saving, the form returns to add mode, as it also does after delete and cancel.
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            If FORMVAR = "employee_station" Then
                employee_detail.Fill_station()
            End If
        End If
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim ans As MsgBoxResult
        ans = MsgBox("Do You Want To Delete Selected station?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        ' The current row is deleted only when the user answers Yes.
        If ans = vbYes Then
            cmd = New MySqlCommand("delete from station_master where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.ExecuteNonQuery()
            Call datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            If FORMVAR = "employee_station" Then
                employee_detail.Fill_station()
            End If
        End If
    End Sub


    Private Sub dtg_desi_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellClick
        ' Header clicks report RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Choosing a row switches to edit mode: add is disabled while edit and delete target that
        ' row.
        btn_add.Enabled = False
        btn_delete.Enabled = True
        btn_edit.Enabled = True
    End Sub

    Private Sub dtg_desi_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellContentClick

    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        btn_add.Enabled = True
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        ' Clearing the selection leaves no row looking chosen while the form is back in add mode.
        dtg_desi.ClearSelection()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
End Class
