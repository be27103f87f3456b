' Holds the form's designer-side declarations and its Dispose override, which frees the component
' container before handing off to the base form. The fields for grids, text boxes, labels and the
' check box are the form's controls. The class-level MySQL objects and salary, deduction and leave
' figures keep their values between method calls for the form's lifetime.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Salary_generation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose still runs even if disposing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects are
            ' left alone; components stays Nothing if no component was ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events, and Friend exposes them to
    ''' the rest of the assembly.
    ''' </summary>
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents pnl8 As System.Windows.Forms.Panel
    Friend WithEvents dtg_pf As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents pnl9 As System.Windows.Forms.Panel
    Friend WithEvents dtg_tds As System.Windows.Forms.DataGridView
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txt_tds_total As System.Windows.Forms.TextBox
    Friend WithEvents txt_pf_tot As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chk_Cut_ESI_on_Arrear As System.Windows.Forms.CheckBox
    Friend WithEvents txt_lic As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_lic_amount As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lbl_epf_covid_sch As System.Windows.Forms.Label
    Friend WithEvents lbl_doj As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so code outside the form can read or replace it; it starts as Nothing.
    ''' </summary>
    Public bMgr As BindingManagerBase

    ''' <summary>
    ''' These data-access objects start as Nothing and are shared by every method, so assigning a
    ''' new one replaces whatever an earlier call left there.
    ''' </summary>
    Dim cmd As MySqlCommand
    Dim ds, ds_1 As DataSet
    Dim adp As MySqlDataAdapter
    ''' <summary>
    ''' An open MySqlDataReader keeps its connection busy until it is closed.
    ''' </summary>
    Dim reader As MySqlDataReader

    Dim btn_status As String
    Public year As String
    ''' <summary>
    ''' A Double converted into these Integer fields is rounded to even, so 2.5 becomes 2 and 3.5
    ''' becomes 4.
    ''' </summary>
    Dim cal_basic As Integer
    Dim ot, arrear As Integer

    Dim epf_sal As Integer
    Dim ESI, Esi_sal As Integer
    Dim cl_form, sl_form, fl_form As Double
    Dim incre As Double
    Dim tds_tot_mon, tds_amount_on, tds_tax, tds_sur, tds_tax_pay As Double
    Dim tds_less, tds_edu_cess As Double
    Dim basic_salary_enter As Double
    Dim cal_basic_epf As Double
    Dim days_against_basic As Double
    Dim check As String

    Dim sal_inc As Double

    ''' <summary>
    ''' Both flags start False until code sets them.
    ''' </summary>
    Dim epf_covid_scheme As Boolean
    Dim epf_no_pen_fund As Boolean

End Class
