' Lets the user search for an employee by name prefix, by PAN prefix and, optionally, by an exact
' PF number. The matches appear in a grid, and the chosen row is passed back to the main window.
' Every change in any of the three text boxes calls datagrid_data, which rebuilds the grid from a
' new query. Enter and double-click both go through cell_click, which writes the name into
' MDIParent1.txt_employee and the hidden id into E_ID. Button1 does the same and also opens
' employee_detail. STATUSVAR, which is set outside this form, decides which forms close after a
' pick and whether select_employer reappears when this form closes.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Public Class select_employee
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim expression As New Regex("\S+@\S+\.\S+")
    Dim a As Integer
    Public idx As Integer

    Private Sub select_employee_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only when STATUSVAR is none of these three values does closing this form bring
        ' select_employer back into view.
        If STATUSVAR = "Employee" Or STATUSVAR = "Select Employee" Or STATUSVAR = "Select Employee_ot" Then
        Else
            select_employer.Show()
        End If
    End Sub

    Private Sub select_employee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()

        ElseIf e.KeyData = Keys.Down Then
            dtg_emp.Focus()
        End If
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)

    End Sub

    Private Sub select_employee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If connection() returns False, the form closes before any query runs.
        If connection() = False Then
            Me.Close()
        Else
            datagrid_data()
            ' Button1 stays disabled until a cell is clicked, because its handler reads
            ' CurrentRow.
            Button1.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Each call replaces the dataset, so rows from an earlier filter are never shown. When the PF
    ''' box is empty, the epf condition is left out; otherwise the PF number must match exactly
    ''' after it is trimmed and upper-cased.
    ''' </summary>
    Public Sub datagrid_data()

        Try
            ds = New DataSet
            ds.Clear()
            Button1.Enabled = False
            If Trim(txt_pfno.Text) = "" Then
                cmd = New MySqlCommand("SELECT e.id,e.emp_code as 'Employee Id',if(e.epf_status='Yes',e.epf,'') as 'PF No',f.c_name as 'Company Name',e.emp_name as 'Employee Name',e.pan as 'PAN',desi.designation as 'Designation',dept.department as 'Department', e.basic_pay as 'Basic Pay' FROM employee_detail e left join firm_detail f on f.c_id=f.c_id   left join designation_master desi on desi.id=e.designation  left join department_master dept on dept.id=e.department where e.emp_name like @emp_name and e.pan like @pan  order by e.emp_id", conn)
            Else
                cmd = New MySqlCommand("SELECT e.id,e.emp_code as 'Employee Id',if(e.epf_status='Yes',e.epf,'') as 'PF No',f.c_name as 'Company Name',e.emp_name as 'Employee Name',e.pan as 'PAN',desi.designation as 'Designation',dept.department as 'Department', e.basic_pay as 'Basic Pay' FROM employee_detail e left join firm_detail f on f.c_id=f.c_id  left join designation_master desi on desi.id=e.designation  left join department_master dept on dept.id=e.department where e.emp_name like @emp_name and e.pan like @pan  and e.epf=@epf  order by e.emp_id", conn)
                cmd.Parameters.AddWithValue("@epf", UCase(Trim(txt_pfno.Text)))
            End If
            ' Appending % makes name and PAN prefix matches: "ra" becomes "RA%" and matches
            ' "RAVI". With empty boxes the pattern is just "%", so every employee is listed.
            cmd.Parameters.AddWithValue("@emp_name", UCase(Trim(txt_name.Text & "%")))
            cmd.Parameters.AddWithValue("@pan", UCase(Trim(txt_pan.Text & "%")))
            ' The same adapter is reused on every call; only its SelectCommand changes.
            adp.SelectCommand = cmd
            adp.Fill(ds, "employee_detail")
            ' No sizing while the grid drops the last fill's columns (Mono sizes them against the new rows).
            dtg_emp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            dtg_emp.DataSource = ds
            dtg_emp.DataMember = "employee_detail"
            cmd.Dispose()
            ' An empty result disables the grid, so it takes no clicks or keys while there is no
            ' row to pick.
            If dtg_emp.Rows.Count = 0 Then
                dtg_emp.Enabled = False
            Else
                dtg_emp.Enabled = True
                ' With no row highlighted, Button1 stays disabled until the user clicks a cell.
                dtg_emp.ClearSelection()
            End If
            ' Column 0 is e.id. It is hidden from view but read as E_ID by cell_click and
            ' Button1_Click.
            dtg_emp.Columns(0).Visible = False
            ' The columns are sized once to the new rows, and then AllCells mode is restored.
            dtg_emp.AutoResizeColumns()
            dtg_emp.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Catch ex As Exception
            ' Any query or binding error is shown in a message box and is not rethrown.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txt_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_name.KeyDown
        If e.KeyData = Keys.Down Then
            dtg_emp.Focus()
            ' When exactly one employee matches, that row is highlighted as soon as focus reaches
            ' the grid.
            If dtg_emp.RowCount = 1 Then
                dtg_emp.Rows(0).Selected = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Every keystroke reruns the whole query with the current values of all three boxes.
    ''' </summary>
    Private Sub txt_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_name.TextChanged
        datagrid_data()
    End Sub

    Private Sub txt_pan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_pan.KeyDown
        If e.KeyData = Keys.Down Then
            dtg_emp.Focus()
            If dtg_emp.RowCount = 1 Then
                dtg_emp.Rows(0).Selected = True
            End If
        End If
    End Sub

    Private Sub txt_pan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pan.TextChanged
        datagrid_data()
    End Sub

    Private Sub txt_pfno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_pfno.KeyDown
        If e.KeyData = Keys.Down Then
            dtg_emp.Focus()
            If dtg_emp.RowCount = 1 Then
                dtg_emp.Rows(0).Selected = True
            End If
        End If
    End Sub

    Private Sub txt_pfno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pfno.TextChanged
        datagrid_data()
    End Sub

    Private Sub dtg_emp_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_emp.CellClick
        Button1.Enabled = True
    End Sub

    Public Sub cell_click()
        ' Cells(4) is the Employee Name column and Cells(0) is the hidden id, following the column
        ' order of the SELECT in datagrid_data.
        MDIParent1.txt_employee.Text = dtg_emp.CurrentRow.Cells(4).Value

        E_ID = dtg_emp.CurrentRow.Cells(0).Value

        ' For any other STATUSVAR value, the pick is recorded but both forms stay open.
        If STATUSVAR = "Employer" Or STATUSVAR = "Employee" Or STATUSVAR = "Select Employee" Then
            Me.Close()
            select_employer.Close()
        Else
        End If
    End Sub
  
    Private Sub dtg_emp_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_emp.CellContentClick

    End Sub

    Private Sub dtg_emp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtg_emp.DoubleClick
        ' cell_click closes the form, so it runs after the grid has finished with the double-click.
        BeginInvoke(New MethodInvoker(AddressOf cell_click))
    End Sub

    Private Sub dtg_emp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtg_emp.KeyDown
        If e.KeyData = Keys.Up Then
            ' Pressing Up on the first row, or when there is no current row, returns focus to the
            ' name box.
            If dtg_emp.CurrentRow Is Nothing OrElse dtg_emp.CurrentRow.Index = 0 Then
                txt_name.Focus()
            End If
        End If

        ' Enter picks the current row at once, while double-click defers cell_click.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cell_click()
        Else
            MyBase.OnKeyUp(e)
        End If
    End Sub

    ''' <summary>
    ''' Unlike cell_click, this handler leaves this form open. It closes employee_detail and then
    ''' shows it again as a child of MDIParent1, after E_ID has been set.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MDIParent1.txt_employee.Text = dtg_emp.CurrentRow.Cells(4).Value
        E_ID = dtg_emp.CurrentRow.Cells(0).Value
        employee_detail.Close()
        employee_detail.MdiParent = MDIParent1
        employee_detail.Show()
    End Sub
End Class
