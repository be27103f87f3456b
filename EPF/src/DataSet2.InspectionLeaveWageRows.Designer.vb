Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class inspectionRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comp_epf() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.comp_epfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'comp_epf' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.comp_epfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pf_wage() As Double
            Get
                Try 
                    Return CType(Me(Me.tableinspection.pf_wageColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pf_wage' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.pf_wageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn22() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.DataColumn22Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn22' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.DataColumn22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn23() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.DataColumn23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn23' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.DataColumn23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn24() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.DataColumn24Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn24' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.DataColumn24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn25() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.DataColumn25Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn25' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.DataColumn25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn26() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.DataColumn26Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn26' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.DataColumn26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn27() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.DataColumn27Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn27' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.DataColumn27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn28() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.DataColumn28Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn28' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.DataColumn28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn29() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.DataColumn29Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn29' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.DataColumn29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn30() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.DataColumn30Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn30' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.DataColumn30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmonNull() As Boolean
            Return Me.IsNull(Me.tableinspection.monColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmonNull()
            Me(Me.tableinspection.monColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscal_basicNull() As Boolean
            Return Me.IsNull(Me.tableinspection.cal_basicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcal_basicNull()
            Me(Me.tableinspection.cal_basicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istot_empNull() As Boolean
            Return Me.IsNull(Me.tableinspection.tot_empColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settot_empNull()
            Me(Me.tableinspection.tot_empColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsotNull() As Boolean
            Return Me.IsNull(Me.tableinspection.otColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetotNull()
            Me(Me.tableinspection.otColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstssNull() As Boolean
            Return Me.IsNull(Me.tableinspection.tssColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettssNull()
            Me(Me.tableinspection.tssColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isacc2Null() As Boolean
            Return Me.IsNull(Me.tableinspection.acc2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setacc2Null()
            Me(Me.tableinspection.acc2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsettNull() As Boolean
            Return Me.IsNull(Me.tableinspection.ettColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetettNull()
            Me(Me.tableinspection.ettColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isacc21Null() As Boolean
            Return Me.IsNull(Me.tableinspection.acc21Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setacc21Null()
            Me(Me.tableinspection.acc21Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalNull() As Boolean
            Return Me.IsNull(Me.tableinspection.totalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalNull()
            Me(Me.tableinspection.totalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isexem_salNull() As Boolean
            Return Me.IsNull(Me.tableinspection.exem_salColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setexem_salNull()
            Me(Me.tableinspection.exem_salColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isunexem_salNull() As Boolean
            Return Me.IsNull(Me.tableinspection.unexem_salColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setunexem_salNull()
            Me(Me.tableinspection.unexem_salColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istot_salNull() As Boolean
            Return Me.IsNull(Me.tableinspection.tot_salColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settot_salNull()
            Me(Me.tableinspection.tot_salColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isexem_empNull() As Boolean
            Return Me.IsNull(Me.tableinspection.exem_empColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setexem_empNull()
            Me(Me.tableinspection.exem_empColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isunexem_empNull() As Boolean
            Return Me.IsNull(Me.tableinspection.unexem_empColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setunexem_empNull()
            Me(Me.tableinspection.unexem_empColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istot_employee_exemNull() As Boolean
            Return Me.IsNull(Me.tableinspection.tot_employee_exemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settot_employee_exemNull()
            Me(Me.tableinspection.tot_employee_exemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc_nameNull() As Boolean
            Return Me.IsNull(Me.tableinspection.c_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc_nameNull()
            Me(Me.tableinspection.c_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tableinspection.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tableinspection.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscityNull() As Boolean
            Return Me.IsNull(Me.tableinspection.cityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcityNull()
            Me(Me.tableinspection.cityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isacc22Null() As Boolean
            Return Me.IsNull(Me.tableinspection.acc22Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setacc22Null()
            Me(Me.tableinspection.acc22Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscomp_epfNull() As Boolean
            Return Me.IsNull(Me.tableinspection.comp_epfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcomp_epfNull()
            Me(Me.tableinspection.comp_epfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispf_wageNull() As Boolean
            Return Me.IsNull(Me.tableinspection.pf_wageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpf_wageNull()
            Me(Me.tableinspection.pf_wageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn22Null() As Boolean
            Return Me.IsNull(Me.tableinspection.DataColumn22Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn22Null()
            Me(Me.tableinspection.DataColumn22Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn23Null() As Boolean
            Return Me.IsNull(Me.tableinspection.DataColumn23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn23Null()
            Me(Me.tableinspection.DataColumn23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn24Null() As Boolean
            Return Me.IsNull(Me.tableinspection.DataColumn24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn24Null()
            Me(Me.tableinspection.DataColumn24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn25Null() As Boolean
            Return Me.IsNull(Me.tableinspection.DataColumn25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn25Null()
            Me(Me.tableinspection.DataColumn25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn26Null() As Boolean
            Return Me.IsNull(Me.tableinspection.DataColumn26Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn26Null()
            Me(Me.tableinspection.DataColumn26Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn27Null() As Boolean
            Return Me.IsNull(Me.tableinspection.DataColumn27Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn27Null()
            Me(Me.tableinspection.DataColumn27Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn28Null() As Boolean
            Return Me.IsNull(Me.tableinspection.DataColumn28Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn28Null()
            Me(Me.tableinspection.DataColumn28Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn29Null() As Boolean
            Return Me.IsNull(Me.tableinspection.DataColumn29Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn29Null()
            Me(Me.tableinspection.DataColumn29Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn30Null() As Boolean
            Return Me.IsNull(Me.tableinspection.DataColumn30Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn30Null()
            Me(Me.tableinspection.DataColumn30Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class leave_wageRow
        Inherits Global.System.Data.DataRow
        
        Private tableleave_wage As leave_wageDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableleave_wage = CType(Me.Table,leave_wageDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emp_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.emp_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_code' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.emp_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emp_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.emp_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_name' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.emp_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cal_basic() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.cal_basicColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cal_basic' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.cal_basicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comp_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.comp_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'comp_name' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.comp_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comp_address() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.comp_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'comp_address' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.comp_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comp_state() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.comp_stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'comp_state' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.comp_stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comp_city() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.comp_cityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'comp_city' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.comp_cityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property f_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.f_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f_name' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.f_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property logo() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.logoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'logo' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.logoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mon() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.monColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mon' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.monColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property leave_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.leave_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'leave_date' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.leave_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property basic_pay() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.basic_payColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'basic_pay' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.basic_payColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property w_days() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.w_daysColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'w_days' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.w_daysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn14() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.DataColumn14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn14' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.DataColumn14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn15() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_wage.DataColumn15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn15' in table 'leave_wage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_wage.DataColumn15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_codeNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.emp_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_codeNull()
            Me(Me.tableleave_wage.emp_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_nameNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.emp_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_nameNull()
            Me(Me.tableleave_wage.emp_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscal_basicNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.cal_basicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcal_basicNull()
            Me(Me.tableleave_wage.cal_basicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscomp_nameNull() As Boolean
            Return Me.IsNull(Me.tableleave_wage.comp_nameColumn)
        End Function
        
    End Class
    
End Class
