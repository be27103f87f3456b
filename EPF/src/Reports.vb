' The program's report classes, whose .rpt layouts are missing. Under the stand-in for Crystal
' Reports (stubs/CrystalReports) each class only names its report; the report shows the data and
' parameters the code gives it.

Public Class Form10d
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

''' <summary>
''' Like Form10d above and every class down to rpt_without_pan, Form13 declares no members, so it
''' has only Visual Basic's implicit public parameterless constructor, which calls ReportClass's
''' parameterless constructor. All its data binding, parameters and export behaviour therefore come
''' from ReportClass unchanged. The type name is the only thing that sets these classes apart.
''' </summary>
Public Class Form13
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class Form19
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class Form20
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_10C
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_2A
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_bonus
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_challan_ecr
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_challan_esi
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_compu
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_compu_new
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_coverage
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_deduction_mac
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_emp_list
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_emp_list_land
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_emp_list_leave
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_emp_list_leave_land
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_esi_challan
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_esi_detail
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_esi_detail_inspection
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_esi_f_7_mac
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_esi_f_7_mac_ovt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_esi_inspection_report
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_expense_new
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_form10c
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_form19_10c_31
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_form5_new
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_form6A_new
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_form_3a
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_from31_uan
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_gratuity
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_inc_new
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_increment_new
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_inspection
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_leave_register
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_leave_with_wage_employee
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_leave_with_wage_new
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_loan
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_loan_emp
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_overtime
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_pay_slip_dynamic
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_pay_slip_dynamic_all
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_pay_slip_dynamic_new
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_pay_slip_dynamic_summ
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_reviced13
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_sal_register
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_sal_register_LT
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_salary_cam
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_salary_cam2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_salary_register
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_salary_register_all_wise
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_salary_register_all_wise2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_salary_register_lanteria
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_senior_cityzen
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_student_id_Card
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_tds_summ
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_tds_summ_mon
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_uan_10c
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_uan_19
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_uan_declare
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_uan_doc_detail
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rpt_without_pan
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
