Option Strict Off
Option Explicit On

Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class leave_regRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emp_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.emp_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_id' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.emp_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property el() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.elColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'el' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.elColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.clColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cl' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.clColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.slColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sl' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.slColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mon_idx() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.mon_idxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mon_idx' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.mon_idxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property s1() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.s1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 's1' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.s1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property s2() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.s2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 's2' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.s2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property s3() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.s3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 's3' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.s3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.d1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd1' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.d1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.d2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd2' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.d2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.d3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd3' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.d3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property s4() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.s4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 's4' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.s4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property s5() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.s5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 's5' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.s5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.d4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd4' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.d4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmonNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.monColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmonNull()
            Me(Me.tableleave_reg.monColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc_nameNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.c_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc_nameNull()
            Me(Me.tableleave_reg.c_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tableleave_reg.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istot_clNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.tot_clColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settot_clNull()
            Me(Me.tableleave_reg.tot_clColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istot_elNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.tot_elColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settot_elNull()
            Me(Me.tableleave_reg.tot_elColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istot_slNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.tot_slColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settot_slNull()
            Me(Me.tableleave_reg.tot_slColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdojNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.dojColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdojNull()
            Me(Me.tableleave_reg.dojColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_nameNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.emp_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_nameNull()
            Me(Me.tableleave_reg.emp_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_codeNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.emp_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_codeNull()
            Me(Me.tableleave_reg.emp_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_idNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.emp_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_idNull()
            Me(Me.tableleave_reg.emp_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IselNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.elColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetelNull()
            Me(Me.tableleave_reg.elColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsclNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.clColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetclNull()
            Me(Me.tableleave_reg.clColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsslNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.slColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetslNull()
            Me(Me.tableleave_reg.slColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismon_idxNull() As Boolean
            Return Me.IsNull(Me.tableleave_reg.mon_idxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmon_idxNull()
            Me(Me.tableleave_reg.mon_idxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iss1Null() As Boolean
            Return Me.IsNull(Me.tableleave_reg.s1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sets1Null()
            Me(Me.tableleave_reg.s1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iss2Null() As Boolean
            Return Me.IsNull(Me.tableleave_reg.s2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sets2Null()
            Me(Me.tableleave_reg.s2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iss3Null() As Boolean
            Return Me.IsNull(Me.tableleave_reg.s3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sets3Null()
            Me(Me.tableleave_reg.s3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd1Null() As Boolean
            Return Me.IsNull(Me.tableleave_reg.d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd1Null()
            Me(Me.tableleave_reg.d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd2Null() As Boolean
            Return Me.IsNull(Me.tableleave_reg.d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd2Null()
            Me(Me.tableleave_reg.d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd3Null() As Boolean
            Return Me.IsNull(Me.tableleave_reg.d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd3Null()
            Me(Me.tableleave_reg.d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iss4Null() As Boolean
            Return Me.IsNull(Me.tableleave_reg.s4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sets4Null()
            Me(Me.tableleave_reg.s4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iss5Null() As Boolean
            Return Me.IsNull(Me.tableleave_reg.s5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sets5Null()
            Me(Me.tableleave_reg.s5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd4Null() As Boolean
            Return Me.IsNull(Me.tableleave_reg.d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd4Null()
            Me(Me.tableleave_reg.d4Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class inspectionRow
        Inherits Global.System.Data.DataRow
        
        Private tableinspection As inspectionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableinspection = CType(Me.Table,inspectionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mon() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.monColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mon' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.monColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cal_basic() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.cal_basicColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cal_basic' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.cal_basicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tot_emp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.tot_empColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_emp' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.tot_empColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ot() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.otColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ot' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.otColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tss() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.tssColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tss' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.tssColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property acc2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.acc2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'acc2' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.acc2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ett() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.ettColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ett' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.ettColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property acc21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.acc21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'acc21' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.acc21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property total() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.totalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'total' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.totalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property exem_sal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.exem_salColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'exem_sal' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.exem_salColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property unexem_sal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.unexem_salColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'unexem_sal' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.unexem_salColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tot_sal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.tot_salColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_sal' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.tot_salColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property exem_emp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.exem_empColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'exem_emp' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.exem_empColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property unexem_emp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.unexem_empColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'unexem_emp' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.unexem_empColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tot_employee_exem() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.tot_employee_exemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_employee_exem' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.tot_employee_exemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.c_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c_name' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.c_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property city() As String
            Get
                Try 
                    Return CType(Me(Me.tableinspection.cityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'city' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.cityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property acc22() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableinspection.acc22Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'acc22' in table 'inspection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableinspection.acc22Column) = value
            End Set
        End Property
        
    End Class
    
End Class
