' Declares the controls and class-level state of a Windows Forms form, in the partial-class half
' that the DesignerGenerated attribute marks as designer-maintained. The controls include tab
' pages, a grid with text and checkbox columns, combo boxes, plain and masked text boxes, and
' checkboxes. The Regex and MySQL client imports make those namespaces available to every other
' part of this class.
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class employee_detail
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets other code in the assembly reach these controls, and lets methods
    ''' with Handles clauses subscribe to their events; assigning a new control to one of these
    ''' fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents dtg_80c As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmb_disability_80dd As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_expenditure As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_amt_dep As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txt_exempt_80dd As System.Windows.Forms.TextBox
    Friend WithEvents lbl_desc_80dd As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents cmb_qual_80u As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_disability_80u As System.Windows.Forms.ComboBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txt_exempt_80u As System.Windows.Forms.TextBox
    Friend WithEvents txt_id_80dd As System.Windows.Forms.TextBox
    Friend WithEvents txt_id_80u As System.Windows.Forms.TextBox
    Friend WithEvents lbl_desc_80u As System.Windows.Forms.Label
    ''' <summary>
    ''' Column11 is a checkbox column, so its cells hold check states rather than text, and code
    ''' reading that column must treat the values accordingly.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label75 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox restricts typing to its mask, and its Text may still carry the mask's
    ''' literal characters depending on TextMaskFormat, so code parsing these values must allow for
    ''' that.
    ''' </summary>
    Friend WithEvents txt_promotion1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_promotion2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmb_professional_tax As System.Windows.Forms.ComboBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents dt_doj_esi As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents txt_insurance_no As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents chk_epf_covid_sch As System.Windows.Forms.CheckBox
    Friend WithEvents chk_epf_ded_no_pen_fund As System.Windows.Forms.CheckBox
    Friend WithEvents txt_daily_wages As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txt_stop_sal_reason As System.Windows.Forms.TextBox
    Friend WithEvents chk_stop_salary As System.Windows.Forms.CheckBox

    Dim d As String
    ''' <summary>
    ''' A MySQL connection allows only one open data reader at a time, so a reader kept in a field
    ''' must be closed before another command runs on the same connection.
    ''' </summary>
    Private reader As MySqlDataReader

    Dim a As Integer
    Dim Age As String
    Dim btn_status As String
    ''' <summary>
    ''' id and bMgr are Public, so code outside this form can set them before the form is shown.
    ''' </summary>
    Public id As Integer
    ''' <summary>
    ''' A BindingManagerBase keeps one current position over a bound list, and changing that
    ''' position moves every control bound through it together.
    ''' </summary>
    Public bMgr As BindingManagerBase
    Dim mycode As String
    Private empid As Integer
    Private nomiid As Integer
    Private nomi As Integer
    Dim pic_size As Double

End Class
