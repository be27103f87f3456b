<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class student_atten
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
        Me.lbl_head = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtg_day = New System.Windows.Forms.DataGridView()
        Me.col_day = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_week = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_atten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        CType(Me.dtg_day, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_head
        '
        Me.lbl_head.AutoSize = True
        Me.lbl_head.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_head.ForeColor = System.Drawing.Color.Navy
        Me.lbl_head.Location = New System.Drawing.Point(12, 9)
        Me.lbl_head.Name = "lbl_head"
        Me.lbl_head.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "P, A, CL, EL, SL, FL, LWI, OFF"
        '
        'dtg_day
        '
        Me.dtg_day.AllowUserToAddRows = False
        Me.dtg_day.AllowUserToDeleteRows = False
        Me.dtg_day.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_day.BackgroundColor = System.Drawing.Color.White
        Me.dtg_day.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg_day.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_day, Me.col_week, Me.col_atten})
        Me.dtg_day.Location = New System.Drawing.Point(12, 58)
        Me.dtg_day.MultiSelect = False
        Me.dtg_day.Name = "dtg_day"
        Me.dtg_day.RowHeadersVisible = False
        Me.dtg_day.Size = New System.Drawing.Size(330, 420)
        Me.dtg_day.TabIndex = 0
        '
        'col_day
        '
        Me.col_day.HeaderText = "Day"
        Me.col_day.Name = "col_day"
        Me.col_day.ReadOnly = True
        '
        'col_week
        '
        Me.col_week.HeaderText = "Week Day"
        Me.col_week.Name = "col_week"
        Me.col_week.ReadOnly = True
        '
        'col_atten
        '
        Me.col_atten.HeaderText = "Attendance"
        Me.col_atten.Name = "col_atten"
        '
        'btn_save
        '
        Me.btn_save.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.btn_save.Location = New System.Drawing.Point(126, 488)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(105, 32)
        Me.btn_save.TabIndex = 1
        Me.btn_save.Text = "&Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_exit
        '
        Me.btn_exit.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.btn_exit.Location = New System.Drawing.Point(237, 488)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(105, 32)
        Me.btn_exit.TabIndex = 2
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.UseVisualStyleBackColor = True
        '
        'student_atten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(356, 532)
        Me.Controls.Add(Me.btn_exit)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.dtg_day)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_head)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "student_atten"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Day Wise Attendance"
        CType(Me.dtg_day, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_head As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtg_day As System.Windows.Forms.DataGridView
    Friend WithEvents col_day As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_week As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_atten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_exit As System.Windows.Forms.Button
End Class
