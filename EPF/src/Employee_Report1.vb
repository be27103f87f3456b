' Employee report form: Escape closes it and Enter advances focus, the designation list starts on
' its first entry, and connection() runs once the form is shown. fill_dept reloads the department
' combo from department_master through the shared command, adapter and dataset fields, adding an "
' -All- " entry with id 0.
Imports MySql.Data.MySqlClient

Partial Public Class Employee_Report1
    Inherits System.Windows.Forms.Form

    Dim cmd As New MySqlCommand
    Dim ds, ds_1 As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader

    Private Sub Employee_Report1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            ' Moves focus to the next control in tab order, as Tab would.
            Me.ProcessTabKey(True)
        End If
    End Sub

    Private Sub Employee_Report1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmb_desi.SelectedIndex = 0
    End Sub

    Sub fill_dept()
        ' A new dataset on each call keeps repeated loads from adding to earlier rows.
        ds = New DataSet
        ds.Clear()
        Dim filter As String = ""
        cmd = New MySqlCommand("Select id,department from department_master", Module1.conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "dept")

        ' Table 0 is the "dept" table just filled, the only table in this dataset.
        Dim dr As DataRow = ds.Tables(0).NewRow
        dr("department") = " -All- "
        dr("id") = 0
        ds.Tables(0).Rows.Add(dr)

        Dim dw As New DataView
        ' The view sorts the " -All- " row by name together with the loaded departments.
        dw = New DataView(ds.Tables(0))
        dw.Sort = "department"
        cmd_branch.DataSource = dw
        cmd_branch.DisplayMember = "department"
        cmd_branch.ValueMember = "id"
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        set_theme_in_forms(Me)

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim obj As New all_branch
        ' Shown modally, so this handler waits until that form closes.
        obj.ShowDialog()
    End Sub

    Private Sub Employee_Report1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs on Shown rather than Load, so the form is already on screen when connection() is
        ' called.
        connection()
    End Sub

    Private Sub cmb_desi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_desi.SelectedIndexChanged

    End Sub
End Class
