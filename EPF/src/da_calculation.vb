' Stores one dearness-allowance amount per month in the da_cal table and shows the total of all
' stored amounts. Loading calls connection() before any query, resets the month list and fills the
' total from get_da. Saving inserts a row for the month, or, after confirmation, deletes the
' month's row and inserts a replacement, then refreshes the total. Both methods reuse the cmd and
' reader fields.
Imports MySql.Data.MySqlClient
Imports System
Imports System.Text.RegularExpressions
Public Class da_calculation
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim ds_1 As New DataSet
    Dim adp As New MySqlDataAdapter
    Private reader As MySqlDataReader
    Dim email_id As Regex = New Regex("\S+@\S+\.\S+")
    Dim website As Regex = New Regex("www+.\S+\.\S+")
    Dim a As Integer
    Dim btn_status As String
    Public bMgr As BindingManagerBase

    Private Sub da_calculation_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves focus to the next control as Tab would, and Escape closes the form.
        If e.KeyData = Keys.Enter Then
            ProcessTabKey(True)
        ElseIf e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub
    Private Sub da_calculation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        connection()
        cmb_month.SelectedIndex = 0
        txt_tot_da.Text = get_da()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Index 0 is the placeholder entry. Every other index is used directly as the month
        ' number, both in da_cal and in the Date below.
        If cmb_month.SelectedIndex = 0 Then
            MsgBox("Select Any Month", MsgBoxStyle.Critical)
            cmb_month.Focus()
            Exit Sub
        End If

        Dim yr As String = MDIParent1.txt_year.Text
        Dim yr_split() As String = yr.Split("-")
        Dim a As Integer = 0

        ' The year text is split on "-". Months 3 and later take the first year and months 1–2
        ' take the second, so "2023-2024" gives 2023 for index 4 and 2024 for index 2.
        If cmb_month.SelectedIndex >= 3 Then
            a = yr_split(0)
        Else
            a = yr_split(1)
        End If

        cmd = New MySqlCommand("select * from da_cal where mon=@mon ", conn)
        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
        reader = cmd.ExecuteReader
        If reader.Read = True Then

            Dim res As MsgBoxResult = MsgBox("DA Already Added In This Month" & vbCrLf & "Do You Want To Update DA", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
            ' An update is a delete followed by a fresh insert, so this path leaves one row for
            ' the month.
            If res = MsgBoxResult.Yes Then
                ' The reader must be closed before another command runs on the same connection.
                reader.Close()
                cmd = New MySqlCommand("delete from da_cal where mon=@mon ", conn)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                cmd.ExecuteNonQuery()

                cmd = New MySqlCommand("insert into da_cal(mon, amt, date1) values(@mon, @amt, @date1)", conn)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                ' Val turns blank or non-numeric text into 0, which is then stored.
                cmd.Parameters.AddWithValue("amt", Val(txt_amt.Text))
                ' Builds the first day of the chosen month and year.
                cmd.Parameters.AddWithValue("@date1", New Date(a, cmb_month.SelectedIndex, 1))
                cmd.ExecuteNonQuery()
            Else
                reader.Close()
                Exit Sub
            End If
        Else
            reader.Close()

            cmd = New MySqlCommand("insert into da_cal(mon, amt, date1) values(@mon, @amt, @date1)", conn)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.Parameters.AddWithValue("amt", Val(txt_amt.Text))
            cmd.Parameters.AddWithValue("@date1", New Date(a, cmb_month.SelectedIndex, 1))
            cmd.ExecuteNonQuery()
        End If
        reader.Close()
        txt_amt.Text = ""
        MsgBox("DA Added Successfully", MsgBoxStyle.Information)
        txt_tot_da.Text = get_da()
    End Sub
    'get 1 year da total
    Function get_da() As Double
        Dim tot As Double = 0.0
        ' Sums every row regardless of year. On an empty table SUM returns NULL, whose text is
        ' empty, so Val yields 0.
        cmd = New MySqlCommand("select sum(amt) from da_cal ", conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            tot = Val(reader(0).ToString)
        Else
            tot = 0.0
        End If
        reader.Close()
        Return tot
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
