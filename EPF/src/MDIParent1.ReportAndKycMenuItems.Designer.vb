Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    Friend WithEvents r10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ESISummaryReportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ESIChallanToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents e4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents e5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents f4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents f5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt_update_date As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AllowanceDeductionMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoanMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssignLoanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportSalaryFromExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DueIncrementReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncentiveReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form10CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form13RevisedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformaOfCoverageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComputationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form13ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form19ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form20ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form10CRevisedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form10DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenKYCTextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmplyeeLoginToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadUANNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewUANNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportUANNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadKYCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
End Class
