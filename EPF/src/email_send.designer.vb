<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class email_send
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.btn_send = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_from = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_pass = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txt_subject = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_body = New System.Windows.Forms.TextBox()
        Me.dtg_cash = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.txt_cc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_rem_all = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lst_att = New System.Windows.Forms.ListBox()
        Me.btn_rem = New System.Windows.Forms.Button()
        Me.btn_brws = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dtg_cash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(374, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Send Mail"
        '
        'btn_exit
        '
        Me.btn_exit.BackColor = System.Drawing.SystemColors.Control
        Me.btn_exit.Location = New System.Drawing.Point(791, 428)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(82, 29)
        Me.btn_exit.TabIndex = 8
        Me.btn_exit.Text = "Exit"
        Me.btn_exit.UseVisualStyleBackColor = False
        '
        'btn_send
        '
        Me.btn_send.BackColor = System.Drawing.SystemColors.Control
        Me.btn_send.Location = New System.Drawing.Point(705, 428)
        Me.btn_send.Name = "btn_send"
        Me.btn_send.Size = New System.Drawing.Size(82, 29)
        Me.btn_send.TabIndex = 7
        Me.btn_send.Text = "SEND"
        Me.btn_send.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(600, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 18)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "From"
        '
        'txt_from
        '
        Me.txt_from.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_from.Location = New System.Drawing.Point(705, 46)
        Me.txt_from.Name = "txt_from"
        Me.txt_from.Size = New System.Drawing.Size(289, 26)
        Me.txt_from.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(599, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 18)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Password"
        '
        'txt_pass
        '
        Me.txt_pass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pass.Location = New System.Drawing.Point(705, 77)
        Me.txt_pass.Name = "txt_pass"
        Me.txt_pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(88)
        Me.txt_pass.Size = New System.Drawing.Size(289, 26)
        Me.txt_pass.TabIndex = 3
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(705, 109)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(158, 22)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "Remember Password"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txt_subject
        '
        Me.txt_subject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subject.Location = New System.Drawing.Point(705, 167)
        Me.txt_subject.Name = "txt_subject"
        Me.txt_subject.Size = New System.Drawing.Size(289, 26)
        Me.txt_subject.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(600, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 18)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Subject"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(600, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 18)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Body"
        '
        'txt_body
        '
        Me.txt_body.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_body.Location = New System.Drawing.Point(705, 199)
        Me.txt_body.Multiline = True
        Me.txt_body.Name = "txt_body"
        Me.txt_body.Size = New System.Drawing.Size(289, 122)
        Me.txt_body.TabIndex = 6
        '
        'dtg_cash
        '
        Me.dtg_cash.AllowUserToAddRows = False
        Me.dtg_cash.AllowUserToDeleteRows = False
        Me.dtg_cash.AllowUserToResizeRows = False
        Me.dtg_cash.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dtg_cash.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_cash.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dtg_cash.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg_cash.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column4, Me.Column3, Me.Column2, Me.Column5, Me.Column6})
        Me.dtg_cash.Location = New System.Drawing.Point(0, 46)
        Me.dtg_cash.Name = "dtg_cash"
        Me.dtg_cash.RowHeadersVisible = False
        Me.dtg_cash.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.dtg_cash.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.dtg_cash.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dtg_cash.Size = New System.Drawing.Size(583, 472)
        Me.dtg_cash.TabIndex = 9
        Me.dtg_cash.TabStop = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "id"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Select"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Code"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Name"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Email-ID"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "File Path"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(81, 25)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(83, 18)
        Me.LinkLabel2.TabIndex = 11
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "UnSelect All"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 25)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(66, 18)
        Me.LinkLabel1.TabIndex = 10
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Select All"
        '
        'txt_cc
        '
        Me.txt_cc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cc.Location = New System.Drawing.Point(705, 135)
        Me.txt_cc.Name = "txt_cc"
        Me.txt_cc.Size = New System.Drawing.Size(289, 26)
        Me.txt_cc.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(600, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 18)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "CC"
        '
        'btn_rem_all
        '
        Me.btn_rem_all.BackColor = System.Drawing.SystemColors.Control
        Me.btn_rem_all.Location = New System.Drawing.Point(905, 385)
        Me.btn_rem_all.Name = "btn_rem_all"
        Me.btn_rem_all.Size = New System.Drawing.Size(90, 28)
        Me.btn_rem_all.TabIndex = 37
        Me.btn_rem_all.Text = "Remove All"
        Me.btn_rem_all.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(599, 328)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 18)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Attachment(s)"
        '
        'lst_att
        '
        Me.lst_att.FormattingEnabled = True
        Me.lst_att.ItemHeight = 18
        Me.lst_att.Location = New System.Drawing.Point(705, 328)
        Me.lst_att.Name = "lst_att"
        Me.lst_att.Size = New System.Drawing.Size(195, 94)
        Me.lst_att.TabIndex = 35
        Me.lst_att.TabStop = False
        '
        'btn_rem
        '
        Me.btn_rem.BackColor = System.Drawing.SystemColors.Control
        Me.btn_rem.Location = New System.Drawing.Point(905, 356)
        Me.btn_rem.Name = "btn_rem"
        Me.btn_rem.Size = New System.Drawing.Size(90, 28)
        Me.btn_rem.TabIndex = 36
        Me.btn_rem.Text = "Remove"
        Me.btn_rem.UseVisualStyleBackColor = False
        '
        'btn_brws
        '
        Me.btn_brws.BackColor = System.Drawing.SystemColors.Control
        Me.btn_brws.Location = New System.Drawing.Point(905, 327)
        Me.btn_brws.Name = "btn_brws"
        Me.btn_brws.Size = New System.Drawing.Size(90, 28)
        Me.btn_brws.TabIndex = 34
        Me.btn_brws.Text = "Browse"
        Me.btn_brws.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'email_send
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.MintCream
        Me.ClientSize = New System.Drawing.Size(1008, 518)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_rem_all)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lst_att)
        Me.Controls.Add(Me.btn_rem)
        Me.Controls.Add(Me.btn_brws)
        Me.Controls.Add(Me.txt_cc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.dtg_cash)
        Me.Controls.Add(Me.txt_body)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_subject)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.txt_pass)
        Me.Controls.Add(Me.txt_from)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_exit)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_send)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "email_send"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Send Mail"
        CType(Me.dtg_cash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents btn_exit As System.Windows.Forms.Button
    Private WithEvents btn_send As System.Windows.Forms.Button
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_from As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_pass As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_subject As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_body As System.Windows.Forms.TextBox
    Friend WithEvents dtg_cash As System.Windows.Forms.DataGridView
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txt_cc As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents btn_rem_all As System.Windows.Forms.Button
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents lst_att As System.Windows.Forms.ListBox
    Private WithEvents btn_rem As System.Windows.Forms.Button
    Private WithEvents btn_brws As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
