<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Upload_uan_sign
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
        Me.dtg_emp = New System.Windows.Forms.DataGridView()
        Me.WebBrowser1 = New AxSHDocVw.AxWebBrowser
        CType(Me.dtg_emp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtg_emp
        '
        Me.dtg_emp.AllowUserToAddRows = False
        Me.dtg_emp.AllowUserToDeleteRows = False
        Me.dtg_emp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_emp.Dock = System.Windows.Forms.DockStyle.Top
        Me.dtg_emp.Location = New System.Drawing.Point(0, 0)
        Me.dtg_emp.Name = "dtg_emp"
        Me.dtg_emp.ReadOnly = True
        Me.dtg_emp.RowHeadersVisible = False
        Me.dtg_emp.Size = New System.Drawing.Size(984, 200)
        Me.dtg_emp.TabIndex = 0
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Enabled = True
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 200)
        Me.WebBrowser1.Size = New System.Drawing.Size(984, 461)
        Me.WebBrowser1.TabIndex = 1
        '
        'Upload_uan_sign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.dtg_emp)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Upload_uan_sign"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upload Multiple UAN Activation"
        CType(Me.dtg_emp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dtg_emp As System.Windows.Forms.DataGridView
    Friend WithEvents WebBrowser1 As AxSHDocVw.AxWebBrowser
End Class
