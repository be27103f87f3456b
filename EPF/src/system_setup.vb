' Loads, edits and saves one row of settings in the MySQL table system_setup through this form. On
' load, the first row's values fill check boxes (stored as "Yes"/"No"), numeric text boxes and two
' colour swatches. Button1 writes them back by deleting every row and inserting one new row inside
' a transaction. The class-level cmd and the shared conn are reused by loading, saving and a typed
' key sequence that sends the date in lbl_date1 to an online table. Every close of the form,
' whatever its path, runs system_set.
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Data.DataSet
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Management

Public Class system_setup

    ''' <summary>
    ''' Runs on every close path: Escape, Button2, or the early close in Load when connection()
    ''' fails.
    ''' </summary>
    Private Sub system_setup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        system_set()
    End Sub

    Private Sub system_setup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next control, and F11 sends Alt+S through SendKeys, which fires
        ' whatever control carries the S access key. Any other key goes into the hidden
        ' key-sequence buffer S1.
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            Me.ProcessTabKey(True)
        ElseIf e.KeyData = Keys.F11 Then
            System.Windows.Forms.SendKeys.Send("%s")
        Else
            ' Letter keys have Keys values equal to their uppercase character codes (Keys.A = 65),
            ' so typing u-p-d-a-t-e-o-n-w-e-b without modifiers builds "UPDATEONWEB" in S1. With
            ' Shift held, KeyData becomes 65 + 65536, which is outside Chr's range. Chr then
            ' throws, and the buffer is cleared.
            Try
                S1 &= UCase(Chr(e.KeyData))
            Catch ex As Exception
                S1 = ""
            End Try
            ' The match can occur anywhere in the buffer, so stray keys typed earlier don't block
            ' it. The buffer is emptied only after a match or a Chr failure.
            If S1.IndexOf("UPDATEONWEB") <> -1 Then
                UPDATEONWEB(lbl_date1.Text)
                S1 = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces the online row for a fixed software name with one carrying the date parsed from d1.
    ''' The delete and insert are not in a transaction, so a failing insert leaves no row. Any
    ''' exception, including unparseable date text, is swallowed after closing conn.
    ''' </summary>
    Private Sub UPDATEONWEB(ByVal d1 As String)
        Try

            ' Returning here skips the final connection() call, so conn stays as it was before
            ' this method ran.
            If check_internet_connection() = False Then
                MsgBox("Please Connect To Internet First", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' connection_online sets up conn for the online database before the two commands below
            ' use it.
            connection_online()

            cmd = New MySqlCommand("delete from star_updater where software=@software", conn)
            cmd.Parameters.AddWithValue("software", "Star Sheller")
            cmd.ExecuteNonQuery()


            cmd = New MySqlCommand("insert into star_updater (software, date1) values (@software, @date1)", conn)
            cmd.Parameters.AddWithValue("software", "Star Sheller")
            cmd.Parameters.AddWithValue("date1", Convert.ToDateTime(d1))

            cmd.ExecuteNonQuery()
            MsgBox("Update On Web Successfull", MsgBoxStyle.Information)
        Catch ex As Exception
            conn.Close()
        End Try
        ' Runs after both success and a caught failure, so later commands on this form use the
        ' connection that connection() sets up.
        connection()
    End Sub
    Dim d As String
    ''' <summary>
    ''' Replaced by a fresh command in Load, Button1_Click and UPDATEONWEB, so no parameters carry
    ''' over between them.
    ''' </summary>
    Private cmd As New MySqlCommand
    Private ds As New DataSet
    Private adp As New MySqlDataAdapter
    Private reader As MySqlDataReader
    Private expression As New Regex("\S+@\S+\.\S+")
    Private a As Integer
    Private Age As String
    Private btn_status As String
    Public id As Integer
    ''' <summary>
    ''' Key-sequence buffer read by system_setup_KeyDown; Load resets it to an empty string before
    ''' any keys arrive.
    ''' </summary>
    Private S1 As String
    Public Sub New()

        InitializeComponent()
        ' Called after InitializeComponent, so the form's controls already exist when the theme is
        ' applied.
        set_theme_in_forms(Me)
    End Sub


    Private Sub system_setup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        S1 = ""
        ' Turns off the WinForms check that raises an exception when a control is touched from a
        ' thread other than the one that created it.
        CheckForIllegalCrossThreadCalls = False


        ' Only the first row is read; Button1_Click keeps the table to a single row by deleting
        ' before it inserts. If no row exists, every control keeps its designer default.
        cmd = New MySqlCommand("select * from system_setup", conn)

        reader = cmd.ExecuteReader()


        If reader.Read() = True Then
            ' Val turns non-numeric text into 0 and keeps leading digits, so "12abc" shows 12. The
            ' cl and sl values also fill txt_cl and txt_sl further down, but saving reads cl and
            ' sl back only from the *_leave boxes.
            txt_cl_leave.Text = Val(reader("cl").ToString)
            txt_sl_leave.Text = Val(reader("sl").ToString)
            txt_el_leave.Text = Val(reader("el").ToString)

            ' Only the exact text "Yes" checks a box; "No", other casing, an empty string or a
            ' DBNull value all leave it unchecked.
            If reader("tds").ToString = "Yes" Then
                chk_tds.Checked = True
            Else
                chk_tds.Checked = False
            End If
            If reader("allow").ToString = "Yes" Then
                chk_all.Checked = True
            Else
                chk_all.Checked = False
            End If
            If reader("tss").ToString = "Yes" Then
                chk_tss.Checked = True
            Else
                chk_tss.Checked = False
            End If
            If reader("arrear").ToString = "Yes" Then
                chk_arrear.Checked = True
            Else
                chk_arrear.Checked = False
            End If
            If reader("da").ToString = "Yes" Then
                chk_da.Checked = True
            Else
                chk_da.Checked = False
            End If
            If reader("ovt").ToString = "Yes" Then
                chk_ovt.Checked = True
            Else
                chk_ovt.Checked = False
            End If

            If reader("exp").ToString = "Yes" Then
                chk_exp.Checked = True
            Else
                chk_exp.Checked = False
            End If

            If reader("tss_bal").ToString = "Yes" Then
                chk_tss_bal.Checked = True
            Else
                chk_tss_bal.Checked = False
            End If
            If reader("ctc").ToString = "Yes" Then
                chk_ctc.Checked = True
            Else
                chk_ctc.Checked = False
            End If

            If reader("auto_hra").ToString = "Yes" Then
                chk_hra.Checked = True
            Else
                chk_hra.Checked = False
            End If
            If reader("basic").ToString = "Yes" Then
                chk_basic_day.Checked = True
            Else
                chk_basic_day.Checked = False
            End If
            'esi_on_basic 
            If reader("esi_on_basic").ToString = "Yes" Then
                chk_esi.Checked = True
            Else
                chk_esi.Checked = False
            End If

            If reader("sgrd").ToString = "Yes" Then
                chk_sgrd.Checked = True
            Else
                chk_sgrd.Checked = False
            End If
            If reader("esi_cut").ToString = "Yes" Then
                chk_esi_cut.Checked = True
            Else
                chk_esi_cut.Checked = False
            End If
            If reader("biometric").ToString = "Yes" Then
                chk_bio.Checked = True
            Else
                chk_bio.Checked = False
            End If
            If reader("bouns").ToString = "Yes" Then
                chk_bouns.Checked = True
            Else
                chk_bouns.Checked = False
            End If
            If reader("lic").ToString = "Yes" Then
                chk_lic.Checked = True
            Else
                chk_lic.Checked = False
            End If
            If reader("basic_excel").ToString = "Yes" Then
                chk_basic_pay_excel.Checked = True
            Else
                chk_basic_pay_excel.Checked = False
            End If
            If reader("epf_10_per").ToString = "Yes" Then
                chk_epf_10_per.Checked = True
            Else
                chk_epf_10_per.Checked = False
            End If
            If reader("ot_esi").ToString = "Yes" Then
                chk_ot_esi.Checked = True
            Else
                chk_ot_esi.Checked = False
            End If
            If reader("day_wise_option").ToString = "Yes" Then
                chk_day_wise_option.Checked = True
            Else
                chk_day_wise_option.Checked = False
            End If


            ' Colours are stored as "R,G,B", the format get_argb writes; "255,128,0" gives
            ' FromArgb(255,128,0). A value with fewer than three parts throws IndexOutOfRange, and
            ' a part above 255 makes FromArgb throw. Nothing here catches either exception.
            Dim clr_val1() As String = reader("clr1").ToString.Split(",")
            clr1.BackColor = Color.FromArgb(CInt(Val(clr_val1(0))), CInt(Val(clr_val1(1))), CInt(Val(clr_val1(2))))
            Dim s2() As String = reader("clr2").ToString.Split(",")
            clr2.BackColor = Color.FromArgb(CInt(Val(s2(0))), CInt(Val(s2(1))), CInt(Val(s2(2))))

            TextBox1.Text = Val(reader("lwi").ToString)
            txt_cl.Text = Val(reader("cl").ToString)
            txt_sl.Text = Val(reader("sl").ToString)
            txt_fl.Text = Val(reader("fl").ToString)
            txt_pay_slip.Text = Val(reader("pay_slip").ToString)

        End If
        ' The reader is closed before any other command runs on conn, since MySqlConnection allows
        ' only one open reader at a time.
        reader.Close()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The delete and the insert share this transaction, so a failure anywhere before Commit
        ' rolls back and the old row stays in place.
        Dim tr As MySqlTransaction = conn.BeginTransaction()
        Try
        cmd = New MySqlCommand("Delete from system_setup", conn, tr)
        cmd.ExecuteNonQuery()
        ' Each "@name" here needs exactly one matching AddWithValue below. The order of the
        ' AddWithValue calls doesn't matter, because parameters bind by name.
        cmd = New MySqlCommand("insert into system_setup (tds, clr1, clr2, lwi, allow, tss, cl, sl, fl, arrear, da, ovt, exp, tss_bal,ctc,pay_slip,auto_hra,basic,esi_on_basic,sgrd,esi_cut,el,biometric,bouns,lic,basic_excel,epf_10_per,ot_esi,day_wise_option) values(@tds, @clr1, @clr2, @lwi, @allow, @tss, @cl, @sl, @fl, @arrear, @da, @ovt, @exp, @tss_bal,@ctc,@pay_slip,@auto_hra,@basic,@esi_on_basic,@sgrd,@esi_cut,@el,@biometric,@bouns,@lic,@basic_excel,@epf_10_per,@ot_esi,@day_wise_option)", conn, tr)
        If chk_tds.Checked = True Then
            cmd.Parameters.AddWithValue("@tds", "Yes")
        Else
            cmd.Parameters.AddWithValue("@tds", "No")
        End If

        If chk_all.Checked = True Then
            cmd.Parameters.AddWithValue("@allow", "Yes")
        Else
            cmd.Parameters.AddWithValue("@allow", "No")
        End If

        If chk_tss.Checked = True Then
            cmd.Parameters.AddWithValue("@tss", "Yes")
        Else
            cmd.Parameters.AddWithValue("@tss", "No")
        End If
        If chk_arrear.Checked = True Then
            cmd.Parameters.AddWithValue("@arrear", "Yes")
        Else
            cmd.Parameters.AddWithValue("@arrear", "No")
        End If
        If chk_da.Checked = True Then
            cmd.Parameters.AddWithValue("@da", "Yes")
        Else
            cmd.Parameters.AddWithValue("@da", "No")
        End If
        If chk_ovt.Checked = True Then
            cmd.Parameters.AddWithValue("@ovt", "Yes")
        Else
            cmd.Parameters.AddWithValue("@ovt", "No")
        End If
        If chk_exp.Checked = True Then
            cmd.Parameters.AddWithValue("@exp", "Yes")
        Else
            cmd.Parameters.AddWithValue("@exp", "No")
        End If
        If chk_ctc.Checked = True Then
            cmd.Parameters.AddWithValue("@ctc", "Yes")
        Else
            cmd.Parameters.AddWithValue("@ctc", "No")
        End If
        If chk_hra.Checked = True Then
            cmd.Parameters.AddWithValue("@auto_hra", "Yes")
        Else
            cmd.Parameters.AddWithValue("@auto_hra", "No")
        End If
        If chk_basic_day.Checked = True Then
            cmd.Parameters.AddWithValue("@basic", "Yes")
        Else
            cmd.Parameters.AddWithValue("@basic", "No")
        End If
        If chk_esi.Checked = True Then
            cmd.Parameters.AddWithValue("@esi_on_basic", "Yes")
        Else
            cmd.Parameters.AddWithValue("@esi_on_basic", "No")
        End If

        ' Alpha is dropped when the colour is saved, so a colour reloads fully opaque.
        cmd.Parameters.AddWithValue("@clr1", get_argb(clr1))
        cmd.Parameters.AddWithValue("@clr2", get_argb(clr2))

        ' Val stores 0 for empty or non-numeric text instead of failing the insert.
        cmd.Parameters.AddWithValue("@lwi", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@pay_slip", Val(txt_pay_slip.Text))

        cmd.Parameters.AddWithValue("@cl", Val(txt_cl_leave.Text))
        cmd.Parameters.AddWithValue("@sl", Val(txt_sl_leave.Text))
        cmd.Parameters.AddWithValue("@el", Val(txt_el_leave.Text))
        cmd.Parameters.AddWithValue("@fl", Val(txt_fl.Text))

        If chk_tss_bal.Checked = True Then
            cmd.Parameters.AddWithValue("@tss_bal", "Yes")
        Else
            cmd.Parameters.AddWithValue("@tss_bal", "No")
        End If
        If chk_sgrd.Checked = True Then
            cmd.Parameters.AddWithValue("@sgrd", "Yes")
        Else
            cmd.Parameters.AddWithValue("@sgrd", "No")
        End If

        If chk_esi_cut.Checked = True Then
            cmd.Parameters.AddWithValue("@esi_cut", "Yes")
        Else
            cmd.Parameters.AddWithValue("@esi_cut", "No")
        End If

        If chk_bio.Checked = True Then
            cmd.Parameters.AddWithValue("@biometric", "Yes")
        Else
            cmd.Parameters.AddWithValue("@biometric", "No")
        End If
        If chk_bouns.Checked = True Then
            cmd.Parameters.AddWithValue("@bouns", "Yes")
        Else
            cmd.Parameters.AddWithValue("@bouns", "No")
        End If
        If chk_lic.Checked = True Then
            cmd.Parameters.AddWithValue("@lic", "Yes")
        Else
            cmd.Parameters.AddWithValue("@lic", "No")
        End If

        If chk_basic_pay_excel.Checked = True Then
            cmd.Parameters.AddWithValue("@basic_excel", "Yes")
        Else
            cmd.Parameters.AddWithValue("@basic_excel", "No")
        End If
        If chk_epf_10_per.Checked = True Then
            cmd.Parameters.AddWithValue("@epf_10_per", "Yes")
        Else
            cmd.Parameters.AddWithValue("@epf_10_per", "No")
        End If
        If chk_ot_esi.Checked = True Then
            cmd.Parameters.AddWithValue("@ot_esi", "Yes")
        Else
            cmd.Parameters.AddWithValue("@ot_esi", "No")
        End If
        If chk_day_wise_option.Checked = True Then
            cmd.Parameters.AddWithValue("@day_wise_option", "Yes")
        Else
            cmd.Parameters.AddWithValue("@day_wise_option", "No")
        End If
        cmd.ExecuteNonQuery()
        tr.Commit()
        Catch ex As Exception
            ' Rollback is attempted only while the connection is still open. The early Exit Sub
            ' also keeps the "Setting Saved" message from appearing.
            If conn.State = ConnectionState.Open Then tr.Rollback()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        MsgBox("Setting Saved", MsgBoxStyle.Information)

    End Sub
    ''' <summary>
    ''' Builds "R,G,B" from the picture box's back colour; orange (255,165,0) gives "255,165,0".
    ''' Load splits this same string back into a colour.
    ''' </summary>
    Public Function get_argb(ByVal clr33 As System.Windows.Forms.PictureBox) As String
        get_argb = (CStr(clr33.BackColor.R) + "," + CStr(clr33.BackColor.G) + "," + CStr(clr33.BackColor.B))
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub btn_pass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chk_v_no_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lbl_date1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_date1.Click

    End Sub

    ''' <summary>
    ''' One handler serves both swatches, with sender naming the clicked one. A new colour shows at
    ''' once but is stored only when Button1 saves.
    ''' </summary>
    Private Sub clr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clr1.Click, clr2.Click
        Dim p1 As PictureBox = sender
        Dim dlg As New ColorDialog
        ' Cancel leaves the existing colour untouched; any other dialog result applies the chosen
        ' colour.
        If Not dlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            p1.BackColor = dlg.Color
        End If
    End Sub

    Private Sub chk_da_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_da.CheckedChanged

    End Sub

    ''' <summary>
    ''' The same num key filter is used for the cl, sl and el leave boxes, and their text is later
    ''' read with Val when saving.
    ''' </summary>
    Private Sub txt_el_leave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_el_leave.KeyPress
        num(e)
    End Sub

    Private Sub txt_el_leave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_el_leave.TextChanged

    End Sub

    Private Sub txt_cl_leave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_cl_leave.KeyPress
        num(e)
    End Sub

    Private Sub txt_cl_leave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_cl_leave.TextChanged

    End Sub

    Private Sub txt_sl_leave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sl_leave.KeyPress
        num(e)
    End Sub

    Private Sub txt_sl_leave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sl_leave.TextChanged

    End Sub
End Class
