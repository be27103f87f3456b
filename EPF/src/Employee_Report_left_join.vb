''' <summary>
''' Collects a report type and, for some types, a from/to year range, then opens selection_report as
''' a modal dialog. The combo box drives whether the date panel is shown, through visible_st on load
''' and on every selection change. Escape closes the form and Enter moves focus to the next control.
''' </summary>
Public Class Employee_Report_left_join
    Private Sub Employee_Report_left_join_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            Me.ProcessTabKey(True)
        End If
    End Sub
    Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
        set_theme_in_forms(pnl_dt)
    End Sub
    Private Sub Employee_Report_left_join_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmb_type.SelectedIndex = 0
        ' Called directly so the panel state is set even if assigning index 0 raises no change
        ' event.
        visible_st()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Only types 1 and 2 need a valid year range; the other types skip this check.
        If cmb_type.SelectedIndex = 1 Or cmb_type.SelectedIndex = 2 Then
            If Not get_year_valid(txt_from) Then
                MsgBox("Invalid From Date", MsgBoxStyle.Critical)
                txt_from.Focus()
                Exit Sub
            ElseIf Not get_year_valid(txt_to) Then
                MsgBox("Invalid To Date", MsgBoxStyle.Critical)
                txt_to.Focus()
                Exit Sub
            End If
        End If
        ' Disposing a visible instance makes My.Forms build a fresh form for ShowDialog.
        If My.Forms.selection_report.Visible Then My.Forms.selection_report.Dispose()
        My.Forms.selection_report.ShowDialog()
    End Sub
    Public Sub visible_st()
        ' For example, index 1 shows the date panel, while "All" or index 3 hides it.
        If cmb_type.Text = "All" Or (cmb_type.SelectedIndex = 3) Then
            pnl_dt.Visible = False
        Else
            pnl_dt.Visible = True
        End If
    End Sub

    Private Sub cmb_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_type.SelectedIndexChanged
        visible_st()
    End Sub

End Class
