' Exports the selection report as Excel, PDF, Word or Crystal Report and then opens, prints,
' e-mails or saves the result, using buttons and one shared pop-up menu. Each action first calls
' connection() and closes the form if it returns False. It then calls marge_all on
' CrystalReportViewer1 and exports rpt only when that call returns True. Exported files go to the
' Temp directory under a name built from the current time. The mail and save paths leave the
' chosen file path in the shared email_file_Selection, and the mail path also sets EMAILVAR before
' the email_send dialog opens.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class selection_report
    Inherits System.Windows.Forms.Form

    Dim cmd As New MySqlCommand
    Dim adp As New MySqlDataAdapter
    Dim ds As New DataSet
    Dim ds1 As New DataSet
    Dim cryRpt As New ReportDocument
    ''' <summary>
    ''' Every export in this form writes out rpt, while printing goes through the viewer instead.
    ''' </summary>
    Dim rpt As New ReportDocument
    ''' <summary>
    ''' This is read once when the form is created, so the output folder does not follow later
    ''' changes to the Temp variable.
    ''' </summary>
    Dim path As String = Environment.GetEnvironmentVariable("Temp")
    ''' <summary>
    ''' Excel export: it prepares the report, writes it to Temp in the ExcelRecord format and opens
    ''' the file at once.
    ''' </summary>
    Private Sub btn_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_excel.Click
        If Not connection() Then
            Me.Close()
        Else
            ' Only the Excel actions pass "Excel" to marge_all. The buttons that open or print the
            ' report pass "Open", while the mail and save actions pass "Close".
            If marge_all(CrystalReportViewer1, "Excel", "Open") Then
                ' The name uses the 24-hour clock and is unique to the millisecond.
                Dim filepath As String = path & "\" & Format(Now(), "dd-MM-yyyy_HH-mm-ss-fff") & ".xls"
                Try
                    rpt.ExportToDisk(ExportFormatType.ExcelRecord, filepath)
                    ' Process.Start gives the file to whatever program the shell links to its
                    ' extension. A missing link, like a failed export, is caught below and shown
                    ' as a message.
                    Process.Start(filepath)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Escape closes the form, the same way a failed connection check does in the handlers
    ''' below.
    ''' </summary>
    Private Sub selection_report_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' set_theme_in_forms runs after InitializeComponent, so the controls it reaches through Me
    ''' already exist.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
    End Sub

    ''' <summary>
    ''' The result of connection() is ignored here, because every action checks it again and closes
    ''' the form when it fails.
    ''' </summary>
    Private Sub selection_report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call connection()

    End Sub

    Private Sub btn_pdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pdf.Click
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "", "Open") Then
                ' At 14:05:09 the name ends in _14-05-09.pdf, after the day, month and four-digit
                ' year. It has no milliseconds, so two exports in the same second build the same
                ' path.
                Dim filepath As String = path & "\" & Format(Now(), "dd-MM-yyyy_HH-mm-ss") & ".pdf"
                Try
                    rpt.ExportToDisk(ExportFormatType.PortableDocFormat, filepath)
                    Process.Start(filepath)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        End If
    End Sub

    Private Sub btn_word_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_word.Click
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "", "Open") Then
                Dim filepath As String = path & "\" & Format(Now(), "dd-MM-yyyy_HH-mm-ss") & ".doc"
                Try
                    rpt.ExportToDisk(ExportFormatType.WordForWindows, filepath)
                    Process.Start(filepath)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Printing goes through CrystalReportViewer1 instead of rpt, so it prints what the viewer
    ''' holds after marge_all.
    ''' </summary>
    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "", "Open") Then
                CrystalReportViewer1.PrintReport()
            End If
        End If
    End Sub

    ''' <summary>
    ''' sender must be a Button. The strip becomes that button's own ContextMenuStrip and pops up at
    ''' (Width, 0) in the button's coordinates, so on a 90-pixel-wide button it appears at x = 90, y
    ''' = 0, against the right edge.
    ''' </summary>
    Public Sub show_strip1(ByVal sender As Object, ByVal cms As Object)
        Dim showcms As Button = sender
        showcms.ContextMenuStrip = cms
        showcms.ContextMenuStrip.Show(sender, showcms.Width, 0)
    End Sub

    ''' <summary>
    ''' Runs when the e-mail menu item is picked: it builds an .rpt attachment, or reuses an
    ''' existing path, then opens the mail dialog.
    ''' </summary>
    Public Sub Mail_CrystalReport()
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "", "Close") Then
                Dim filepath As String = path + "\" + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".rpt"
                Try
                    rpt.ExportToDisk(ExportFormatType.CrystalReport, filepath)
                    ' If ExportToDisk throws, the error is shown and no e-mail form opens.
                    email_file_Selection = filepath
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                ' When marge_all returns False, no new export is made and the mail form gets
                ' Excel_File_Path_Mail_Save instead.
                email_file_Selection = Excel_File_Path_Mail_Save
            End If
            ' Both shared values are set before email_send is constructed and shown.
            EMAILVAR = "selection_report"
            ' Using disposes the dialog once ShowDialog returns after the user closes it.
            Using em As New email_send
                em.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as Mail_CrystalReport, but exports in the WordForWindows format to a
    ''' .doc file.
    ''' </summary>
    Public Sub Mail_Ms_Word()
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "", "Close") Then
                Dim filepath As String = path + "\" + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".doc"
                Try
                    rpt.ExportToDisk(ExportFormatType.WordForWindows, filepath)
                    email_file_Selection = filepath
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                email_file_Selection = Excel_File_Path_Mail_Save
            End If
            EMAILVAR = "selection_report"
            Using em As New email_send
                em.ShowDialog()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Follows the same flow, except that it passes "Excel" to marge_all and exports in the
    ''' ExcelRecord format.
    ''' </summary>
    Public Sub Mail_Ms_Excel()
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "Excel", "Close") Then
                Dim filepath As String = path + "\" + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".xls"
                Try
                    rpt.ExportToDisk(ExportFormatType.ExcelRecord, filepath)
                    email_file_Selection = filepath
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                email_file_Selection = Excel_File_Path_Mail_Save
            End If
            EMAILVAR = "selection_report"
            Using em As New email_send
                em.ShowDialog()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Follows the same flow, producing a PDF attachment.
    ''' </summary>
    Public Sub Mail_PDF()
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "", "Close") Then
                Dim filepath As String = path + "\" + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".pdf"
                Try
                    rpt.ExportToDisk(ExportFormatType.PortableDocFormat, filepath)
                    email_file_Selection = filepath
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                email_file_Selection = Excel_File_Path_Mail_Save
            End If
            EMAILVAR = "selection_report"
            Using em As New email_send
                em.ShowDialog()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' The e-mail and save buttons share ContextMenuStrip1, so it is cleared and refilled on each
    ''' click; without Clear, the items from the last button pressed would stay. The numbers pick
    ''' images by their position in ImageList1.
    ''' </summary>
    Private Sub btn_email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_email.Click
        ContextMenuStrip1.Items.Clear()
        ' VB relaxed delegate conversion lets the parameterless Mail_ subs serve as the items'
        ' click handlers.
        ContextMenuStrip1.Items.Add("Crystal Report", ImageList1.Images(1), AddressOf Mail_CrystalReport)
        ContextMenuStrip1.Items.Add("Ms-Word", ImageList1.Images(2), AddressOf Mail_Ms_Word)
        ContextMenuStrip1.Items.Add("Ms-Excel", ImageList1.Images(6), AddressOf Mail_Ms_Excel)
        ContextMenuStrip1.Items.Add("PDF", ImageList1.Images(7), AddressOf Mail_PDF)
        show_strip1(sender, ContextMenuStrip1)
    End Sub

    Private Sub selection_report_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Shown fires after the form is first displayed, when the button can actually take focus.
        btn_preview.Focus()
    End Sub
    ''' <summary>
    ''' Exports like Mail_CrystalReport, but then copies the file from Temp to a path the user
    ''' picks, with email_file_Selection as the source.
    ''' </summary>
    Public Sub Save_CrystalReport()
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "", "Close") Then
                Dim filepath As String = path + "\" + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".rpt"
                Try
                    rpt.ExportToDisk(ExportFormatType.CrystalReport, filepath)
                    email_file_Selection = filepath
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                email_file_Selection = Excel_File_Path_Mail_Save
            End If
            Dim savefile As New SaveFileDialog
            savefile.Filter = "Crystal Report Files (*.rpt)|*.rpt"
            savefile.FilterIndex = 1
            savefile.RestoreDirectory = True

            ' If the user cancels, the export stays in Temp and nothing is copied.
            If savefile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' File.Copy without an overwrite flag throws when the target exists, so the file
                ' the user chose to replace is deleted first.
                If File.Exists(savefile.FileName) = True Then
                    File.Delete(savefile.FileName)
                End If
                File.Copy(email_file_Selection, savefile.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same flow as Save_CrystalReport for a Word .doc export.
    ''' </summary>
    Public Sub Save_Ms_Word()
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "", "Close") Then
                Dim filepath As String = path + "\" + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".doc"
                Try
                    rpt.ExportToDisk(ExportFormatType.WordForWindows, filepath)
                    email_file_Selection = filepath
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                email_file_Selection = Excel_File_Path_Mail_Save
            End If
            Dim savefile As New SaveFileDialog
            ' The text before the bar is what the dialog shows, and *.doc is the pattern it
            ' filters on.
            savefile.Filter = "Doc Files (*.Doc)|*.doc"
            savefile.FilterIndex = 1
            savefile.RestoreDirectory = True

            If savefile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If File.Exists(savefile.FileName) = True Then
                    File.Delete(savefile.FileName)
                End If
                File.Copy(email_file_Selection, savefile.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same save flow, passing "Excel" to marge_all and exporting in the ExcelRecord
    ''' format.
    ''' </summary>
    Public Sub Save_Ms_Excel()
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "Excel", "Close") Then
                Dim filepath As String = path + "\" + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".xls"
                Try
                    rpt.ExportToDisk(ExportFormatType.ExcelRecord, filepath)
                    email_file_Selection = filepath
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                email_file_Selection = Excel_File_Path_Mail_Save
            End If
            Dim savefile As New SaveFileDialog
            savefile.Filter = "Excel Files (*.xls)|*.xls"
            savefile.FilterIndex = 1
            savefile.RestoreDirectory = True

            If savefile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If File.Exists(savefile.FileName) = True Then
                    File.Delete(savefile.FileName)
                End If
                File.Copy(email_file_Selection, savefile.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same save flow for a PDF export.
    ''' </summary>
    Public Sub Save_PDF()
        If Not connection() Then
            Me.Close()
        Else
            If marge_all(CrystalReportViewer1, "", "Close") Then
                Dim filepath As String = path + "\" + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".pdf"
                Try
                    rpt.ExportToDisk(ExportFormatType.PortableDocFormat, filepath)
                    email_file_Selection = filepath
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                email_file_Selection = Excel_File_Path_Mail_Save
            End If
            Dim savefile As New SaveFileDialog
            savefile.Filter = "PDF Files (*.pdf)|*.pdf"
            savefile.FilterIndex = 1
            savefile.RestoreDirectory = True

            If savefile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If File.Exists(savefile.FileName) = True Then
                    File.Delete(savefile.FileName)
                End If
                File.Copy(email_file_Selection, savefile.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refills the shared strip with the same labels and images as the e-mail menu, but here each
    ''' item saves instead of mailing.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ContextMenuStrip1.Items.Clear()
        ContextMenuStrip1.Items.Add("Crystal Report", ImageList1.Images(1), AddressOf Save_CrystalReport)
        ContextMenuStrip1.Items.Add("Ms-Word", ImageList1.Images(2), AddressOf Save_Ms_Word)
        ContextMenuStrip1.Items.Add("Ms-Excel", ImageList1.Images(6), AddressOf Save_Ms_Excel)
        ContextMenuStrip1.Items.Add("PDF", ImageList1.Images(7), AddressOf Save_PDF)
        show_strip1(sender, ContextMenuStrip1)
    End Sub
End Class
