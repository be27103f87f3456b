Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class leave_wageRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcomp_nameNull()
            Me(Me.tableleave_wage.comp_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscomp_addressNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.comp_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcomp_addressNull()
            Me(Me.tableleave_wage.comp_addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscomp_stateNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.comp_stateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcomp_stateNull()
            Me(Me.tableleave_wage.comp_stateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscomp_cityNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.comp_cityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcomp_cityNull()
            Me(Me.tableleave_wage.comp_cityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isf_nameNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.f_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setf_nameNull()
            Me(Me.tableleave_wage.f_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslogoNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.logoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlogoNull()
            Me(Me.tableleave_wage.logoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmonNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.monColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmonNull()
            Me(Me.tableleave_wage.monColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isleave_dateNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.leave_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setleave_dateNull()
            Me(Me.tableleave_wage.leave_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbasic_payNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.basic_payColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbasic_payNull()
            Me(Me.tableleave_wage.basic_payColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isw_daysNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.w_daysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setw_daysNull()
            Me(Me.tableleave_wage.w_daysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn14Null() As Boolean
            Return Me.IsNull(Me.tableleave_wage.DataColumn14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn14Null()
            Me(Me.tableleave_wage.DataColumn14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn15Null() As Boolean
            Return Me.IsNull(Me.tableleave_wage.DataColumn15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn15Null()
            Me(Me.tableleave_wage.DataColumn15Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class esi_inspectionRow
        Inherits Global.System.Data.DataRow
        
        Private tableesi_inspection As esi_inspectionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableesi_inspection = CType(Me.Table,esi_inspectionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comp_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.comp_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'comp_name' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.comp_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comp_add() As String
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.comp_addColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'comp_add' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.comp_addColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ex_count() As Double
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.ex_countColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ex_count' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.ex_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property un_ex_count() As Double
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.un_ex_countColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'un_ex_count' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.un_ex_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ex_sal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.ex_salColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ex_sal' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.ex_salColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property un_ex_sal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.un_ex_salColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'un_ex_sal' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.un_ex_salColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property esi_contrib() As Double
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.esi_contribColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'esi_contrib' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.esi_contribColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property esi_wage() As Double
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.esi_wageColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'esi_wage' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.esi_wageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month() As String
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.monthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'month' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.monthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn10() As String
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.DataColumn10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn10' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.DataColumn10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn11() As String
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.DataColumn11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn11' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.DataColumn11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn12() As String
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.DataColumn12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn12' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.DataColumn12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn13() As String
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.DataColumn13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn13' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.DataColumn13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn14() As String
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.DataColumn14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn14' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.DataColumn14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn15() As String
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.DataColumn15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn15' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.DataColumn15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property esi_paid() As Double
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.esi_paidColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'esi_paid' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.esi_paidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tot_sal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.tot_salColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_sal' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.tot_salColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tot_emp() As Double
            Get
                Try 
                    Return CType(Me(Me.tableesi_inspection.tot_empColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_emp' in table 'esi_inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableesi_inspection.tot_empColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscomp_nameNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.comp_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcomp_nameNull()
            Me(Me.tableesi_inspection.comp_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscomp_addNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.comp_addColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcomp_addNull()
            Me(Me.tableesi_inspection.comp_addColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isex_countNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.ex_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setex_countNull()
            Me(Me.tableesi_inspection.ex_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isun_ex_countNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.un_ex_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setun_ex_countNull()
            Me(Me.tableesi_inspection.un_ex_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isex_salNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.ex_salColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setex_salNull()
            Me(Me.tableesi_inspection.ex_salColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isun_ex_salNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.un_ex_salColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setun_ex_salNull()
            Me(Me.tableesi_inspection.un_ex_salColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isesi_contribNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.esi_contribColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setesi_contribNull()
            Me(Me.tableesi_inspection.esi_contribColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isesi_wageNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.esi_wageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setesi_wageNull()
            Me(Me.tableesi_inspection.esi_wageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmonthNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.monthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmonthNull()
            Me(Me.tableesi_inspection.monthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn10Null() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.DataColumn10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn10Null()
            Me(Me.tableesi_inspection.DataColumn10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn11Null() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.DataColumn11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn11Null()
            Me(Me.tableesi_inspection.DataColumn11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn12Null() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.DataColumn12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn12Null()
            Me(Me.tableesi_inspection.DataColumn12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn13Null() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.DataColumn13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn13Null()
            Me(Me.tableesi_inspection.DataColumn13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn14Null() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.DataColumn14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn14Null()
            Me(Me.tableesi_inspection.DataColumn14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn15Null() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.DataColumn15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn15Null()
            Me(Me.tableesi_inspection.DataColumn15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isesi_paidNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.esi_paidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setesi_paidNull()
            Me(Me.tableesi_inspection.esi_paidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istot_salNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.tot_salColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settot_salNull()
            Me(Me.tableesi_inspection.tot_salColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istot_empNull() As Boolean
            Return Me.IsNull(Me.tableesi_inspection.tot_empColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settot_empNull()
            Me(Me.tableesi_inspection.tot_empColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class salary_register_nRow
        Inherits Global.System.Data.DataRow
        
        Private tablesalary_register_n As salary_register_nDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesalary_register_n = CType(Me.Table,salary_register_nDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c1() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c1' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c2() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c2' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c3() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c3' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c4() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c4' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c5() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c5' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c6() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c6' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c7() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c7' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c8() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c8' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c8Column) = value
            End Set
        End Property
        
    End Class
    
End Class
