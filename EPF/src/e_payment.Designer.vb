<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class e_payment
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(e_payment))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmb_bank = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label37 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chk_delete = New System.Windows.Forms.CheckBox
        Me.chk_update = New System.Windows.Forms.CheckBox
        Me.chk_insert = New System.Windows.Forms.CheckBox
        Me.cmb_b_type = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.btn_show = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.btn_show)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 168)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 53)
        Me.Panel1.TabIndex = 22
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "exit.png")
        Me.ImageList1.Images.SetKeyName(1, "report.png")
        '
        'cmb_bank
        '
        Me.cmb_bank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_bank.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Items.AddRange(New Object() {"--Select Any--", "State Bank of India", "Axis Bank", "Central Bank of India", "HDFC Bank", "ICICI Bank", "IDFC Bank", "IndusInd Bank", "Central Bank of India", "Punjab & Sind Bank"})
        Me.cmb_bank.Location = New System.Drawing.Point(183, 71)
        Me.cmb_bank.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(130, 23)
        Me.cmb_bank.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(131, 74)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 15)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Bank"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(456, 45)
        Me.Panel2.TabIndex = 86
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Cambria", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(4, 3)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(171, 35)
        Me.Label37.TabIndex = 81
        Me.Label37.Text = "Bank Detail"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox2.Controls.Add(Me.chk_delete)
        Me.GroupBox2.Controls.Add(Me.chk_update)
        Me.GroupBox2.Controls.Add(Me.chk_insert)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(533, 22)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(9, 9)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Authentication"
        Me.GroupBox2.Visible = False
        '
        'chk_delete
        '
        Me.chk_delete.AutoSize = True
        Me.chk_delete.Location = New System.Drawing.Point(79, 20)
        Me.chk_delete.Name = "chk_delete"
        Me.chk_delete.Size = New System.Drawing.Size(68, 20)
        Me.chk_delete.TabIndex = 7
        Me.chk_delete.Text = "Delete"
        Me.chk_delete.UseVisualStyleBackColor = True
        '
        'chk_update
        '
        Me.chk_update.AutoSize = True
        Me.chk_update.Location = New System.Drawing.Point(157, 20)
        Me.chk_update.Name = "chk_update"
        Me.chk_update.Size = New System.Drawing.Size(72, 20)
        Me.chk_update.TabIndex = 8
        Me.chk_update.Text = "Update"
        Me.chk_update.UseVisualStyleBackColor = True
        '
        'chk_insert
        '
        Me.chk_insert.AutoSize = True
        Me.chk_insert.Location = New System.Drawing.Point(11, 20)
        Me.chk_insert.Name = "chk_insert"
        Me.chk_insert.Size = New System.Drawing.Size(62, 20)
        Me.chk_insert.TabIndex = 6
        Me.chk_insert.Text = "Insert"
        Me.chk_insert.UseVisualStyleBackColor = True
        '
        'cmb_b_type
        '
        Me.cmb_b_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_b_type.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_b_type.FormattingEnabled = True
        Me.cmb_b_type.Items.AddRange(New Object() {"--Select Any--", "Retail", "Saral", "Corporate"})
        Me.cmb_b_type.Location = New System.Drawing.Point(183, 111)
        Me.cmb_b_type.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_b_type.Name = "cmb_b_type"
        Me.cmb_b_type.Size = New System.Drawing.Size(130, 23)
        Me.cmb_b_type.TabIndex = 87
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(131, 114)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 15)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "Type"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.ImageKey = "exit.png"
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(250, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(62, 35)
        Me.Button2.TabIndex = 50
        Me.Button2.Text = "E&xit"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btn_show
        '
        Me.btn_show.BackColor = System.Drawing.Color.Transparent
        Me.btn_show.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.btn_show.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_show.ImageIndex = 1
        Me.btn_show.ImageList = Me.ImageList1
        Me.btn_show.Location = New System.Drawing.Point(153, 8)
        Me.btn_show.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_show.Name = "btn_show"
        Me.btn_show.Size = New System.Drawing.Size(90, 35)
        Me.btn_show.TabIndex = 6
        Me.btn_show.Text = "E-Payment"
        Me.btn_show.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_show.UseVisualStyleBackColor = False
        '
        'e_payment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(456, 221)
        Me.Controls.Add(Me.cmb_b_type)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmb_bank)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "e_payment"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank Detail"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_show As System.Windows.Forms.Button
    Friend WithEvents cmb_bank As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_delete As System.Windows.Forms.CheckBox
    Friend WithEvents chk_update As System.Windows.Forms.CheckBox
    Friend WithEvents chk_insert As System.Windows.Forms.CheckBox
    Friend WithEvents cmb_b_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
