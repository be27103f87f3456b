Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImportForExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WITHOUTPANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CccToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeIDCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeDetailReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportSalaryFromExcelSGRDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttandanceRegisterWithoutWOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttandanceRegisterWithWOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalaryRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalaryRegisterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalaryRegisterLegalSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ESIEFillingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ESILoginToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsiOnlinePaymentToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsiChallanPendingPaymentToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsiEmployeeRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportAttendanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportPreviousCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchEstablishmentInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KnowEPFBalanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateUANBasedRegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeaveRegisterEmployeeWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApprovedUANListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EpfIndiacomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportFromBioMatrixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportFromTextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InspectionReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BulkAdharUploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalaryRegistrerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalaryRegisterMothWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
