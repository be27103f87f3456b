Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.m1 = New System.Windows.Forms.ToolStripMenuItem
        Me.m2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AllowanceDeductionMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.LoanMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.m5 = New System.Windows.Forms.ToolStripMenuItem
        Me.m6 = New System.Windows.Forms.ToolStripMenuItem
        Me.m3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.m8 = New System.Windows.Forms.ToolStripMenuItem
        Me.EPFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.e1 = New System.Windows.Forms.ToolStripMenuItem
        Me.e3 = New System.Windows.Forms.ToolStripMenuItem
        Me.e4 = New System.Windows.Forms.ToolStripMenuItem
        Me.e5 = New System.Windows.Forms.ToolStripMenuItem
        Me.AssignLoanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ESIFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ESIChallanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Form7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ESISummaryReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BulkAdharUploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ESIInspectionReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ESIDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ESIEFillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ESILoginToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EsiOnlinePaymentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EsiChallanPendingPaymentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EsiEmployeeRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EPFFORMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ep1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ep2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ep3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ep4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ep5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Form10CRevisedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form10CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form13RevisedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PerformaOfCoverageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form13ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form19ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form20ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Form10DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CompositeFormEpfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EFillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.f1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.f2 = New System.Windows.Forms.ToolStripMenuItem
        Me.f4 = New System.Windows.Forms.ToolStripMenuItem
        Me.f5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchEstablishmentInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KnowEPFBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActivateUANBasedRegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ApprovedUANListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EpfIndiacomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GenKYCTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmplyeeLoginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadUANNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewUANNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UploadKYCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.UANDocumentDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form10CUANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Form19UANToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FromUANDeclareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportActiveMemberDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.r1 = New System.Windows.Forms.ToolStripMenuItem
        Me.r2 = New System.Windows.Forms.ToolStripMenuItem
        Me.r3 = New System.Windows.Forms.ToolStripMenuItem
        Me.r4 = New System.Windows.Forms.ToolStripMenuItem
        Me.r5 = New System.Windows.Forms.ToolStripMenuItem
        Me.SalaryRegisterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SalaryRegisterLegalSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalaryRegistrerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalaryRegisterMothWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalaryRegisterSingleSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.r6444 = New System.Windows.Forms.ToolStripMenuItem
        Me.r6 = New System.Windows.Forms.ToolStripMenuItem
        Me.r7 = New System.Windows.Forms.ToolStripMenuItem
        Me.r8 = New System.Windows.Forms.ToolStripMenuItem
        Me.rj1 = New System.Windows.Forms.ToolStripMenuItem
        Me.r10 = New System.Windows.Forms.ToolStripMenuItem
        Me.r11 = New System.Windows.Forms.ToolStripMenuItem
        Me.r12 = New System.Windows.Forms.ToolStripMenuItem
        Me.YealyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MonthlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.r14 = New System.Windows.Forms.ToolStripMenuItem
        Me.AttandanceRegisterWithoutWOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AttandanceRegisterWithWOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AttandanceRegisterSpecimanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.r17 = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeWithoutPFDeductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeWthoutPanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeIDCardToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeDetailReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LabourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LabourWelfareFundNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LWFWithCompanyDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LabourWelfareFundEmplyeeDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.r33 = New System.Windows.Forms.ToolStripMenuItem
        Me.DueIncrementReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncentiveReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComputationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComputationReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EstimatedComputationReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TaxComputationReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WITHOUTPANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CccToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Format1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Format2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeIDCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeDetailReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalaryRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveRegisterEmployeeWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InspectionReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InspectionReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EsiSummaryForAuditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportEmployeeMasterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.r26 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportSalaryFromExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportForExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportSalaryFromExcelSGRDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportAttendanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportFromBioMatrixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportFromTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.s3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.s4 = New System.Windows.Forms.ToolStripMenuItem
        Me.s5 = New System.Windows.Forms.ToolStripMenuItem
        Me.s6 = New System.Windows.Forms.ToolStripMenuItem
        Me.s7 = New System.Windows.Forms.ToolStripMenuItem
        Me.s8 = New System.Windows.Forms.ToolStripMenuItem
        Me.s9 = New System.Windows.Forms.ToolStripMenuItem
        Me.s10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportUANNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportPreviousCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.txt_employer = New System.Windows.Forms.ToolStripStatusLabel
        Me.sep = New System.Windows.Forms.ToolStripStatusLabel
        Me.Employee = New System.Windows.Forms.ToolStripStatusLabel
        Me.txt_employee = New System.Windows.Forms.ToolStripStatusLabel
        Me.sep1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.txt_year = New System.Windows.Forms.ToolStripStatusLabel
        Me.sep2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.txt_date = New System.Windows.Forms.ToolStripStatusLabel
        Me.sep3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.txt_update_date = New System.Windows.Forms.ToolStripStatusLabel
        Me.txt_emp_code = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ESIDetailInspectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImage = My.Resources.Resources.menu_back
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MasterToolStripMenuItem, Me.EPFToolStripMenuItem, Me.ESIFormToolStripMenuItem, Me.ESIEFillingToolStripMenuItem, Me.EPFFORMToolStripMenuItem, Me.EFillingToolStripMenuItem, Me.ToolStripMenuItem2, Me.ReportsToolStripMenuItem, Me.ImportEmployeeMasterToolStripMenuItem1, Me.r26, Me.HelpToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(1179, 26)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MasterToolStripMenuItem
        '
        Me.MasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m1, Me.m2, Me.ToolStripSeparator1, Me.AllowanceDeductionMasterToolStripMenuItem, Me.ToolStripMenuItem3, Me.LoanMasterToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem7, Me.ToolStripMenuItem4, Me.ToolStripMenuItem6, Me.ToolStripMenuItem5, Me.m5, Me.m6, Me.m3, Me.ToolStripSeparator3, Me.m8})
        Me.MasterToolStripMenuItem.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem"
        Me.MasterToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.MasterToolStripMenuItem.Text = "Master"
        '
        'm1
        '
        Me.m1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m1.Image = My.Resources.Resources.Add_User
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(256, 22)
        Me.m1.Text = "Employer Detail"
        '
        'm2
        '
        Me.m2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m2.Image = My.Resources.Resources.images1
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(256, 22)
        Me.m2.Text = "Employee Detail"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(253, 6)
        '
        'AllowanceDeductionMasterToolStripMenuItem
        '
        Me.AllowanceDeductionMasterToolStripMenuItem.Name = "AllowanceDeductionMasterToolStripMenuItem"
        Me.AllowanceDeductionMasterToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.AllowanceDeductionMasterToolStripMenuItem.Text = "Allowance/Deduction Master"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem3.Text = "Allowance/Deduction Rate"
        Me.ToolStripMenuItem3.Visible = False
        '
        'LoanMasterToolStripMenuItem
        '
        Me.LoanMasterToolStripMenuItem.Name = "LoanMasterToolStripMenuItem"
        Me.LoanMasterToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.LoanMasterToolStripMenuItem.Text = "Loan Master"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(253, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem7.Text = "Holiday Master"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem4.Text = "Station Master"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem6.Text = "Level Master"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem5.Text = "Branch master"
        '
        'm5
        '
        Me.m5.Name = "m5"
        Me.m5.Size = New System.Drawing.Size(256, 22)
        Me.m5.Text = "Designation Master"
        '
        'm6
        '
        Me.m6.Name = "m6"
        Me.m6.Size = New System.Drawing.Size(256, 22)
        Me.m6.Text = "Department Master"
        '
        'm3
        '
        Me.m3.Name = "m3"
        Me.m3.Size = New System.Drawing.Size(256, 22)
        Me.m3.Text = "Status Master"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(253, 6)
        '
        'm8
        '
        Me.m8.Name = "m8"
        Me.m8.Size = New System.Drawing.Size(256, 22)
        Me.m8.Text = "Create User"
        '
        'EPFToolStripMenuItem
        '
        Me.EPFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.e1, Me.e3, Me.e4, Me.e5, Me.AssignLoanToolStripMenuItem})
        Me.EPFToolStripMenuItem.Name = "EPFToolStripMenuItem"
        Me.EPFToolStripMenuItem.Size = New System.Drawing.Size(52, 22)
        Me.EPFToolStripMenuItem.Text = "Entry"
        '
        'e1
        '
        Me.e1.Image = My.Resources.Resources.salary_icon1
        Me.e1.Name = "e1"
        Me.e1.Size = New System.Drawing.Size(205, 22)
        Me.e1.Text = "Salary Generation"
        '
        'e3
        '
        Me.e3.Name = "e3"
        Me.e3.Size = New System.Drawing.Size(205, 22)
        Me.e3.Text = "Expense Register"
        '
        'e4
        '
        Me.e4.Name = "e4"
        Me.e4.Size = New System.Drawing.Size(205, 22)
        Me.e4.Text = "DA Calculation"
        '
        'e5
        '
        Me.e5.Name = "e5"
        Me.e5.Size = New System.Drawing.Size(205, 22)
        Me.e5.Text = "Overtime Calculation"
        '
        'AssignLoanToolStripMenuItem
        '
        Me.AssignLoanToolStripMenuItem.Name = "AssignLoanToolStripMenuItem"
        Me.AssignLoanToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.AssignLoanToolStripMenuItem.Text = "Assign Loan"
        '
        'ESIFormToolStripMenuItem
        '
        Me.ESIFormToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ESIChallanToolStripMenuItem1, Me.Form7ToolStripMenuItem, Me.ESISummaryReportToolStripMenuItem1, Me.BulkAdharUploadToolStripMenuItem, Me.ESIInspectionReportToolStripMenuItem, Me.ESIDetailToolStripMenuItem, Me.ESIDetailInspectionToolStripMenuItem})
        Me.ESIFormToolStripMenuItem.Name = "ESIFormToolStripMenuItem"
        Me.ESIFormToolStripMenuItem.Size = New System.Drawing.Size(73, 22)
        Me.ESIFormToolStripMenuItem.Text = "ESI Form"
        '
        'ESIChallanToolStripMenuItem1
        '
        Me.ESIChallanToolStripMenuItem1.Name = "ESIChallanToolStripMenuItem1"
        Me.ESIChallanToolStripMenuItem1.Size = New System.Drawing.Size(234, 22)
        Me.ESIChallanToolStripMenuItem1.Text = "ESI Challan"
        '
        'Form7ToolStripMenuItem
        '
        Me.Form7ToolStripMenuItem.Name = "Form7ToolStripMenuItem"
        Me.Form7ToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.Form7ToolStripMenuItem.Text = "Form 7"
        '
        'ESISummaryReportToolStripMenuItem1
        '
        Me.ESISummaryReportToolStripMenuItem1.Name = "ESISummaryReportToolStripMenuItem1"
        Me.ESISummaryReportToolStripMenuItem1.Size = New System.Drawing.Size(234, 22)
        Me.ESISummaryReportToolStripMenuItem1.Text = "ESI \ EPF Summary Report"
        '
        'BulkAdharUploadToolStripMenuItem
        '
        Me.BulkAdharUploadToolStripMenuItem.Name = "BulkAdharUploadToolStripMenuItem"
        Me.BulkAdharUploadToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.BulkAdharUploadToolStripMenuItem.Text = "Bulk Adhar Upload"
        '
        'ESIInspectionReportToolStripMenuItem
        '
        Me.ESIInspectionReportToolStripMenuItem.Name = "ESIInspectionReportToolStripMenuItem"
        Me.ESIInspectionReportToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ESIInspectionReportToolStripMenuItem.Text = "ESI Inspection Report"
        '
        'ESIDetailToolStripMenuItem
        '
        Me.ESIDetailToolStripMenuItem.Name = "ESIDetailToolStripMenuItem"
        Me.ESIDetailToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ESIDetailToolStripMenuItem.Text = "ESI Detail"
        '
        'ESIEFillingToolStripMenuItem
        '
        Me.ESIEFillingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem10, Me.ESILoginToolStripMenuItem1, Me.EsiOnlinePaymentToolStripMenuItem1, Me.EsiChallanPendingPaymentToolStripMenuItem1, Me.EsiEmployeeRegisterToolStripMenuItem})
        Me.ESIEFillingToolStripMenuItem.Name = "ESIEFillingToolStripMenuItem"
        Me.ESIEFillingToolStripMenuItem.Size = New System.Drawing.Size(89, 22)
        Me.ESIEFillingToolStripMenuItem.Text = "ESI E Filling"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(254, 22)
        Me.ToolStripMenuItem10.Text = "Gen. MC Template"
        '
        'ESILoginToolStripMenuItem1
        '
        Me.ESILoginToolStripMenuItem1.Name = "ESILoginToolStripMenuItem1"
        Me.ESILoginToolStripMenuItem1.Size = New System.Drawing.Size(254, 22)
        Me.ESILoginToolStripMenuItem1.Text = "ESI Login"
        '
        'EsiOnlinePaymentToolStripMenuItem1
        '
        Me.EsiOnlinePaymentToolStripMenuItem1.Name = "EsiOnlinePaymentToolStripMenuItem1"
        Me.EsiOnlinePaymentToolStripMenuItem1.Size = New System.Drawing.Size(254, 22)
        Me.EsiOnlinePaymentToolStripMenuItem1.Text = "Esi Online Payment"
        '
        'EsiChallanPendingPaymentToolStripMenuItem1
        '
        Me.EsiChallanPendingPaymentToolStripMenuItem1.Name = "EsiChallanPendingPaymentToolStripMenuItem1"
        Me.EsiChallanPendingPaymentToolStripMenuItem1.Size = New System.Drawing.Size(254, 22)
        Me.EsiChallanPendingPaymentToolStripMenuItem1.Text = "Esi Challan Pending Payment"
        '
        'EsiEmployeeRegisterToolStripMenuItem
        '
        Me.EsiEmployeeRegisterToolStripMenuItem.Name = "EsiEmployeeRegisterToolStripMenuItem"
        Me.EsiEmployeeRegisterToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.EsiEmployeeRegisterToolStripMenuItem.Text = "Esi Employee Register"
        Me.EsiEmployeeRegisterToolStripMenuItem.Visible = False
        '
        'EPFFORMToolStripMenuItem
        '
        Me.EPFFORMToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ep1, Me.ToolStripMenuItem1, Me.ep2, Me.ep3, Me.ep4, Me.ep5, Me.Form10CRevisedToolStripMenuItem, Me.Form10CToolStripMenuItem, Me.Form13RevisedToolStripMenuItem, Me.PerformaOfCoverageToolStripMenuItem, Me.Form13ToolStripMenuItem, Me.Form19ToolStripMenuItem, Me.Form20ToolStripMenuItem1, Me.Form10DToolStripMenuItem, Me.CompositeFormEpfoToolStripMenuItem})
        Me.EPFFORMToolStripMenuItem.Name = "EPFFORMToolStripMenuItem"
        Me.EPFFORMToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.EPFFORMToolStripMenuItem.Text = "EPF Form"
        '
        'ep1
        '
        Me.ep1.Name = "ep1"
        Me.ep1.Size = New System.Drawing.Size(211, 22)
        Me.ep1.Text = "EPF Register"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.ToolStripMenuItem1.Text = "Form 2-A"
        '
        'ep2
        '
        Me.ep2.Name = "ep2"
        Me.ep2.Size = New System.Drawing.Size(211, 22)
        Me.ep2.Text = "Form 3-A"
        '
        'ep3
        '
        Me.ep3.Name = "ep3"
        Me.ep3.Size = New System.Drawing.Size(211, 22)
        Me.ep3.Text = "Form 5-A"
        '
        'ep4
        '
        Me.ep4.Name = "ep4"
        Me.ep4.Size = New System.Drawing.Size(211, 22)
        Me.ep4.Text = "Form 6-A"
        '
        'ep5
        '
        Me.ep5.Name = "ep5"
        Me.ep5.Size = New System.Drawing.Size(211, 22)
        Me.ep5.Text = "Form 10-A"
        '
        'Form10CRevisedToolStripMenuItem
        '
        Me.Form10CRevisedToolStripMenuItem.Name = "Form10CRevisedToolStripMenuItem"
        Me.Form10CRevisedToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.Form10CRevisedToolStripMenuItem.Text = "Form 10-C"
        '
        'Form10CToolStripMenuItem
        '
        Me.Form10CToolStripMenuItem.Name = "Form10CToolStripMenuItem"
        Me.Form10CToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.Form10CToolStripMenuItem.Text = "Form 10-C old"
        Me.Form10CToolStripMenuItem.Visible = False
        '
        'Form13RevisedToolStripMenuItem
        '
        Me.Form13RevisedToolStripMenuItem.Name = "Form13RevisedToolStripMenuItem"
        Me.Form13RevisedToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.Form13RevisedToolStripMenuItem.Text = "Form-13 (Revised)"
        '
        'PerformaOfCoverageToolStripMenuItem
        '
        Me.PerformaOfCoverageToolStripMenuItem.Name = "PerformaOfCoverageToolStripMenuItem"
        Me.PerformaOfCoverageToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.PerformaOfCoverageToolStripMenuItem.Text = "Performa of Coverage"
        '
        'Form13ToolStripMenuItem
        '
        Me.Form13ToolStripMenuItem.Name = "Form13ToolStripMenuItem"
        Me.Form13ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.Form13ToolStripMenuItem.Text = "Form 13"
        '
        'Form19ToolStripMenuItem
        '
        Me.Form19ToolStripMenuItem.Name = "Form19ToolStripMenuItem"
        Me.Form19ToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.Form19ToolStripMenuItem.Text = "Form 19"
        '
        'Form20ToolStripMenuItem1
        '
        Me.Form20ToolStripMenuItem1.Name = "Form20ToolStripMenuItem1"
        Me.Form20ToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.Form20ToolStripMenuItem1.Text = "Form 20"
        '
        'Form10DToolStripMenuItem
        '
        Me.Form10DToolStripMenuItem.Name = "Form10DToolStripMenuItem"
        Me.Form10DToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.Form10DToolStripMenuItem.Text = "Form 10-D"
        '
        'CompositeFormEpfoToolStripMenuItem
        '
        Me.CompositeFormEpfoToolStripMenuItem.Name = "CompositeFormEpfoToolStripMenuItem"
        Me.CompositeFormEpfoToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.CompositeFormEpfoToolStripMenuItem.Text = "Composite Form Epfo"
        '
        'EFillingToolStripMenuItem
        '
        Me.EFillingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.f1, Me.ToolStripMenuItem15, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.f2, Me.f4, Me.f5, Me.ToolStripMenuItem8, Me.SearchEstablishmentInformationToolStripMenuItem, Me.KnowEPFBalanceToolStripMenuItem, Me.ActivateUANBasedRegistrationToolStripMenuItem, Me.ApprovedUANListToolStripMenuItem, Me.EpfIndiacomToolStripMenuItem})
        Me.EFillingToolStripMenuItem.Name = "EFillingToolStripMenuItem"
        Me.EFillingToolStripMenuItem.Size = New System.Drawing.Size(68, 22)
        Me.EFillingToolStripMenuItem.Text = "E Filling"
        '
        'f1
        '
        Me.f1.Name = "f1"
        Me.f1.Size = New System.Drawing.Size(287, 22)
        Me.f1.Text = "Gen. Text File"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(287, 22)
        Me.ToolStripMenuItem15.Text = "E-Filling Annexure-II Text File"
        Me.ToolStripMenuItem15.Visible = False
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(287, 22)
        Me.ToolStripMenuItem11.Text = "e-Payment EPF"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(287, 22)
        Me.ToolStripMenuItem12.Text = "Upload Claim Transfer"
        '
        'f2
        '
        Me.f2.Name = "f2"
        Me.f2.Size = New System.Drawing.Size(287, 22)
        Me.f2.Text = "Upload ECR File"
        '
        'f4
        '
        Me.f4.Name = "f4"
        Me.f4.Size = New System.Drawing.Size(287, 22)
        Me.f4.Text = "Online Transfer Claim "
        '
        'f5
        '
        Me.f5.Name = "f5"
        Me.f5.Size = New System.Drawing.Size(287, 22)
        Me.f5.Text = "Register Digital Signature"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(287, 22)
        Me.ToolStripMenuItem8.Text = "Registration of Establishment"
        Me.ToolStripMenuItem8.Visible = False
        '
        'SearchEstablishmentInformationToolStripMenuItem
        '
        Me.SearchEstablishmentInformationToolStripMenuItem.Name = "SearchEstablishmentInformationToolStripMenuItem"
        Me.SearchEstablishmentInformationToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.SearchEstablishmentInformationToolStripMenuItem.Text = "Search Establishment Information "
        '
        'KnowEPFBalanceToolStripMenuItem
        '
        Me.KnowEPFBalanceToolStripMenuItem.Name = "KnowEPFBalanceToolStripMenuItem"
        Me.KnowEPFBalanceToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.KnowEPFBalanceToolStripMenuItem.Text = "Know EPF Balance"
        Me.KnowEPFBalanceToolStripMenuItem.Visible = False
        '
        'ActivateUANBasedRegistrationToolStripMenuItem
        '
        Me.ActivateUANBasedRegistrationToolStripMenuItem.Name = "ActivateUANBasedRegistrationToolStripMenuItem"
        Me.ActivateUANBasedRegistrationToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.ActivateUANBasedRegistrationToolStripMenuItem.Text = "Activate UAN Based Registration"
        Me.ActivateUANBasedRegistrationToolStripMenuItem.Visible = False
        '
        'ApprovedUANListToolStripMenuItem
        '
        Me.ApprovedUANListToolStripMenuItem.Name = "ApprovedUANListToolStripMenuItem"
        Me.ApprovedUANListToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.ApprovedUANListToolStripMenuItem.Text = "Approved UAN List"
        '
        'EpfIndiacomToolStripMenuItem
        '
        Me.EpfIndiacomToolStripMenuItem.Name = "EpfIndiacomToolStripMenuItem"
        Me.EpfIndiacomToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.EpfIndiacomToolStripMenuItem.Text = "EpfIndia.com"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenKYCTextFileToolStripMenuItem, Me.EmplyeeLoginToolStripMenuItem, Me.DownloadUANNoToolStripMenuItem, Me.ViewUANNoToolStripMenuItem, Me.UploadKYCToolStripMenuItem, Me.ToolStripMenuItem9, Me.UANDocumentDetailToolStripMenuItem, Me.Form10CUANToolStripMenuItem, Me.Form19UANToolStripMenuItem1, Me.FormToolStripMenuItem, Me.FromUANDeclareToolStripMenuItem, Me.ImportActiveMemberDetailsToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(43, 22)
        Me.ToolStripMenuItem2.Text = "KYC"
        '
        'GenKYCTextFileToolStripMenuItem
        '
        Me.GenKYCTextFileToolStripMenuItem.Name = "GenKYCTextFileToolStripMenuItem"
        Me.GenKYCTextFileToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.GenKYCTextFileToolStripMenuItem.Text = "Gen KYC Text File"
        '
        'EmplyeeLoginToolStripMenuItem
        '
        Me.EmplyeeLoginToolStripMenuItem.Name = "EmplyeeLoginToolStripMenuItem"
        Me.EmplyeeLoginToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.EmplyeeLoginToolStripMenuItem.Text = "Employee Login"
        Me.EmplyeeLoginToolStripMenuItem.Visible = False
        '
        'DownloadUANNoToolStripMenuItem
        '
        Me.DownloadUANNoToolStripMenuItem.Name = "DownloadUANNoToolStripMenuItem"
        Me.DownloadUANNoToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.DownloadUANNoToolStripMenuItem.Text = "Download UAN No"
        '
        'ViewUANNoToolStripMenuItem
        '
        Me.ViewUANNoToolStripMenuItem.Name = "ViewUANNoToolStripMenuItem"
        Me.ViewUANNoToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ViewUANNoToolStripMenuItem.Text = "View UAN No."
        '
        'UploadKYCToolStripMenuItem
        '
        Me.UploadKYCToolStripMenuItem.Name = "UploadKYCToolStripMenuItem"
        Me.UploadKYCToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.UploadKYCToolStripMenuItem.Text = "Upload KYC"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(270, 22)
        Me.ToolStripMenuItem9.Text = "Upload Multiple UAN Activation"
        Me.ToolStripMenuItem9.Visible = False
        '
        'UANDocumentDetailToolStripMenuItem
        '
        Me.UANDocumentDetailToolStripMenuItem.Name = "UANDocumentDetailToolStripMenuItem"
        Me.UANDocumentDetailToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.UANDocumentDetailToolStripMenuItem.Text = "UAN Document Detail"
        '
        'Form10CUANToolStripMenuItem
        '
        Me.Form10CUANToolStripMenuItem.Name = "Form10CUANToolStripMenuItem"
        Me.Form10CUANToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.Form10CUANToolStripMenuItem.Text = "Form 10-C UAN"
        '
        'Form19UANToolStripMenuItem1
        '
        Me.Form19UANToolStripMenuItem1.Name = "Form19UANToolStripMenuItem1"
        Me.Form19UANToolStripMenuItem1.Size = New System.Drawing.Size(270, 22)
        Me.Form19UANToolStripMenuItem1.Text = "Form 19 UAN"
        '
        'FormToolStripMenuItem
        '
        Me.FormToolStripMenuItem.Name = "FormToolStripMenuItem"
        Me.FormToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.FormToolStripMenuItem.Text = "Form 31-UAN"
        '
        'FromUANDeclareToolStripMenuItem
        '
        Me.FromUANDeclareToolStripMenuItem.Name = "FromUANDeclareToolStripMenuItem"
        Me.FromUANDeclareToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.FromUANDeclareToolStripMenuItem.Text = "Form UAN Declare"
        '
        'ImportActiveMemberDetailsToolStripMenuItem
        '
        Me.ImportActiveMemberDetailsToolStripMenuItem.Name = "ImportActiveMemberDetailsToolStripMenuItem"
        Me.ImportActiveMemberDetailsToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ImportActiveMemberDetailsToolStripMenuItem.Text = "Import Active Member Details"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.r1, Me.r2, Me.r3, Me.r4, Me.r5, Me.r6444, Me.r6, Me.r7, Me.r8, Me.rj1, Me.r10, Me.r11, Me.r12, Me.r14, Me.r17, Me.r33, Me.DueIncrementReportToolStripMenuItem, Me.IncentiveReportToolStripMenuItem, Me.ComputationToolStripMenuItem, Me.WITHOUTPANToolStripMenuItem, Me.CccToolStripMenuItem, Me.EmployeeIDCardToolStripMenuItem, Me.EmployeeDetailReportToolStripMenuItem, Me.SalaryRegisterToolStripMenuItem, Me.LeaveRegisterEmployeeWiseToolStripMenuItem, Me.InspectionReportToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(68, 22)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'r1
        '
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(265, 22)
        Me.r1.Text = "Challan Form"
        '
        'r2
        '
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(265, 22)
        Me.r2.Text = "Pay Slip"
        '
        'r3
        '
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(265, 22)
        Me.r3.Text = "Bonus Report"
        '
        'r4
        '
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(265, 22)
        Me.r4.Text = "Gratuity Report"
        '
        'r5
        '
        Me.r5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalaryRegisterToolStripMenuItem1, Me.SalaryRegisterLegalSizeToolStripMenuItem, Me.SalaryRegistrerToolStripMenuItem, Me.SalaryRegisterMothWiseToolStripMenuItem, Me.SalaryRegisterSingleSheetToolStripMenuItem})
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(265, 22)
        Me.r5.Text = "Salary Register"
        '
        'SalaryRegisterToolStripMenuItem1
        '
        Me.SalaryRegisterToolStripMenuItem1.Name = "SalaryRegisterToolStripMenuItem1"
        Me.SalaryRegisterToolStripMenuItem1.Size = New System.Drawing.Size(270, 22)
        Me.SalaryRegisterToolStripMenuItem1.Text = "Salary Register"
        '
        'SalaryRegisterLegalSizeToolStripMenuItem
        '
        Me.SalaryRegisterLegalSizeToolStripMenuItem.Name = "SalaryRegisterLegalSizeToolStripMenuItem"
        Me.SalaryRegisterLegalSizeToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.SalaryRegisterLegalSizeToolStripMenuItem.Text = "Salary Register Legal Size"
        '
        'SalaryRegistrerToolStripMenuItem
        '
        Me.SalaryRegistrerToolStripMenuItem.Name = "SalaryRegistrerToolStripMenuItem"
        Me.SalaryRegistrerToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.SalaryRegistrerToolStripMenuItem.Text = "Salary Register Allowence Wise"
        '
        'SalaryRegisterMothWiseToolStripMenuItem
        '
        Me.SalaryRegisterMothWiseToolStripMenuItem.Name = "SalaryRegisterMothWiseToolStripMenuItem"
        Me.SalaryRegisterMothWiseToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.SalaryRegisterMothWiseToolStripMenuItem.Text = "Salary Register Double EPF"
        '
        'SalaryRegisterSingleSheetToolStripMenuItem
        '
        Me.SalaryRegisterSingleSheetToolStripMenuItem.Name = "SalaryRegisterSingleSheetToolStripMenuItem"
        Me.SalaryRegisterSingleSheetToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.SalaryRegisterSingleSheetToolStripMenuItem.Text = "Salary Register Single Sheet"
        '
        'r6444
        '
        Me.r6444.Name = "r6444"
        Me.r6444.Size = New System.Drawing.Size(265, 22)
        Me.r6444.Text = "Employer Wage Register"
        Me.r6444.Visible = False
        '
        'r6
        '
        Me.r6.Name = "r6"
        Me.r6.Size = New System.Drawing.Size(265, 22)
        Me.r6.Text = "Deduction Report"
        '
        'r7
        '
        Me.r7.Name = "r7"
        Me.r7.Size = New System.Drawing.Size(265, 22)
        Me.r7.Text = "TDS Summary"
        '
        'r8
        '
        Me.r8.Name = "r8"
        Me.r8.Size = New System.Drawing.Size(265, 22)
        Me.r8.Text = "Loan Summary"
        '
        'rj1
        '
        Me.rj1.Name = "rj1"
        Me.rj1.Size = New System.Drawing.Size(265, 22)
        Me.rj1.Text = "Joined/Left Worker Report"
        '
        'r10
        '
        Me.r10.Name = "r10"
        Me.r10.Size = New System.Drawing.Size(265, 22)
        Me.r10.Text = "Senior Citizen Report"
        '
        'r11
        '
        Me.r11.Name = "r11"
        Me.r11.Size = New System.Drawing.Size(265, 22)
        Me.r11.Text = "Total Summary Report"
        '
        'r12
        '
        Me.r12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YealyToolStripMenuItem, Me.MonthlyToolStripMenuItem})
        Me.r12.Name = "r12"
        Me.r12.Size = New System.Drawing.Size(265, 22)
        Me.r12.Text = "Leave With Wages"
        '
        'YealyToolStripMenuItem
        '
        Me.YealyToolStripMenuItem.Name = "YealyToolStripMenuItem"
        Me.YealyToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.YealyToolStripMenuItem.Text = "Yealy"
        '
        'MonthlyToolStripMenuItem
        '
        Me.MonthlyToolStripMenuItem.Name = "MonthlyToolStripMenuItem"
        Me.MonthlyToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.MonthlyToolStripMenuItem.Text = "Monthly"
        '
        'r14
        '
        Me.r14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AttandanceRegisterWithoutWOffToolStripMenuItem, Me.AttandanceRegisterWithWOffToolStripMenuItem, Me.AttandanceRegisterSpecimanToolStripMenuItem})
        Me.r14.Name = "r14"
        Me.r14.Size = New System.Drawing.Size(265, 22)
        Me.r14.Text = "Attandence Register"
        '
        'AttandanceRegisterWithoutWOffToolStripMenuItem
        '
        Me.AttandanceRegisterWithoutWOffToolStripMenuItem.Name = "AttandanceRegisterWithoutWOffToolStripMenuItem"
        Me.AttandanceRegisterWithoutWOffToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.AttandanceRegisterWithoutWOffToolStripMenuItem.Text = "Attandance Register Without W/Off"
        '
        'AttandanceRegisterWithWOffToolStripMenuItem
        '
        Me.AttandanceRegisterWithWOffToolStripMenuItem.Name = "AttandanceRegisterWithWOffToolStripMenuItem"
        Me.AttandanceRegisterWithWOffToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.AttandanceRegisterWithWOffToolStripMenuItem.Text = "Attandance Register With W/Off"
        '
        'AttandanceRegisterSpecimanToolStripMenuItem
        '
        Me.AttandanceRegisterSpecimanToolStripMenuItem.Name = "AttandanceRegisterSpecimanToolStripMenuItem"
        Me.AttandanceRegisterSpecimanToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.AttandanceRegisterSpecimanToolStripMenuItem.Text = "Attandance Register Speciman"
        '
        'r17
        '
        Me.r17.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployeeWithoutPFDeductionToolStripMenuItem, Me.EmployeeWthoutPanToolStripMenuItem, Me.EmployeeIDCardToolStripMenuItem1, Me.EmployeeDetailReportToolStripMenuItem1, Me.LabourToolStripMenuItem, Me.LabourWelfareFundNewToolStripMenuItem, Me.LWFWithCompanyDetailToolStripMenuItem, Me.LabourWelfareFundEmplyeeDetailToolStripMenuItem})
        Me.r17.Name = "r17"
        Me.r17.Size = New System.Drawing.Size(265, 22)
        Me.r17.Text = "Employee Detail Reports"
        '
        'EmployeeWithoutPFDeductionToolStripMenuItem
        '
        Me.EmployeeWithoutPFDeductionToolStripMenuItem.Name = "EmployeeWithoutPFDeductionToolStripMenuItem"
        Me.EmployeeWithoutPFDeductionToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.EmployeeWithoutPFDeductionToolStripMenuItem.Text = "Employee Without PF Deduction"
        '
        'EmployeeWthoutPanToolStripMenuItem
        '
        Me.EmployeeWthoutPanToolStripMenuItem.Name = "EmployeeWthoutPanToolStripMenuItem"
        Me.EmployeeWthoutPanToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.EmployeeWthoutPanToolStripMenuItem.Text = "Employee Wthout Pan"
        '
        'EmployeeIDCardToolStripMenuItem1
        '
        Me.EmployeeIDCardToolStripMenuItem1.Name = "EmployeeIDCardToolStripMenuItem1"
        Me.EmployeeIDCardToolStripMenuItem1.Size = New System.Drawing.Size(309, 22)
        Me.EmployeeIDCardToolStripMenuItem1.Text = "Employee ID Card"
        '
        'EmployeeDetailReportToolStripMenuItem1
        '
        Me.EmployeeDetailReportToolStripMenuItem1.Name = "EmployeeDetailReportToolStripMenuItem1"
        Me.EmployeeDetailReportToolStripMenuItem1.Size = New System.Drawing.Size(309, 22)
        Me.EmployeeDetailReportToolStripMenuItem1.Text = "Employee Detail Report"
        '
        'LabourToolStripMenuItem
        '
        Me.LabourToolStripMenuItem.Name = "LabourToolStripMenuItem"
        Me.LabourToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.LabourToolStripMenuItem.Text = "Labour Welfare Fund"
        '
        'LabourWelfareFundNewToolStripMenuItem
        '
        Me.LabourWelfareFundNewToolStripMenuItem.Name = "LabourWelfareFundNewToolStripMenuItem"
        Me.LabourWelfareFundNewToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.LabourWelfareFundNewToolStripMenuItem.Text = "Labour Welfare Fund New"
        '
        'LWFWithCompanyDetailToolStripMenuItem
        '
        Me.LWFWithCompanyDetailToolStripMenuItem.Name = "LWFWithCompanyDetailToolStripMenuItem"
        Me.LWFWithCompanyDetailToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.LWFWithCompanyDetailToolStripMenuItem.Text = "LWF with Company Detail"
        '
        'LabourWelfareFundEmplyeeDetailToolStripMenuItem
        '
        Me.LabourWelfareFundEmplyeeDetailToolStripMenuItem.Name = "LabourWelfareFundEmplyeeDetailToolStripMenuItem"
        Me.LabourWelfareFundEmplyeeDetailToolStripMenuItem.Size = New System.Drawing.Size(309, 22)
        Me.LabourWelfareFundEmplyeeDetailToolStripMenuItem.Text = "Labour Welfare Fund Employee Detail"
        '
        'r33
        '
        Me.r33.Name = "r33"
        Me.r33.Size = New System.Drawing.Size(265, 22)
        Me.r33.Text = "Overtime Register"
        '
        'DueIncrementReportToolStripMenuItem
        '
        Me.DueIncrementReportToolStripMenuItem.Name = "DueIncrementReportToolStripMenuItem"
        Me.DueIncrementReportToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.DueIncrementReportToolStripMenuItem.Text = "Due Increment Report"
        '
        'IncentiveReportToolStripMenuItem
        '
        Me.IncentiveReportToolStripMenuItem.Name = "IncentiveReportToolStripMenuItem"
        Me.IncentiveReportToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.IncentiveReportToolStripMenuItem.Text = "Incentive Report"
        '
        'ComputationToolStripMenuItem
        '
        Me.ComputationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComputationReportToolStripMenuItem, Me.EstimatedComputationReportToolStripMenuItem1, Me.TaxComputationReportToolStripMenuItem})
        Me.ComputationToolStripMenuItem.Name = "ComputationToolStripMenuItem"
        Me.ComputationToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ComputationToolStripMenuItem.Text = "Computation "
        '
        'ComputationReportToolStripMenuItem
        '
        Me.ComputationReportToolStripMenuItem.Name = "ComputationReportToolStripMenuItem"
        Me.ComputationReportToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ComputationReportToolStripMenuItem.Text = "Computation Report"
        '
        'EstimatedComputationReportToolStripMenuItem1
        '
        Me.EstimatedComputationReportToolStripMenuItem1.Name = "EstimatedComputationReportToolStripMenuItem1"
        Me.EstimatedComputationReportToolStripMenuItem1.Size = New System.Drawing.Size(265, 22)
        Me.EstimatedComputationReportToolStripMenuItem1.Text = "Estimated Computation Report"
        '
        'TaxComputationReportToolStripMenuItem
        '
        Me.TaxComputationReportToolStripMenuItem.Name = "TaxComputationReportToolStripMenuItem"
        Me.TaxComputationReportToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.TaxComputationReportToolStripMenuItem.Text = "Tax Computation Report"
        '
        'WITHOUTPANToolStripMenuItem
        '
        Me.WITHOUTPANToolStripMenuItem.Name = "WITHOUTPANToolStripMenuItem"
        Me.WITHOUTPANToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.WITHOUTPANToolStripMenuItem.Text = "Employee Without Pan"
        '
        'CccToolStripMenuItem
        '
        Me.CccToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Format1ToolStripMenuItem, Me.Format2ToolStripMenuItem})
        Me.CccToolStripMenuItem.Name = "CccToolStripMenuItem"
        Me.CccToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.CccToolStripMenuItem.Text = "Bank Salary Statement"
        '
        'Format1ToolStripMenuItem
        '
        Me.Format1ToolStripMenuItem.Name = "Format1ToolStripMenuItem"
        Me.Format1ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.Format1ToolStripMenuItem.Text = "Format 1"
        '
        'Format2ToolStripMenuItem
        '
        Me.Format2ToolStripMenuItem.Name = "Format2ToolStripMenuItem"
        Me.Format2ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.Format2ToolStripMenuItem.Text = "Format 2"
        '
        'EmployeeIDCardToolStripMenuItem
        '
        Me.EmployeeIDCardToolStripMenuItem.Name = "EmployeeIDCardToolStripMenuItem"
        Me.EmployeeIDCardToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.EmployeeIDCardToolStripMenuItem.Text = "Employee ID Card"
        '
        'EmployeeDetailReportToolStripMenuItem
        '
        Me.EmployeeDetailReportToolStripMenuItem.Name = "EmployeeDetailReportToolStripMenuItem"
        Me.EmployeeDetailReportToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.EmployeeDetailReportToolStripMenuItem.Text = "Professional Tax Report"
        '
        'SalaryRegisterToolStripMenuItem
        '
        Me.SalaryRegisterToolStripMenuItem.Name = "SalaryRegisterToolStripMenuItem"
        Me.SalaryRegisterToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.SalaryRegisterToolStripMenuItem.Text = "Salary Register"
        Me.SalaryRegisterToolStripMenuItem.Visible = False
        '
        'LeaveRegisterEmployeeWiseToolStripMenuItem
        '
        Me.LeaveRegisterEmployeeWiseToolStripMenuItem.Name = "LeaveRegisterEmployeeWiseToolStripMenuItem"
        Me.LeaveRegisterEmployeeWiseToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.LeaveRegisterEmployeeWiseToolStripMenuItem.Text = "Leave Register Employee Wise"
        '
        'InspectionReportToolStripMenuItem
        '
        Me.InspectionReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InspectionReportToolStripMenuItem1, Me.EsiSummaryForAuditToolStripMenuItem})
        Me.InspectionReportToolStripMenuItem.Name = "InspectionReportToolStripMenuItem"
        Me.InspectionReportToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.InspectionReportToolStripMenuItem.Text = "Inspection Report"
        '
        'InspectionReportToolStripMenuItem1
        '
        Me.InspectionReportToolStripMenuItem1.Name = "InspectionReportToolStripMenuItem1"
        Me.InspectionReportToolStripMenuItem1.Size = New System.Drawing.Size(212, 22)
        Me.InspectionReportToolStripMenuItem1.Text = "Inspection Report"
        '
        'EsiSummaryForAuditToolStripMenuItem
        '
        Me.EsiSummaryForAuditToolStripMenuItem.Name = "EsiSummaryForAuditToolStripMenuItem"
        Me.EsiSummaryForAuditToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.EsiSummaryForAuditToolStripMenuItem.Text = "Esi Summary for Audit"
        '
        'ImportEmployeeMasterToolStripMenuItem1
        '
        Me.ImportEmployeeMasterToolStripMenuItem1.Name = "ImportEmployeeMasterToolStripMenuItem1"
        Me.ImportEmployeeMasterToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ImportEmployeeMasterToolStripMenuItem1.Text = "Import Employee Master"
        '
        'r26
        '
        Me.r26.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportSalaryFromExcelToolStripMenuItem, Me.ImportForExcelToolStripMenuItem, Me.ImportSalaryFromExcelSGRDToolStripMenuItem, Me.ImportAttendanceToolStripMenuItem, Me.ImportFromBioMatrixToolStripMenuItem, Me.ImportFromTextFileToolStripMenuItem})
        Me.r26.Name = "r26"
        Me.r26.Size = New System.Drawing.Size(132, 22)
        Me.r26.Text = "Import From Excel"
        '
        'ImportSalaryFromExcelToolStripMenuItem
        '
        Me.ImportSalaryFromExcelToolStripMenuItem.Name = "ImportSalaryFromExcelToolStripMenuItem"
        Me.ImportSalaryFromExcelToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.ImportSalaryFromExcelToolStripMenuItem.Text = "Import Salary From Excel"
        '
        'ImportForExcelToolStripMenuItem
        '
        Me.ImportForExcelToolStripMenuItem.Name = "ImportForExcelToolStripMenuItem"
        Me.ImportForExcelToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.ImportForExcelToolStripMenuItem.Text = "Import Salary For Excel DayWise"
        Me.ImportForExcelToolStripMenuItem.Visible = False
        '
        'ImportSalaryFromExcelSGRDToolStripMenuItem
        '
        Me.ImportSalaryFromExcelSGRDToolStripMenuItem.Name = "ImportSalaryFromExcelSGRDToolStripMenuItem"
        Me.ImportSalaryFromExcelSGRDToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.ImportSalaryFromExcelSGRDToolStripMenuItem.Text = "Import Salary From Excel (SGRD)"
        '
        'ImportAttendanceToolStripMenuItem
        '
        Me.ImportAttendanceToolStripMenuItem.Name = "ImportAttendanceToolStripMenuItem"
        Me.ImportAttendanceToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.ImportAttendanceToolStripMenuItem.Text = "Import Attendance Wise Salary "
        Me.ImportAttendanceToolStripMenuItem.Visible = False
        '
        'ImportFromBioMatrixToolStripMenuItem
        '
        Me.ImportFromBioMatrixToolStripMenuItem.Name = "ImportFromBioMatrixToolStripMenuItem"
        Me.ImportFromBioMatrixToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.ImportFromBioMatrixToolStripMenuItem.Text = "Import From BioMatrix"
        Me.ImportFromBioMatrixToolStripMenuItem.Visible = False
        '
        'ImportFromTextFileToolStripMenuItem
        '
        Me.ImportFromTextFileToolStripMenuItem.Name = "ImportFromTextFileToolStripMenuItem"
        Me.ImportFromTextFileToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.ImportFromTextFileToolStripMenuItem.Text = "Import Master From Text File"
        Me.ImportFromTextFileToolStripMenuItem.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s3, Me.ToolStripMenuItem14, Me.ToolStripMenuItem13, Me.s4, Me.s5, Me.s6, Me.s7, Me.s8, Me.s9, Me.s10, Me.ImportUANNoToolStripMenuItem, Me.ImportPreviousCompanyToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(65, 22)
        Me.HelpToolStripMenuItem.Text = "System"
        '
        's3
        '
        Me.s3.Image = My.Resources.Resources.system
        Me.s3.Name = "s3"
        Me.s3.Size = New System.Drawing.Size(236, 22)
        Me.s3.Text = "System Setup"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Image = My.Resources.Resources.Backup_center_icon
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem14.Text = "Backup Company"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem13.Text = "Backup Year Wise"
        '
        's4
        '
        Me.s4.Image = My.Resources.Resources.Backup_center_icon
        Me.s4.Name = "s4"
        Me.s4.Size = New System.Drawing.Size(236, 22)
        Me.s4.Text = "Backup"
        '
        's5
        '
        Me.s5.Image = My.Resources.Resources.backup6
        Me.s5.Name = "s5"
        Me.s5.Size = New System.Drawing.Size(236, 22)
        Me.s5.Text = "Restore"
        '
        's6
        '
        Me.s6.Image = My.Resources.Resources.Unlock
        Me.s6.Name = "s6"
        Me.s6.Size = New System.Drawing.Size(236, 22)
        Me.s6.Text = "Unlock Application"
        '
        's7
        '
        Me.s7.Image = My.Resources.Resources.update
        Me.s7.Name = "s7"
        Me.s7.Size = New System.Drawing.Size(236, 22)
        Me.s7.Text = "Check For Updates"
        '
        's8
        '
        Me.s8.Image = My.Resources.Resources.contact
        Me.s8.Name = "s8"
        Me.s8.Size = New System.Drawing.Size(236, 22)
        Me.s8.Text = "Contact Us"
        '
        's9
        '
        Me.s9.Name = "s9"
        Me.s9.Size = New System.Drawing.Size(236, 22)
        Me.s9.Text = "Upload Data To Server"
        '
        's10
        '
        Me.s10.Name = "s10"
        Me.s10.Size = New System.Drawing.Size(236, 22)
        Me.s10.Text = "Receive Data From Server"
        '
        'ImportUANNoToolStripMenuItem
        '
        Me.ImportUANNoToolStripMenuItem.Name = "ImportUANNoToolStripMenuItem"
        Me.ImportUANNoToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ImportUANNoToolStripMenuItem.Text = "Import UAN No."
        '
        'ImportPreviousCompanyToolStripMenuItem
        '
        Me.ImportPreviousCompanyToolStripMenuItem.Name = "ImportPreviousCompanyToolStripMenuItem"
        Me.ImportPreviousCompanyToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ImportPreviousCompanyToolStripMenuItem.Text = "Import Previous Company"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(43, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.txt_employer, Me.sep, Me.Employee, Me.txt_employee, Me.sep1, Me.txt_year, Me.sep2, Me.txt_date, Me.sep3, Me.txt_update_date, Me.txt_emp_code})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 584)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1179, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(70, 17)
        Me.ToolStripStatusLabel1.Text = "Employer :- "
        '
        'txt_employer
        '
        Me.txt_employer.Name = "txt_employer"
        Me.txt_employer.Size = New System.Drawing.Size(125, 17)
        Me.txt_employer.Text = "ToolStripStatusLabel2"
        '
        'sep
        '
        Me.sep.BackgroundImage = My.Resources.Resources.sep
        Me.sep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.sep.Name = "sep"
        Me.sep.Size = New System.Drawing.Size(94, 17)
        Me.sep.Text = "                             "
        '
        'Employee
        '
        Me.Employee.Name = "Employee"
        Me.Employee.Size = New System.Drawing.Size(72, 17)
        Me.Employee.Text = "Employee :- "
        '
        'txt_employee
        '
        Me.txt_employee.Name = "txt_employee"
        Me.txt_employee.Size = New System.Drawing.Size(10, 17)
        Me.txt_employee.Text = " "
        '
        'sep1
        '
        Me.sep1.BackgroundImage = My.Resources.Resources.sep
        Me.sep1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.sep1.Name = "sep1"
        Me.sep1.Size = New System.Drawing.Size(94, 17)
        Me.sep1.Text = "                             "
        '
        'txt_year
        '
        Me.txt_year.Name = "txt_year"
        Me.txt_year.Size = New System.Drawing.Size(59, 17)
        Me.txt_year.Text = "2014-2015"
        '
        'sep2
        '
        Me.sep2.BackgroundImage = My.Resources.Resources.sep
        Me.sep2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.sep2.Name = "sep2"
        Me.sep2.Size = New System.Drawing.Size(10, 17)
        Me.sep2.Text = " "
        '
        'txt_date
        '
        Me.txt_date.Name = "txt_date"
        Me.txt_date.Size = New System.Drawing.Size(125, 17)
        Me.txt_date.Text = "ToolStripStatusLabel1"
        '
        'sep3
        '
        Me.sep3.BackgroundImage = My.Resources.Resources.sep
        Me.sep3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.sep3.Name = "sep3"
        Me.sep3.Size = New System.Drawing.Size(10, 17)
        Me.sep3.Text = " "
        '
        'txt_update_date
        '
        Me.txt_update_date.Name = "txt_update_date"
        Me.txt_update_date.Size = New System.Drawing.Size(124, 17)
        Me.txt_update_date.Text = "17/Dec/2013 04:00 PM"
        '
        'txt_emp_code
        '
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.Size = New System.Drawing.Size(0, 17)
        Me.txt_emp_code.Visible = False
        '
        'ESIDetailInspectionToolStripMenuItem
        '
        Me.ESIDetailInspectionToolStripMenuItem.Name = "ESIDetailInspectionToolStripMenuItem"
        Me.ESIDetailInspectionToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ESIDetailInspectionToolStripMenuItem.Text = "ESI Detail Inspection"
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.Payroll_wall_Design_4
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1179, 606)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MDIParent1"
        Me.Text = "STAR EPF PAYROLL SYSTEM"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
