Option Strict Off
Option Explicit On

Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sal_registerRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn26() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn26Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn26' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn27() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn27Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn27' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn28() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn28Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn28' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn29' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn30() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn30Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn30' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn31() As String
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn31Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn31' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ctc() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.ctcColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ctc' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.ctcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn33() As String
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn33Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn33' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn34() As String
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn34Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn34' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn35() As String
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn35Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn35' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn36() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.DataColumn36Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn36' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.DataColumn36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property logo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablesal_register.logoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'logo' in table 'sal_register' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesal_register.logoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsarrearNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.arrearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetarrearNull()
            Me(Me.tablesal_register.arrearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsotNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.otColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetotNull()
            Me(Me.tablesal_register.otColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsettNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.ettColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetettNull()
            Me(Me.tablesal_register.ettColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstssNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.tssColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettssNull()
            Me(Me.tablesal_register.tssColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isgross_salNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.gross_salColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setgross_salNull()
            Me(Me.tablesal_register.gross_salColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_daysNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.p_daysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_daysNull()
            Me(Me.tablesal_register.p_daysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isw_daysNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.w_daysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setw_daysNull()
            Me(Me.tablesal_register.w_daysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isw_offNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.w_offColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setw_offNull()
            Me(Me.tablesal_register.w_offColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_nameNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.emp_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_nameNull()
            Me(Me.tablesal_register.emp_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isf_nameNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.f_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setf_nameNull()
            Me(Me.tablesal_register.f_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdesignationNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.designationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdesignationNull()
            Me(Me.tablesal_register.designationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdepartmentNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.departmentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdepartmentNull()
            Me(Me.tablesal_register.departmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbasic_payNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.basic_payColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbasic_payNull()
            Me(Me.tablesal_register.basic_payColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsesiNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.esiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetesiNull()
            Me(Me.tablesal_register.esiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc_nameNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.c_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc_nameNull()
            Me(Me.tablesal_register.c_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tablesal_register.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc_epfNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.c_epfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc_epfNull()
            Me(Me.tablesal_register.c_epfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc_esiNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.c_esiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc_esiNull()
            Me(Me.tablesal_register.c_esiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn19Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn19Null()
            Me(Me.tablesal_register.DataColumn19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn20Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn20Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn20Null()
            Me(Me.tablesal_register.DataColumn20Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn21Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn21Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn21Null()
            Me(Me.tablesal_register.DataColumn21Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscodeNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcodeNull()
            Me(Me.tablesal_register.codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn23Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn23Null()
            Me(Me.tablesal_register.DataColumn23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn24Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn24Null()
            Me(Me.tablesal_register.DataColumn24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn25Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn25Null()
            Me(Me.tablesal_register.DataColumn25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn26Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn26Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn26Null()
            Me(Me.tablesal_register.DataColumn26Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn27Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn27Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn27Null()
            Me(Me.tablesal_register.DataColumn27Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn28Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn28Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn28Null()
            Me(Me.tablesal_register.DataColumn28Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn29Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn29Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn29Null()
            Me(Me.tablesal_register.DataColumn29Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn30Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn30Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn30Null()
            Me(Me.tablesal_register.DataColumn30Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn31Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn31Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn31Null()
            Me(Me.tablesal_register.DataColumn31Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsctcNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.ctcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetctcNull()
            Me(Me.tablesal_register.ctcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn33Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn33Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn33Null()
            Me(Me.tablesal_register.DataColumn33Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn34Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn34Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn34Null()
            Me(Me.tablesal_register.DataColumn34Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn35Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn35Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn35Null()
            Me(Me.tablesal_register.DataColumn35Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn36Null() As Boolean
            Return Me.IsNull(Me.tablesal_register.DataColumn36Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn36Null()
            Me(Me.tablesal_register.DataColumn36Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslogoNull() As Boolean
            Return Me.IsNull(Me.tablesal_register.logoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlogoNull()
            Me(Me.tablesal_register.logoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class uan_doc_detailRow
        Inherits Global.System.Data.DataRow
        
        Private tableuan_doc_detail As uan_doc_detailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuan_doc_detail = CType(Me.Table,uan_doc_detailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.c_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c_name' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.c_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property city() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.cityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'city' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.cityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property state() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'state' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property email() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'email' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phone() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.phoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phone' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.phoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emp_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.emp_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_code' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.emp_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emp_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.emp_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_id' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.emp_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property f_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.f_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'f_name' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.f_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property uan() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.uanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'uan' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.uanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bank() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.bankColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bank' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.bankColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
