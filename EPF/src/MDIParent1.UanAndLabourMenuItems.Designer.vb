Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    Friend WithEvents UANDocumentDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YealyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ESIInspectionReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form10CUANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form19UANToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromUANDeclareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportActiveMemberDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompositeFormEpfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt_emp_code As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImportEmployeeMasterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeWithoutPFDeductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeWthoutPanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeIDCardToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeDetailReportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttandanceRegisterSpecimanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabourWelfareFundNewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InspectionReportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsiSummaryForAuditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalaryRegisterSingleSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComputationReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstimatedComputationReportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaxComputationReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ESIDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Format1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Format2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LWFWithCompanyDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabourWelfareFundEmplyeeDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ESIDetailInspectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
