Imports MySql.Data.MySqlClient
''' <summary>
''' Sets the amount and rate of each allowance and deduction head (allowance_master.amt and
''' .rate, the two boxes allowance_master keeps hidden). Only the heads with status 'User' are
''' listed, as on allowance_master.
''' </summary>
Public Class allowance_rate_master
    Dim cmd As MySqlCommand
    Dim ds As DataSet
    Dim adp As New MySqlDataAdapter

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub allowance_rate_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub allowance_rate_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        datagrid_data()
    End Sub

    Sub datagrid_data()
        ' A new DataSet on each load keeps a reload after saving from adding rows to the old
        ' table.
        ds = New DataSet
        cmd = New MySqlCommand("select id, name as 'Name', type as 'Type', amt as 'Amount', rate as 'Rate' from allowance_master where status='User' order by type, name", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "rate")
        dtg_rate.DataSource = ds
        dtg_rate.DataMember = "rate"
        ' id stays in the row, hidden, because btn_save_Click updates by it; only Amount and Rate
        ' can be edited.
        dtg_rate.Columns("id").Visible = False
        dtg_rate.Columns("Name").ReadOnly = True
        dtg_rate.Columns("Type").ReadOnly = True
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' EndEdit commits the cell still being edited, otherwise its typed value would not be in
        ' Value.
        dtg_rate.EndEdit()
        For Each r As DataGridViewRow In dtg_rate.Rows
            cmd = New MySqlCommand("update allowance_master set amt=@amt, rate=@rate where id=@id", conn)
            ' Val reads the leading number, so "12.5x" stores 12.5 and a blank cell stores 0.
            cmd.Parameters.AddWithValue("@amt", Val(r.Cells("Amount").Value & ""))
            cmd.Parameters.AddWithValue("@rate", Val(r.Cells("Rate").Value & ""))
            cmd.Parameters.AddWithValue("@id", r.Cells("id").Value)
            cmd.ExecuteNonQuery()
        Next
        MsgBox("Record Updated", MsgBoxStyle.Information)
        ' Reloading shows the values as they were stored, for example after Val has read them.
        datagrid_data()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
End Class
