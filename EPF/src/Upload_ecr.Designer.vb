<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Upload_ecr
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Upload_ecr))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_logout = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.btn_show = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.btn_browse = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.nud_year = New System.Windows.Forms.NumericUpDown()
        Me.cmb_from_month = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.pbar = New System.Windows.Forms.ProgressBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_pre_pass = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.pnl_pass = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New AxSHDocVw.AxWebBrowser()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout
        CType(Me.nud_year,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel2.SuspendLayout
        Me.pnl_pass.SuspendLayout
        CType(Me.WebBrowser1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btn_logout)
        Me.Panel1.Controls.Add(Me.btn_exit)
        Me.Panel1.Controls.Add(Me.btn_show)
        Me.Panel1.Location = New System.Drawing.Point(1, 199)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(510, 47)
        Me.Panel1.TabIndex = 8
        '
        'btn_logout
        '
        Me.btn_logout.BackColor = System.Drawing.Color.White
        Me.btn_logout.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_logout.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_logout.Location = New System.Drawing.Point(319, 6)
        Me.btn_logout.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_logout.Name = "btn_logout"
        Me.btn_logout.Size = New System.Drawing.Size(91, 35)
        Me.btn_logout.TabIndex = 11
        Me.btn_logout.Text = "Logout"
        Me.btn_logout.UseVisualStyleBackColor = false
        Me.btn_logout.Visible = false
        '
        'btn_exit
        '
        Me.btn_exit.BackColor = System.Drawing.Color.White
        Me.btn_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_exit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_exit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_exit.Location = New System.Drawing.Point(240, 6)
        Me.btn_exit.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(73, 35)
        Me.btn_exit.TabIndex = 10
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.UseVisualStyleBackColor = false
        '
        'btn_show
        '
        Me.btn_show.BackColor = System.Drawing.Color.White
        Me.btn_show.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_show.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_show.Location = New System.Drawing.Point(142, 5)
        Me.btn_show.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_show.Name = "btn_show"
        Me.btn_show.Size = New System.Drawing.Size(91, 35)
        Me.btn_show.TabIndex = 9
        Me.btn_show.Text = "Login"
        Me.btn_show.UseVisualStyleBackColor = false
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(188, 41)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(178, 23)
        Me.TextBox1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(105, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 15)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "User Name"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(187, 66)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(178, 23)
        Me.TextBox2.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(112, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Password"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = true
        Me.CheckBox1.Location = New System.Drawing.Point(223, 90)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(140, 19)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Remember Password"
        Me.CheckBox1.UseVisualStyleBackColor = true
        '
        'btn_browse
        '
        Me.btn_browse.BackColor = System.Drawing.Color.White
        Me.btn_browse.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.btn_browse.Location = New System.Drawing.Point(272, 55)
        Me.btn_browse.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_browse.Name = "btn_browse"
        Me.btn_browse.Size = New System.Drawing.Size(32, 24)
        Me.btn_browse.TabIndex = 7
        Me.btn_browse.Text = "...."
        Me.btn_browse.UseVisualStyleBackColor = false
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(31, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 15)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Browse"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.TextBox3.Location = New System.Drawing.Point(91, 57)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = true
        Me.TextBox3.Size = New System.Drawing.Size(178, 23)
        Me.TextBox3.TabIndex = 36
        Me.TextBox3.TabStop = false
        '
        'nud_year
        '
        Me.nud_year.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.nud_year.Location = New System.Drawing.Point(92, 31)
        Me.nud_year.Maximum = New Decimal(New Integer() {500000, 0, 0, 0})
        Me.nud_year.Name = "nud_year"
        Me.nud_year.Size = New System.Drawing.Size(90, 23)
        Me.nud_year.TabIndex = 6
        Me.nud_year.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_from_month
        '
        Me.cmb_from_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_from_month.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.cmb_from_month.FormattingEnabled = true
        Me.cmb_from_month.Items.AddRange(New Object() {"--Select Any--", "January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmb_from_month.Location = New System.Drawing.Point(92, 3)
        Me.cmb_from_month.Name = "cmb_from_month"
        Me.cmb_from_month.Size = New System.Drawing.Size(91, 23)
        Me.cmb_from_month.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(46, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 15)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Year"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(38, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 15)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Month"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(188, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 17)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Month"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.nud_year)
        Me.Panel2.Controls.Add(Me.cmb_from_month)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.Controls.Add(Me.btn_browse)
        Me.Panel2.Location = New System.Drawing.Point(95, 110)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(389, 86)
        Me.Panel2.TabIndex = 4
        Me.Panel2.Visible = false
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(150, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 15)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Url"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = true
        Me.CheckBox2.Location = New System.Drawing.Point(370, 68)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(112, 19)
        Me.CheckBox2.TabIndex = 45
        Me.CheckBox2.Text = "Show Password"
        Me.CheckBox2.UseVisualStyleBackColor = true
        '
        'pbar
        '
        Me.pbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbar.Location = New System.Drawing.Point(0, 0)
        Me.pbar.Name = "pbar"
        Me.pbar.Size = New System.Drawing.Size(496, 10)
        Me.pbar.TabIndex = 48
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(146, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 15)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Name"
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_name.Location = New System.Drawing.Point(214, 44)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.ReadOnly = true
        Me.txt_name.Size = New System.Drawing.Size(152, 23)
        Me.txt_name.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(146, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 15)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Password"
        '
        'txt_pre_pass
        '
        Me.txt_pre_pass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pre_pass.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_pre_pass.Location = New System.Drawing.Point(214, 83)
        Me.txt_pre_pass.Name = "txt_pre_pass"
        Me.txt_pre_pass.Size = New System.Drawing.Size(152, 23)
        Me.txt_pre_pass.TabIndex = 9
        Me.txt_pre_pass.UseSystemPasswordChar = true
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(210, 134)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 32)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Confirm"
        Me.Button1.UseVisualStyleBackColor = true
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(294, 134)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 32)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Back"
        Me.Button2.UseVisualStyleBackColor = true
        '
        'pnl_pass
        '
        Me.pnl_pass.Controls.Add(Me.Button2)
        Me.pnl_pass.Controls.Add(Me.Button1)
        Me.pnl_pass.Controls.Add(Me.txt_pre_pass)
        Me.pnl_pass.Controls.Add(Me.Label8)
        Me.pnl_pass.Controls.Add(Me.txt_name)
        Me.pnl_pass.Controls.Add(Me.Label9)
        Me.pnl_pass.Location = New System.Drawing.Point(0, 0)
        Me.pnl_pass.Name = "pnl_pass"
        Me.pnl_pass.Size = New System.Drawing.Size(50, 64)
        Me.pnl_pass.TabIndex = 47
        Me.pnl_pass.Visible = false
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Enabled = true
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 247)
        Me.WebBrowser1.OcxState = CType(resources.GetObject("WebBrowser1.OcxState"),System.Windows.Forms.AxHost.State)
        Me.WebBrowser1.Size = New System.Drawing.Size(511, 247)
        Me.WebBrowser1.TabIndex = 49
        '
        'Timer1
        '
        Me.Timer1.Interval = 1300
        '
        'Upload_ecr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(496, 298)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.pbar)
        Me.Controls.Add(Me.pnl_pass)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Upload_ecr"
        Me.ShowIcon = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upload ECR File"
        Me.Panel1.ResumeLayout(false)
        CType(Me.nud_year,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.pnl_pass.ResumeLayout(false)
        Me.pnl_pass.PerformLayout
        CType(Me.WebBrowser1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents btn_show As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_browse As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents nud_year As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmb_from_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn_logout As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents pbar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_pre_pass As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents pnl_pass As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
