' A launcher form: on load it calls connection() and closes itself if that returns False;
' otherwise it preselects the first bank and bank type. The show button refuses when DEMO_Name is
' "DEMO", and otherwise hides this form and opens Upload_epf_e_pay inside MDIParent1. Escape,
' Alt+X or Button2 close the form.
Imports MySql.Data.MySqlClient
Public Class e_payment
    Dim cmd, cmd1 As New MySqlCommand
    Dim ds As New DataSet()
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim rich As New RichTextBox
    Dim m_result, r, j, l, fn, sexx, rel, date_of_birth As String
    Private Sub e_payment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Exit Sub after Close keeps the combo box lines from running on a form that is already
        ' closing.
        If Not connection() Then
            Me.Close()
            Exit Sub
        End If
        Me.cmb_bank.SelectedIndex = 0
        Me.cmb_b_type.SelectedIndex = 0

    End Sub
    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub
    Private Sub e_payment_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.X) Then
            Me.Close()
        End If
    End Sub
    Private Sub btn_show_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_show.Click
        system_set()
        ds = New DataSet()
        ds.Clear()
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Hiding rather than closing keeps this form's fields alive while the upload form is open.
        Me.Hide()
        Upload_epf_e_pay.MdiParent = MDIParent1
        Upload_epf_e_pay.Show()
    End Sub
    Private Sub btn_exit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
