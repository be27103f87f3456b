<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class connect_database
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Server = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_user = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_pass = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_online_id = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_mysql_path = New System.Windows.Forms.TextBox()
        Me.btn_connect = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Server"
        '
        'txt_Server
        '
        Me.txt_Server.Location = New System.Drawing.Point(130, 15)
        Me.txt_Server.Name = "txt_Server"
        Me.txt_Server.Size = New System.Drawing.Size(200, 23)
        Me.txt_Server.TabIndex = 0
        Me.txt_Server.Text = "127.0.0.1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "User"
        '
        'txt_user
        '
        Me.txt_user.Location = New System.Drawing.Point(130, 47)
        Me.txt_user.Name = "txt_user"
        Me.txt_user.Size = New System.Drawing.Size(200, 23)
        Me.txt_user.TabIndex = 1
        Me.txt_user.Text = "root"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Password"
        '
        'txt_pass
        '
        Me.txt_pass.Location = New System.Drawing.Point(130, 79)
        Me.txt_pass.Name = "txt_pass"
        Me.txt_pass.Size = New System.Drawing.Size(200, 23)
        Me.txt_pass.TabIndex = 2
        Me.txt_pass.UseSystemPasswordChar = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Online ID"
        '
        'txt_online_id
        '
        Me.txt_online_id.Location = New System.Drawing.Point(130, 111)
        Me.txt_online_id.Name = "txt_online_id"
        Me.txt_online_id.Size = New System.Drawing.Size(200, 23)
        Me.txt_online_id.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "MySQL Path"
        '
        'txt_mysql_path
        '
        Me.txt_mysql_path.Location = New System.Drawing.Point(130, 143)
        Me.txt_mysql_path.Name = "txt_mysql_path"
        Me.txt_mysql_path.Size = New System.Drawing.Size(200, 23)
        Me.txt_mysql_path.TabIndex = 4
        '
        'btn_connect
        '
        Me.btn_connect.Location = New System.Drawing.Point(130, 180)
        Me.btn_connect.Name = "btn_connect"
        Me.btn_connect.Size = New System.Drawing.Size(95, 30)
        Me.btn_connect.TabIndex = 5
        Me.btn_connect.Text = "&Connect"
        Me.btn_connect.UseVisualStyleBackColor = True
        '
        'btn_exit
        '
        Me.btn_exit.Location = New System.Drawing.Point(235, 180)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(95, 30)
        Me.btn_exit.TabIndex = 6
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.UseVisualStyleBackColor = True
        '
        'connect_database
        '
        Me.AcceptButton = Me.btn_connect
        Me.CancelButton = Me.btn_exit
        Me.ClientSize = New System.Drawing.Size(350, 225)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Server)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_user)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_pass)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_online_id)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_mysql_path)
        Me.Controls.Add(Me.btn_connect)
        Me.Controls.Add(Me.btn_exit)
        Me.Name = "connect_database"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connect To Database Server"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Server As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_user As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_pass As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_online_id As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_mysql_path As System.Windows.Forms.TextBox
    Friend WithEvents btn_connect As System.Windows.Forms.Button
    Friend WithEvents btn_exit As System.Windows.Forms.Button
End Class
