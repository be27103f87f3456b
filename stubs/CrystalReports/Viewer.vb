' A stand-in for Crystal Reports, written for this program (EPF): the report viewer control. It
' shows its report as the plain text that ExportToDisk writes, and prints that text.
Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly page As New TextBox
        Private source As Object

        Public Sub New()
            page.Multiline = True
            page.ReadOnly = True
            page.WordWrap = False
            page.TabStop = False
            page.ScrollBars = ScrollBars.Both
            page.Font = New Font(FontFamily.GenericMonospace, 9)
            page.Dock = DockStyle.Fill
            Controls.Add(page)
        End Sub

        ' Set by the designer code; the plain text view has no tree, toolbar or status bar to show
        ' or hide, and no formula to apply.
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property DisplayStatusBar As Boolean
        Public Property DisplayToolbar As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                ShowReport()
            End Set
        End Property

        ''' <summary>Shows the report again, with the data and parameters it holds now.</summary>
        Public Overrides Sub Refresh()
            ShowReport()
            MyBase.Refresh()
        End Sub

        Private Sub ShowReport()
            Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(source, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            page.Text = If(report Is Nothing, "", CrystalDecisions.ReportSource.ReportText.Render(report).Replace(Environment.NewLine, vbCrLf))
        End Sub

        ''' <summary>Asks for a printer, then prints the shown text, as many pages as it takes.</summary>
        Public Sub PrintReport()
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
                MessageBox.Show("No printer is installed.", "Print")
                Return
            End If
            Dim lines() As String = page.Lines
            Dim nextLine As Integer = 0
            Using document As New System.Drawing.Printing.PrintDocument, dialog As New PrintDialog
                dialog.Document = document
                If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
                AddHandler document.PrintPage,
                    Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                        Dim y As Single = e.MarginBounds.Top
                        Dim height As Single = page.Font.GetHeight(e.Graphics)
                        While nextLine < lines.Length AndAlso y + height <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(lines(nextLine), page.Font, Brushes.Black, e.MarginBounds.Left, y)
                            y += height
                            nextLine += 1
                        End While
                        e.HasMorePages = nextLine < lines.Length
                    End Sub
                document.Print()
            End Using
        End Sub
    End Class

End Namespace
