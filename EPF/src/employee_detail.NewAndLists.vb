' Backs an employee detail form: the constructor applies the theme to the form, its tab pages and
' its panels, and the fill methods load the option lists and grids. Document type, education and
' disability combos are bound to fixed in-memory tables whose values are short codes. The
' allowance and deduction grids are filled from allowance_master through the shared conn and
' reader. Escape and Enter keys are handled at form level, and closing the form calls
' select_employee.datagrid_data.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Partial Public Class employee_detail
    Inherits System.Windows.Forms.Form

    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds As New DataSet
    Dim ds_1 As New DataSet
    Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter
    Dim expression As Regex = New Regex("\S+@\S+\.\S+")
    Dim tb As New DataTable
    Dim tb1 As New DataTable
    Dim opd As New OpenFileDialog
    Private Sub employee_detail_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, whether the form was closed by Escape or by its window button.
        select_employee.datagrid_data()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        set_theme_in_forms(Me)
        set_theme_in_forms(TabPage1)
        set_theme_in_forms(TabPage2)
        set_theme_in_forms(TabPage3)
        set_theme_in_forms(TabPage4)
        set_theme_in_forms(TabPage5)
        set_theme_in_forms(TabPage6)
        set_theme_in_forms(pnl1)
        set_theme_in_forms(pnl2)
        set_theme_in_forms(Panel3)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub fill_documenttype()
        Dim tab As New DataTable()
        ' Define table structure
        tab.Columns.Add("Name", GetType(String))
        tab.Columns.Add("code", GetType(String))

        ' Every list starts with the "Select Any" row, coded "SA", so index 0 stands for no choice
        ' made.
        tab.Rows.Add("Select Any", "SA")
        tab.Rows.Add("National Population Register", "N")
        tab.Rows.Add("AADHAR", "A")
        tab.Rows.Add("Permanent Account Number", "P")
        tab.Rows.Add("Bank Account Number", "B")
        tab.Rows.Add("Passport", "T")
        tab.Rows.Add("Driving License", "D")
        tab.Rows.Add("Election Card", "E")
        tab.Rows.Add("Ration Card", "R")
        ' The table is created anew on each call and replaces any earlier binding.
        cmb_doc_type.DataSource = tab
        cmb_doc_type.DisplayMember = "Name"
        cmb_doc_type.ValueMember = "code"
    End Sub
    Public Sub fill_education_quali()
        Dim tab As New DataTable()
        ' Define table structure
        tab.Columns.Add("Name", GetType(String))
        tab.Columns.Add("code", GetType(String))

        tab.Rows.Add("Select Any", "SA")
        tab.Rows.Add("Illiterate", "I")
        tab.Rows.Add("Non Matric", "N")
        tab.Rows.Add("Matric", "M")
        tab.Rows.Add("Senior Secondary", "S")
        tab.Rows.Add("Graduate", "G")
        tab.Rows.Add("Post Graduate", "P")
        tab.Rows.Add("Doctorate", "D")
        cmb_education.DataSource = tab
        cmb_education.DisplayMember = "Name"
        cmb_education.ValueMember = "code"
    End Sub
    Public Sub physically_handicaped()
        Dim tab As New DataTable()
        ' Define table structure
        tab.Columns.Add("Name", GetType(String))
        tab.Columns.Add("code", GetType(String))

        tab.Rows.Add("Select Any", "SA")
        tab.Rows.Add("Locomotive disability", "L")
        tab.Rows.Add("Visual", "V")
        tab.Rows.Add("Hearing", "H")
        cmb_phy_handi.DataSource = tab
        cmb_phy_handi.DisplayMember = "Name"
        cmb_phy_handi.ValueMember = "code"
    End Sub
    Public Sub fill_physically_handicaped()
        ' Shows the disability combo only while the checkbox is ticked, and moves focus into it
        ' when it appears.
        If chk_handicaped.Checked = True Then
            cmb_phy_handi.Visible = True
            cmb_phy_handi.Focus()
        Else
            cmb_phy_handi.Visible = False
        End If
    End Sub

    Private Sub employee_detail_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Dim str_tab_name As String = TabControl1.SelectedTab.Name

        If e.KeyData = (Keys.Escape) Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Enter) And str_tab_name <> "TabPage5" Then
            Me.ProcessTabKey(True)
        End If
    End Sub

    Public Sub fill_deduction()
        ' Clearing first keeps repeated calls from appending duplicate rows.
        dtg_deduc.Rows.Clear()

        cmd = New MySql.Data.MySqlClient.MySqlCommand("select id, name from allowance_master where type='Deduction' and status='User'  order by name", conn)
        ' The reader must be closed before another command runs on the same connection, so an
        ' exception inside the loop would leave it open.
        reader = cmd.ExecuteReader

        While reader.Read
            dtg_deduc.Rows.Add()
            ' Val turns the id into a number, and it gives 0 for text that doesn't start with
            ' digits.
            dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(0).Value = Val(reader("id").ToString)
            dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(1).Value = CStr(reader("name").ToString)

        End While
        reader.Close()
    End Sub
    Public Sub fill_allowance()
        dtg_allow.Rows.Clear()

        ' Same pattern as fill_deduction, but it selects rows whose type is 'Allowance'.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select id, name from allowance_master where type='Allowance' and status='User' order by name", conn)
        reader = cmd.ExecuteReader


        While reader.Read
            dtg_allow.Rows.Add()
            dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(0).Value = Val(reader("id").ToString)
            dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(1).Value = CStr(reader("name").ToString)

        End While
        reader.Close()

    End Sub
End Class
