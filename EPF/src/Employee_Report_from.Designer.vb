<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Employee_Report_from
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_head = New System.Windows.Forms.Label
        Me.lbl_from = New System.Windows.Forms.Label
        Me.lbl_to = New System.Windows.Forms.Label
        Me.txt_from = New System.Windows.Forms.MaskedTextBox
        Me.txt_to = New System.Windows.Forms.MaskedTextBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 161)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(378, 46)
        Me.Panel1.TabIndex = 2
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Button3.Location = New System.Drawing.Point(93, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(113, 37)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Show &Report"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Button1.Location = New System.Drawing.Point(220, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(63, 37)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "E&xit"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbl_head)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(378, 46)
        Me.Panel2.TabIndex = 16
        '
        'lbl_head
        '
        Me.lbl_head.AutoSize = True
        Me.lbl_head.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_head.ForeColor = System.Drawing.Color.White
        Me.lbl_head.Location = New System.Drawing.Point(11, 8)
        Me.lbl_head.Name = "lbl_head"
        Me.lbl_head.Size = New System.Drawing.Size(68, 23)
        Me.lbl_head.TabIndex = 17
        Me.lbl_head.Text = "Label1"
        '
        'lbl_from
        '
        Me.lbl_from.AutoSize = True
        Me.lbl_from.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_from.Location = New System.Drawing.Point(74, 73)
        Me.lbl_from.Name = "lbl_from"
        Me.lbl_from.Size = New System.Drawing.Size(35, 15)
        Me.lbl_from.TabIndex = 54
        Me.lbl_from.Text = "From"
        '
        'lbl_to
        '
        Me.lbl_to.AutoSize = True
        Me.lbl_to.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_to.Location = New System.Drawing.Point(74, 107)
        Me.lbl_to.Name = "lbl_to"
        Me.lbl_to.Size = New System.Drawing.Size(19, 15)
        Me.lbl_to.TabIndex = 53
        Me.lbl_to.Text = "To"
        '
        'txt_from
        '
        Me.txt_from.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_from.Location = New System.Drawing.Point(160, 70)
        Me.txt_from.Mask = "00/00/0000"
        Me.txt_from.Name = "txt_from"
        Me.txt_from.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_from.Size = New System.Drawing.Size(102, 23)
        Me.txt_from.TabIndex = 0
        Me.txt_from.ValidatingType = GetType(Date)
        '
        'txt_to
        '
        Me.txt_to.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_to.Location = New System.Drawing.Point(160, 104)
        Me.txt_to.Mask = "00/00/0000"
        Me.txt_to.Name = "txt_to"
        Me.txt_to.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_to.Size = New System.Drawing.Size(102, 23)
        Me.txt_to.TabIndex = 1
        Me.txt_to.ValidatingType = GetType(Date)
        '
        'Employee_Report_from
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(378, 207)
        Me.Controls.Add(Me.txt_to)
        Me.Controls.Add(Me.txt_from)
        Me.Controls.Add(Me.lbl_to)
        Me.Controls.Add(Me.lbl_from)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Employee_Report_from"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee_Report_from"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_head As System.Windows.Forms.Label
    Friend WithEvents lbl_from As System.Windows.Forms.Label
    Friend WithEvents lbl_to As System.Windows.Forms.Label
    Friend WithEvents txt_from As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_to As System.Windows.Forms.MaskedTextBox
End Class
