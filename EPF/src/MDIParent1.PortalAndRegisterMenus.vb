' Menu click handlers for the main MDI window. Most of them store a selector string in REPORTVAR,
' FORMVAR or BAKVAR and then open a form. This lets one form, such as Employee_Report,
' Employer_Report, all_employee or selectemployee_uan, serve many menu items that differ only in
' that string and in the captions set on it. Wherever a selector is set, it is assigned before the
' form is shown, so the value is in place when the form loads. Most forms are Visual Basic default
' instances, so repeated clicks reuse one window and anything set on it carries over; only
' e_filling, Upload_ecr_icc_sale and all_branch are created with New on each click. Show with
' MdiParent = Me keeps a window inside this frame without blocking it, while ShowDialog blocks the
' frame until the form closes.
Imports MySql.Data.MySqlClient
Imports System.Math

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Private Sub DownloadUANNoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownloadUANNoToolStripMenuItem.Click
        ' Upload_kyc is also opened by the Upload KYC menu with a different REPORTVAR. Because
        ' both use the same default instance, an already open window is reactivated rather than a
        ' second one created.
        REPORTVAR = "employee's_uan_no"
        Upload_kyc.MdiParent = Me
        Upload_kyc.Show()

    End Sub

    Private Sub ViewUANNoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewUANNoToolStripMenuItem.Click
        ' uanno_login is reached only from this menu, with REPORTVAR set to the UAN viewing mode.
        REPORTVAR = "view_uan_no"
        uanno_login.MdiParent = Me
        uanno_login.Show()

    End Sub

    Private Sub UploadKYCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UploadKYCToolStripMenuItem.Click
        REPORTVAR = "Upload_kyc"
        Upload_kyc.MdiParent = Me
        Upload_kyc.Show()

    End Sub

    ''' <summary>
    ''' A master screen that needs no selector, so no shared variable is touched and REPORTVAR keeps
    ''' whatever the last report menu left in it.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        allowance_rate_master.MdiParent = Me
        allowance_rate_master.Show()

    End Sub

    ''' <summary>
    ''' This handler and the other handlers without a Handles clause receive a click only if they
    ''' are wired up elsewhere with AddHandler.
    ''' </summary>
    Private Sub EstimatedComputationReportToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub NewComputionReportToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Each Import From Excel variant has its own form, so no selector string is needed to tell
    ''' them apart.
    ''' </summary>
    Private Sub ImportForExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportForExcelToolStripMenuItem.Click
        Import_From_Excel_daywise.MdiParent = Me
        Import_From_Excel_daywise.Show()
    End Sub
    Private Sub WITHOUTPANToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WITHOUTPANToolStripMenuItem.Click
        ' The all_employee default instance is shown here as an MDI child, while other menus show
        ' the same form modally after closing it if it is visible.
        REPORTVAR = "Without_pan"
        all_employee.MdiParent = Me
        all_employee.Show()

    End Sub

    ''' <summary>
    ''' The handler is attached to its menu item but has no body, so a click on that item does
    ''' nothing.
    ''' </summary>
    Private Sub CccToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CccToolStripMenuItem.Click

    End Sub


    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        station_master.MdiParent = Me
        station_master.Show()

    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        branch_master.MdiParent = Me
        branch_master.Show()

    End Sub


    ''' <summary>
    ''' The same click is also handled by the ID card handler further down through its second
    ''' Handles entry, so that item still opens all_employee in ID_CARD mode; this empty body adds
    ''' nothing.
    ''' </summary>
    Private Sub EmployeeIDCardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmployeeIDCardToolStripMenuItem.Click

    End Sub

    Private Sub EmployeeDetailReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmployeeDetailReportToolStripMenuItem.Click
        ' close_from runs before REPORTVAR and the captions are set, so whatever it does happens
        ' while the previous selector value is still in place.
        close_from()
        REPORTVAR = "professional"
        Employer_Report.MdiParent = Me

        ' Both the window title and the heading label are set on the shared Employer_Report
        ' instance, because the previous menu's captions would otherwise remain.
        Employer_Report.Text = "Professional Report"
        Employer_Report.lbl_head.Text = "Professional Report"
        Employer_Report.Show()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        level_master.MdiParent = Me
        level_master.Show()
    End Sub

    Private Sub ImportSalaryFromExcelSGRDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportSalaryFromExcelSGRDToolStripMenuItem.Click
        Import_From_Excel_sgrd.MdiParent = Me
        Import_From_Excel_sgrd.Show()
    End Sub

    Private Sub AttandanceRegisterWithoutWOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AttandanceRegisterWithoutWOffToolStripMenuItem.Click
        ' The with-W.Off register below skips this close_from call and also hides lbl_type, so the
        ' two registers reach Employee_Report in different states.
        close_from()
        REPORTVAR = "Atten_Register"
        Employee_Report.MdiParent = Me

        Employee_Report.Text = "Attendance Register Report"
        Employee_Report.lbl_head.Text = "Attendance Register Report"
        Employee_Report.Show()

    End Sub

    Private Sub AttandanceRegisterWithWOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AttandanceRegisterWithWOffToolStripMenuItem.Click
        REPORTVAR = "attendance Register"
        Employee_Report.MdiParent = Me

        Employee_Report.Text = "attendance Register"
        Employee_Report.lbl_head.Text = "attendance Register"
        ' lbl_type is a property of the shared instance and the Salary Register menu sets it
        ' visible, so it is hidden explicitly here; otherwise it would stay shown from an earlier
        ' salary register.
        Employee_Report.lbl_type.Visible = False
        Employee_Report.Show()

    End Sub

    Private Sub SalaryRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalaryRegisterToolStripMenuItem.Click
        close_from()
        REPORTVAR = "Salar_Report"
        Employee_Report.MdiParent = Me

        Employee_Report.Text = "Salary Report"
        Employee_Report.lbl_head.Text = "Salary Report"
        Employee_Report.Show()

    End Sub

    Private Sub SalaryRegisterToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SalaryRegisterToolStripMenuItem1.Click
        close_from()
        REPORTVAR = "Salary_Register"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Salary Register"
        Employee_Report.lbl_head.Text = "Salary Register"
        ' lbl_type and cmb_type are switched on only for this report; they stay visible on the
        ' default instance until another menu hides them or the instance is replaced.
        Employee_Report.lbl_type.Visible = True
        Employee_Report.cmb_type.Visible = True
        Employee_Report.Show()
    End Sub

    Private Sub SalaryRegisterLegalSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalaryRegisterLegalSizeToolStripMenuItem.Click
        close_from()
        ' The values set here are exactly those of the Salary Register menu, so both menu items
        ' open Employee_Report in the same Salar_Report mode.
        REPORTVAR = "Salar_Report"
        Employee_Report.MdiParent = Me

        Employee_Report.Text = "Salary Report"
        Employee_Report.lbl_head.Text = "Salary Report"
        Employee_Report.Show()
    End Sub

    Private Sub EsiOnlinePaymentToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub EsiChallanPendingPaymentToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        holiday_master.MdiParent = Me
        holiday_master.Show()
    End Sub

    Private Sub ESILoginToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ESILoginToolStripMenuItem1.Click
        ' A new e_filling is created on each click, so several portal windows can be open at once,
        ' and each starts with its designer defaults.
        Dim wb As New e_filling
        wb.MdiParent = Me
        wb.Show()

    End Sub

    Private Sub EsiOnlinePaymentToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EsiOnlinePaymentToolStripMenuItem1.Click

        ' Upload_ecr_icc_sale serves both the ESI payment menu and the ESI employee register menu;
        ' only REPORTVAR tells the two apart.
        REPORTVAR = "Esi_Payment"
        Dim wb As New Upload_ecr_icc_sale
        wb.MdiParent = Me
        wb.Show()


    End Sub

    Private Sub EsiChallanPendingPaymentToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EsiChallanPendingPaymentToolStripMenuItem1.Click
        Dim wb As New e_filling
        wb.MdiParent = Me
        ' The address box is filled before Show, so the new window starts on the ESIC e-challan
        ' page instead of its default address.
        wb.TextBox1.Text = "https://www.esic.in/ESICInsurance1/RevenueOne/Monthly%20Contribution/eChallan.aspx"
        wb.Show()


    End Sub

    Private Sub EsiEmployeeRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsiEmployeeRegisterToolStripMenuItem.Click
        REPORTVAR = "Esi_Register"
        Dim wb As New Upload_ecr_icc_sale
        wb.MdiParent = Me
        wb.Show()


    End Sub

    Private Sub ImportAttendanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportAttendanceToolStripMenuItem.Click
        Import_From_Excel_attendence.MdiParent = Me
        Import_From_Excel_attendence.Show()


    End Sub

    Private Sub ImportPreviousCompanyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportPreviousCompanyToolStripMenuItem.Click
        REPORTVAR = "Select_year"
        ' The start's year list may still be open as an MDI child: a fresh one is shown modally.
        select_year.Close()
        select_year.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        ' The EPF portal menus share Upload_epf_regi and tell it apart by FORMVAR, not REPORTVAR.
        ' If the window is already open, Show does not raise Load again, so only code that reads
        ' FORMVAR after loading sees the new value.
        FORMVAR = "epf_registraion"
        Upload_epf_regi.MdiParent = Me
        Upload_epf_regi.Show()
    End Sub

    Private Sub SearchEstablishmentInformationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchEstablishmentInformationToolStripMenuItem.Click
        FORMVAR = "estabishment_search"
        Upload_epf_regi.MdiParent = Me
        Upload_epf_regi.Show()

    End Sub

    Private Sub KnowEPFBalanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KnowEPFBalanceToolStripMenuItem.Click
        FORMVAR = "epf_balance"
        Upload_epf_regi.MdiParent = Me
        Upload_epf_regi.Show()

    End Sub

    Private Sub ActivateUANBasedRegistrationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivateUANBasedRegistrationToolStripMenuItem.Click
        FORMVAR = "uan_registraion"
        Upload_epf_regi.MdiParent = Me
        Upload_epf_regi.Show()

    End Sub

    Private Sub UANDocumentSetailToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub LeaveRegisterEmployeeWiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LeaveRegisterEmployeeWiseToolStripMenuItem.Click
        REPORTVAR = "leave_register"
        ' The dialog is modal and has no MdiParent, because Windows Forms refuses to show an MDI
        ' child or a visible form as a modal dialog, so an open all_employee is closed first and a
        ' new one loads. The menu stays blocked until all_employee closes, and REPORTVAR
        ' keeps this value until another menu changes it.
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub ApprovedUANListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApprovedUANListToolStripMenuItem.Click
        MsgBox("TO OPEN UAN APPROVED LIST PLEASE USE PASSWORD YOUR REGISTERED MOBILE NUMBER", vbInformation)
        ' The message box is modal, so the page is opened only after the user dismisses the
        ' password hint.
        System.Diagnostics.Process.Start("http://203.0.113.10:9091/mmd/")
    End Sub

    Private Sub EpfIndiacomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EpfIndiacomToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.epfindia.com/site_en/For_Employers.php?id=sm1_index")
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        REPORTVAR = "Multiple_Uan"
        ' This follows the same close-then-modal pattern as the leave register menu, so any
        ' MDI-child copy of all_employee is closed before the modal one opens.
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub ImportFromBioMatrixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportFromBioMatrixToolStripMenuItem.Click
        Import_From_Excel_biomatrix.MdiParent = Me
        Import_From_Excel_biomatrix.Show()
    End Sub

    Private Sub ImportFromTextFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportFromTextFileToolStripMenuItem.Click
        import_employee_master_text.MdiParent = Me
        import_employee_master_text.Show()

    End Sub

    Private Sub InspectionReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InspectionReportToolStripMenuItem.Click

    End Sub

    Private Sub BulkAdharUploadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BulkAdharUploadToolStripMenuItem.Click
        REPORTVAR = "bulk_adhar"
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()

    End Sub

    Private Sub SalaryRegistrerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalaryRegistrerToolStripMenuItem.Click
        close_from()
        REPORTVAR = "Salary_Report_all_wise"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Salary Report"
        Employee_Report.lbl_head.Text = "Salary Report"
        Employee_Report.Show()
    End Sub

    Private Sub SalaryRegisterMothWiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalaryRegisterMothWiseToolStripMenuItem.Click
        close_from()
        REPORTVAR = "Salary_Report_all_wise2"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Salary Report"
        Employee_Report.lbl_head.Text = "Salary Report"
        Employee_Report.Show()

    End Sub

    Private Sub UANDocumentDetailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UANDocumentDetailToolStripMenuItem.Click
        REPORTVAR = "uan_detail"
        If selection_report.Visible Then selection_report.Close()
        selection_report.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        ' The demo check exits before REPORTVAR or any form is touched, so a blocked click leaves
        ' the shared state unchanged.
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
            Exit Sub

        End If
        close_from()
        REPORTVAR = "Mc_Templates"
        Employer_Report.MdiParent = Me

        Employer_Report.Text = "MC Template"
        Employer_Report.lbl_head.Text = "MC Template"
        Employer_Report.Show()
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        ' e_payment is opened without a selector string; other menus that open it would reuse the
        ' same default instance.
        e_payment.MdiParent = Me
        e_payment.Show()

    End Sub

    Private Sub EFillingToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        ' Upload_claim_approve is opened with no selector, so its behavior does not depend on the
        ' menu used to reach it.
        Upload_claim_approve.MdiParent = Me
        Upload_claim_approve.Show()

    End Sub

    Private Sub YealyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles YealyToolStripMenuItem.Click
        close_from()
        ' Unlike the monthly leave-wage menu, this one calls close_from first; both then open
        ' all_employee modally with their own REPORTVAR value.
        REPORTVAR = "Leave_Wage"
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub MonthlyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonthlyToolStripMenuItem.Click
        REPORTVAR = "Leave_Wage_monthly"
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        ' BAKVAR selects whether the shared backup form works on the year or the company, and the
        ' Company menu below opens the same instance.
        BAKVAR = "Year"
        backup.MdiParent = Me
        backup.Show()
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        BAKVAR = "Company"
        backup.MdiParent = Me
        backup.Show()


    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Form19UANToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ESIInspectionReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ESIInspectionReportToolStripMenuItem.Click
        REPORTVAR = "ESI_Inspection"
        ' Without MdiParent, selection_report opens as a separate top-level window and does not
        ' block, unlike the UAN document menu, which shows the same form modally.
        selection_report.Show()
    End Sub

    Private Sub Form10CUANToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Form10CUANToolStripMenuItem.Click
        REPORTVAR = "rpt_10c_uan"
        ' selectemployee_uan serves the Form 10C, Form 19, Form 31, UAN declaration and composite
        ' form menus, which differ only in REPORTVAR.
        selectemployee_uan.MdiParent = Me
        selectemployee_uan.Show()
    End Sub

    Private Sub Form19UANToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles Form19UANToolStripMenuItem1.Click
        REPORTVAR = "rpt_19_uan"
        selectemployee_uan.MdiParent = Me
        selectemployee_uan.Show()
    End Sub

    Private Sub FormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormToolStripMenuItem.Click
        REPORTVAR = "rpt_31_uan"
        selectemployee_uan.MdiParent = Me
        selectemployee_uan.Show()
    End Sub

    Private Sub FromUANDeclareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FromUANDeclareToolStripMenuItem.Click
        REPORTVAR = "rpt_uan_declare"
        selectemployee_uan.MdiParent = Me
        selectemployee_uan.Show()
    End Sub

    Private Sub ToolStripMenuItem15_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        ' This uses the same demo guard as the MC template menu, and the guard returns before
        ' REPORTVAR is set.
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
            Exit Sub

        End If
        REPORTVAR = "Epf_Annexure"
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub ImportActiveMemberDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportActiveMemberDetailsToolStripMenuItem.Click
        ' No Visible check precedes this ShowDialog, and no selector is set, so the import form
        ' always opens the same way.
        import_Active_Member.ShowDialog()
    End Sub

    Private Sub CompositeFormEpfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompositeFormEpfoToolStripMenuItem.Click
        REPORTVAR = "CompositeForm"
        selectemployee_uan.MdiParent = Me
        selectemployee_uan.Show()
    End Sub

    Private Sub StatusStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    Private Sub ImportEmployeeMasterToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ImportEmployeeMasterToolStripMenuItem1.Click
        import_employee_master1.MdiParent = Me
        import_employee_master1.Show()

    End Sub

    Private Sub LabourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LabourToolStripMenuItem.Click
        REPORTVAR = "Labour_welfare"
        ' This uses the modal pattern on Employee_Report, which most other menus open as an MDI
        ' child. Closing a visible copy first lets the default instance be shown modally.
        If Employee_Report.Visible Then Employee_Report.Close()
        Employee_Report.ShowDialog()
    End Sub

    Private Sub EmployeeWithoutPFDeductionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmployeeWithoutPFDeductionToolStripMenuItem.Click
        close_from()
        REPORTVAR = "EMP_No_PF"
        Employer_Report.MdiParent = Me

        Employer_Report.Text = "Employee Without PF Deduction"
        Employer_Report.lbl_head.Text = "Employee Without PF Deduction"
        Employer_Report.Show()

    End Sub

    Private Sub EmployeeWthoutPanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmployeeWthoutPanToolStripMenuItem.Click
        REPORTVAR = "Without_pan"
        ' The same values as the Without PAN menu higher up are set here, so both items open
        ' all_employee in the same MDI-child mode.
        all_employee.MdiParent = Me
        all_employee.Show()

    End Sub

    Private Sub EmployeeIDCardToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EmployeeIDCardToolStripMenuItem1.Click, EmployeeIDCardToolStripMenuItem.Click
        ' This runs for two menu items because of the two entries in the Handles clause.
        REPORTVAR = "ID_CARD"
        all_employee.MdiParent = Me
        all_employee.Show()
    End Sub

    Private Sub EmployeeDetailReportToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EmployeeDetailReportToolStripMenuItem1.Click
        REPORTVAR = "EMP_DETAIL"

        ' A fresh all_branch is created and shown modally, so no earlier all_branch window can
        ' block ShowDialog; REPORTVAR is set before it opens.
        Dim wb As New all_branch
        wb.ShowDialog()

    End Sub

    Private Sub AttandanceRegisterSpecimanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AttandanceRegisterSpecimanToolStripMenuItem.Click
        ' This uses a separate REPORTVAR for the specimen register, but the captions match the
        ' with-W.Off register and lbl_type is hidden for the same reason.
        REPORTVAR = "attendance Register Speciman"
        Employee_Report.MdiParent = Me

        Employee_Report.Text = "attendance Register"
        Employee_Report.lbl_head.Text = "attendance Register"
        Employee_Report.lbl_type.Visible = False
        Employee_Report.Show()
    End Sub

    Private Sub LabourWelfareFundNewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LabourWelfareFundNewToolStripMenuItem.Click
        REPORTVAR = "Labour_welfare_n"
        If Employee_Report.Visible Then Employee_Report.Close()
        Employee_Report.ShowDialog()
    End Sub

    Private Sub InspectionReportToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InspectionReportToolStripMenuItem1.Click

        ' This opens selection_report non-modally, like the ESI inspection menu, and differs from
        ' it only in REPORTVAR.
        REPORTVAR = "inspection_report"
        selection_report.Show()

    End Sub

    Private Sub EsiSummaryForAuditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsiSummaryForAuditToolStripMenuItem.Click
        ' This is the only menu here that calls a routine directly instead of opening a form.
        esi_ca_summary()
    End Sub

    Private Sub SalaryRegisterSingleSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalaryRegisterSingleSheetToolStripMenuItem.Click
        close_from()
        ' This opens the same Employee_Report window with the same captions as the other salary
        ' reports; only REPORTVAR selects the single-sheet layout.
        REPORTVAR = "Salar_Report_Mansa"
        Employee_Report.MdiParent = Me

        Employee_Report.Text = "Salary Report"
        Employee_Report.lbl_head.Text = "Salary Report"
        Employee_Report.Show()

    End Sub

    Private Sub ComputationReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComputationReportToolStripMenuItem.Click
        ' The three computation menus differ only in REPORTVAR and all reuse the modal
        ' all_employee pattern.
        REPORTVAR = "Compu"
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub EstimatedComputationReportToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EstimatedComputationReportToolStripMenuItem1.Click
        REPORTVAR = "Compu_annu"
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub TaxComputationReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaxComputationReportToolStripMenuItem.Click
        REPORTVAR = "Compu_annu_new"
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub ESIDetailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ESIDetailToolStripMenuItem.Click
        close_from()
        REPORTVAR = "ESI_Detail"
        Employer_Report.MdiParent = Me

        Employer_Report.Text = "ESI Detail"
        Employer_Report.lbl_head.Text = "ESI Detail"
        Employer_Report.Show()

    End Sub

    Private Sub Format1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Format1ToolStripMenuItem.Click
        close_from()
        ' The bank statement formats 1 and 2 set identical captions, and only the REPORTVAR value
        ' differs between them.
        REPORTVAR = "Salary_Accounts"
        Employee_Report.MdiParent = Me

        Employee_Report.Text = "Bank Statement"
        Employee_Report.lbl_head.Text = "Bank_Statement"
        Employee_Report.Show()
    End Sub

    Private Sub Format2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Format2ToolStripMenuItem.Click
        close_from()
        REPORTVAR = "Salary_Accounts_New"
        Employee_Report.MdiParent = Me

        Employee_Report.Text = "Bank Statement"
        Employee_Report.lbl_head.Text = "Bank_Statement"
        Employee_Report.Show()
    End Sub

    Private Sub LWFWithCompanyDetailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LWFWithCompanyDetailToolStripMenuItem.Click
        ' This is the third Labour Welfare variant on the modal Employee_Report; only REPORTVAR
        ' separates it from the other two.
        REPORTVAR = "Labour_welfare_nn"
        If Employee_Report.Visible Then Employee_Report.Close()
        Employee_Report.ShowDialog()
    End Sub

    Private Sub LabourWelfareFundEmplyeeDetailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LabourWelfareFundEmplyeeDetailToolStripMenuItem.Click
        close_from()
        ' This Labour Welfare report, unlike the three modal variants, calls close_from and opens
        ' Employee_Report as an MDI child.
        REPORTVAR = "Labour_Fund_Emp_Detail"
        Employee_Report.MdiParent = Me

        Employee_Report.Text = "Labour Welfare Fund Report"
        Employee_Report.lbl_head.Text = "Labour Welfare Fund Report"
        Employee_Report.Show()
    End Sub

    Private Sub ESIDetailInspectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ESIDetailInspectionToolStripMenuItem.Click
        close_from()
        REPORTVAR = "ESI_Detail_Inspection"
        Employer_Report.MdiParent = Me

        Employer_Report.Text = "ESI Detail Inspection"
        Employer_Report.lbl_head.Text = "ESI Detail Inspection"
        ' The gender filter is made visible only here. As a property of the shared Employer_Report
        ' instance, it stays shown for later menus that reuse the instance without hiding it.
        Employer_Report.lbl_gender.Visible = True
        Employer_Report.cmb_gender.Visible = True
        Employer_Report.Show()

    End Sub
End Class
