Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class selection_report
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, and
            ' only if the designer created any.
            If disposing AndAlso components IsNot Nothing Then
                ' Only ImageList1 and ContextMenuStrip1 were created with Me.components, so only
                ' they are freed here; the buttons and the viewer sit in Controls and are freed by
                ' the base Dispose instead.
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if disposing the components
            ' throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(selection_report))
        Me.btn_preview = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_excel = New System.Windows.Forms.Button()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_pdf = New System.Windows.Forms.Button()
        Me.btn_word = New System.Windows.Forms.Button()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.btn_email = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CrystalReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_preview
        '
        Me.btn_preview.BackColor = System.Drawing.Color.Transparent
        Me.btn_preview.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_preview.ImageIndex = 1
        Me.btn_preview.ImageList = Me.ImageList1
        Me.btn_preview.Location = New System.Drawing.Point(16, 53)
        Me.btn_preview.Name = "btn_preview"
        Me.btn_preview.Size = New System.Drawing.Size(134, 40)
        Me.btn_preview.TabIndex = 1
        Me.btn_preview.Text = "Pre&view"
        Me.btn_preview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_preview.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "exit.png")
        Me.ImageList1.Images.SetKeyName(1, "report.png")
        Me.ImageList1.Images.SetKeyName(2, "word.png")
        Me.ImageList1.Images.SetKeyName(3, "document_print_preview.png")
        Me.ImageList1.Images.SetKeyName(4, "Mail-icon.png")
        Me.ImageList1.Images.SetKeyName(5, "save_all.png")
        Me.ImageList1.Images.SetKeyName(6, "excel.png")
        Me.ImageList1.Images.SetKeyName(7, "oficina_pdf.png")
        '
        'btn_excel
        '
        Me.btn_excel.BackColor = System.Drawing.Color.Transparent
        Me.btn_excel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_excel.ImageKey = "excel.png"
        Me.btn_excel.ImageList = Me.ImageList1
        Me.btn_excel.Location = New System.Drawing.Point(16, 95)
        Me.btn_excel.Name = "btn_excel"
        Me.btn_excel.Size = New System.Drawing.Size(134, 40)
        Me.btn_excel.TabIndex = 2
        Me.btn_excel.Text = "Gen. &Excel File"
        Me.btn_excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_excel.UseVisualStyleBackColor = False
        '
        'btn_Exit
        '
        Me.btn_Exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_Exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Exit.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.ImageKey = "exit.png"
        Me.btn_Exit.ImageList = Me.ImageList1
        Me.btn_Exit.Location = New System.Drawing.Point(16, 306)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(134, 40)
        Me.btn_Exit.TabIndex = 7
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_pdf
        '
        Me.btn_pdf.BackColor = System.Drawing.Color.Transparent
        Me.btn_pdf.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pdf.ImageIndex = 7
        Me.btn_pdf.ImageList = Me.ImageList1
        Me.btn_pdf.Location = New System.Drawing.Point(16, 137)
        Me.btn_pdf.Name = "btn_pdf"
        Me.btn_pdf.Size = New System.Drawing.Size(134, 40)
        Me.btn_pdf.TabIndex = 3
        Me.btn_pdf.Text = "Gen. P&DF File"
        Me.btn_pdf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_pdf.UseVisualStyleBackColor = False
        '
        'btn_word
        '
        Me.btn_word.BackColor = System.Drawing.Color.Transparent
        Me.btn_word.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_word.ImageIndex = 2
        Me.btn_word.ImageList = Me.ImageList1
        Me.btn_word.Location = New System.Drawing.Point(16, 179)
        Me.btn_word.Name = "btn_word"
        Me.btn_word.Size = New System.Drawing.Size(134, 40)
        Me.btn_word.TabIndex = 4
        Me.btn_word.Text = "Gen. &Word File"
        Me.btn_word.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_word.UseVisualStyleBackColor = False
        '
        'btn_print
        '
        Me.btn_print.BackColor = System.Drawing.Color.Transparent
        Me.btn_print.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_print.ImageIndex = 3
        Me.btn_print.ImageList = Me.ImageList1
        Me.btn_print.Location = New System.Drawing.Point(16, 11)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(134, 40)
        Me.btn_print.TabIndex = 0
        Me.btn_print.Text = "&Print"
        Me.btn_print.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_print.UseVisualStyleBackColor = False
        '
        'btn_email
        '
        Me.btn_email.BackColor = System.Drawing.Color.Transparent
        Me.btn_email.ContextMenuStrip = Me.ContextMenuStrip1
        Me.btn_email.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_email.ImageIndex = 4
        Me.btn_email.ImageList = Me.ImageList1
        Me.btn_email.Location = New System.Drawing.Point(16, 222)
        Me.btn_email.Name = "btn_email"
        Me.btn_email.Size = New System.Drawing.Size(134, 40)
        Me.btn_email.TabIndex = 5
        Me.btn_email.Text = "E-&Mail"
        Me.btn_email.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_email.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrystalReportToolStripMenuItem, Me.WordToolStripMenuItem, Me.ExcelToolStripMenuItem, Me.PdfToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 92)
        '
        'CrystalReportToolStripMenuItem
        '
        Me.CrystalReportToolStripMenuItem.Name = "CrystalReportToolStripMenuItem"
        Me.CrystalReportToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CrystalReportToolStripMenuItem.Text = "Crystal Report"
        '
        'WordToolStripMenuItem
        '
        Me.WordToolStripMenuItem.Name = "WordToolStripMenuItem"
        Me.WordToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.WordToolStripMenuItem.Text = "Word"
        '
        'ExcelToolStripMenuItem
        '
        Me.ExcelToolStripMenuItem.Name = "ExcelToolStripMenuItem"
        Me.ExcelToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ExcelToolStripMenuItem.Text = "Excel"
        '
        'PdfToolStripMenuItem
        '
        Me.PdfToolStripMenuItem.Name = "PdfToolStripMenuItem"
        Me.PdfToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PdfToolStripMenuItem.Text = "Pdf"
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.Transparent
        Me.btn_save.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ImageIndex = 5
        Me.btn_save.ImageList = Me.ImageList1
        Me.btn_save.Location = New System.Drawing.Point(16, 264)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(134, 40)
        Me.btn_save.TabIndex = 6
        Me.btn_save.Text = "&Save As"
        Me.btn_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.DisplayGroupTree = False
        Me.CrystalReportViewer1.DisplayStatusBar = False
        Me.CrystalReportViewer1.DisplayToolbar = False
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(567, 107)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(53, 92)
        Me.CrystalReportViewer1.TabIndex = 10
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        Me.CrystalReportViewer1.Visible = False
        '
        'selection_report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(167, 362)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.btn_email)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Controls.Add(Me.btn_word)
        Me.Controls.Add(Me.btn_pdf)
        Me.Controls.Add(Me.btn_Exit)
        Me.Controls.Add(Me.btn_excel)
        Me.Controls.Add(Me.btn_print)
        Me.Controls.Add(Me.btn_preview)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "selection_report"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' WithEvents is required for Handles clauses on these controls to compile.
    ''' </summary>
    Friend WithEvents btn_preview As System.Windows.Forms.Button
    ''' <summary>
    ''' Buttons are 40 pixels tall and stacked from y=11 down to y=306, about 42 apart, and their
    ''' TabIndex values 0 to 7 follow that top-to-bottom order.
    ''' </summary>
    Friend WithEvents btn_excel As System.Windows.Forms.Button
    ''' <summary>
    ''' The &amp; in "E&amp;xit" makes Alt+X click this button.
    ''' </summary>
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    ''' <summary>
    ''' ImageIndex 7 resolves to "oficina_pdf.png" in ImageList1.
    ''' </summary>
    Friend WithEvents btn_pdf As System.Windows.Forms.Button
    Friend WithEvents btn_word As System.Windows.Forms.Button
    ''' <summary>
    ''' Most buttons pick images by index. Reordering these images changes their icons, but the
    ''' Excel and Exit buttons use keys and keep theirs.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' ImageIndex 3 resolves to "document_print_preview.png", and TabIndex 0 gives this button
    ''' first focus.
    ''' </summary>
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents btn_email As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    ''' <summary>
    ''' Attached as btn_email's ContextMenuStrip, so its four items appear only when that button is
    ''' right-clicked.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CrystalReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Hidden, with toolbar, status bar and group tree off, and placed at x=567, beyond the
    ''' 167-pixel-wide client area, so it never shows on screen as laid out.
    ''' </summary>
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    Dim reader As MySqlDataReader
    Dim f, narr As String
    Dim flag As Boolean
    Dim email_file_Selection As String
    Dim EMAILVAR As String
    Dim Excel_File_Path_Mail_Save As String

    ''' <summary>
    ''' The Handles clause ties this to btn_Exit whatever the method is called, so renaming the
    ''' button means updating this clause.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' On a form opened with Show this also disposes it; after ShowDialog it only hides the
        ' form.
        Me.Close()
    End Sub
End Class
