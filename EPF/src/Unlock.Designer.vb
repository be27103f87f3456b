<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unlock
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_serial = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_year = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmb_ver = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_unlock_code = New System.Windows.Forms.TextBox()
        Me.btn_unlock = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Serial No."
        '
        'txt_serial
        '
        Me.txt_serial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_serial.ReadOnly = True
        Me.txt_serial.TabStop = False
        Me.txt_serial.Location = New System.Drawing.Point(120, 20)
        Me.txt_serial.Name = "txt_serial"
        Me.txt_serial.Size = New System.Drawing.Size(200, 23)
        Me.txt_serial.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Year"
        '
        'txt_year
        '
        Me.txt_year.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_year.ReadOnly = True
        Me.txt_year.TabStop = False
        Me.txt_year.Location = New System.Drawing.Point(120, 52)
        Me.txt_year.Name = "txt_year"
        Me.txt_year.Size = New System.Drawing.Size(200, 23)
        Me.txt_year.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Name"
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Location = New System.Drawing.Point(120, 84)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(200, 23)
        Me.txt_name.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Version"
        '
        'cmb_ver
        '
        Me.cmb_ver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ver.FormattingEnabled = True
        Me.cmb_ver.Items.AddRange(New Object() {"Full Version", "EPF", "EPF/ESI"})
        Me.cmb_ver.Location = New System.Drawing.Point(120, 116)
        Me.cmb_ver.Name = "cmb_ver"
        Me.cmb_ver.Size = New System.Drawing.Size(200, 23)
        Me.cmb_ver.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Unlock Code"
        '
        'txt_unlock_code
        '
        Me.txt_unlock_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_unlock_code.Location = New System.Drawing.Point(120, 148)
        Me.txt_unlock_code.Name = "txt_unlock_code"
        Me.txt_unlock_code.Size = New System.Drawing.Size(200, 23)
        Me.txt_unlock_code.TabIndex = 9
        '
        'btn_unlock
        '
        Me.btn_unlock.Location = New System.Drawing.Point(120, 188)
        Me.btn_unlock.Name = "btn_unlock"
        Me.btn_unlock.Size = New System.Drawing.Size(95, 28)
        Me.btn_unlock.TabIndex = 10
        Me.btn_unlock.Text = "&Unlock"
        Me.btn_unlock.UseVisualStyleBackColor = True
        '
        'btn_exit
        '
        Me.btn_exit.Location = New System.Drawing.Point(225, 188)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(95, 28)
        Me.btn_exit.TabIndex = 11
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.UseVisualStyleBackColor = True
        '
        'Unlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(345, 236)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_serial)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_year)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_ver)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_unlock_code)
        Me.Controls.Add(Me.btn_unlock)
        Me.Controls.Add(Me.btn_exit)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Unlock"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unlock"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_serial As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_year As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_ver As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_unlock_code As System.Windows.Forms.TextBox
    Friend WithEvents btn_unlock As System.Windows.Forms.Button
    Friend WithEvents btn_exit As System.Windows.Forms.Button
End Class
