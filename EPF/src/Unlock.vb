''' <summary>
''' Unlock for the session in MDIParent1.txt_year. The code typed must match GenerateKey1 for this
''' machine's serial and the session; then unlock_with_year takes the payment and records the
''' licence, reading year, to_date, txt_name and cmb_ver from this form.
''' </summary>
Public Class Unlock
    ''' <summary>
    ''' The session being unlocked, and the last day (31 March) the licence then runs to.
    ''' </summary>
    Public year As String
    Public to_date As String

    Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub Unlock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowDriveInfo("C")
        year = Trim(MDIParent1.txt_year.Text)
        to_date = Format(DateSerial(Val(year.Split("-")(1)), 3, 31), "d")
        txt_serial.Text = HD_Serial
        txt_year.Text = year
        If Licensed_To <> "DEMO" Then
            txt_name.Text = Licensed_To
        End If
        cmb_ver.SelectedIndex = 0
    End Sub

    Private Sub Unlock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub btn_unlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_unlock.Click
        If Trim(txt_unlock_code.Text) <> GenerateKey1(HD_Serial, year) Then
            MsgBox("Invalid Unlock Key", MsgBoxStyle.Critical)
            txt_unlock_code.Focus()
        Else
            unlock_with_year.ShowDialog()
            ' unlock_with_year leaves conn on paylog; the company's connection comes back.
            connection()
        End If
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
End Class
