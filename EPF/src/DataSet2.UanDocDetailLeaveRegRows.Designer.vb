Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class uan_doc_detailRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property acc_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.acc_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'acc_no' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.acc_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bank_ifsc_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.bank_ifsc_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bank_ifsc_code' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.bank_ifsc_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property documenttype() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.documenttypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'documenttype' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.documenttypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property documentnumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.documentnumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'documentnumber' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.documentnumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.d1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd1' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.d1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.d2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd2' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.d2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property s1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.s1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 's1' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.s1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emp_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.emp_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_name' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.emp_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property leave_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.leave_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'leave_date' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.leave_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property doj() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.dojColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'doj' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.dojColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property contact() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.contactColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contact' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.contactColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pincode() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.pincodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pincode' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.pincodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pan() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.panColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pan' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.panColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emp_address() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.emp_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_address' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.emp_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c_pin() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.c_pinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c_pin' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.c_pinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property epf_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.epf_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'epf_no' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.epf_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dob() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.dobColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dob' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.dobColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property s_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuan_doc_detail.s_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 's_name' in table 'uan_doc_detail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuan_doc_detail.s_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc_nameNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.c_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc_nameNull()
            Me(Me.tableuan_doc_detail.c_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaddressNull()
            Me(Me.tableuan_doc_detail.addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscityNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.cityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcityNull()
            Me(Me.tableuan_doc_detail.cityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstateNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.stateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstateNull()
            Me(Me.tableuan_doc_detail.stateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsemailNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetemailNull()
            Me(Me.tableuan_doc_detail.emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsphoneNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.phoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetphoneNull()
            Me(Me.tableuan_doc_detail.phoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_codeNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.emp_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_codeNull()
            Me(Me.tableuan_doc_detail.emp_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_idNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.emp_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_idNull()
            Me(Me.tableuan_doc_detail.emp_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isf_nameNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.f_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setf_nameNull()
            Me(Me.tableuan_doc_detail.f_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsuanNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.uanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetuanNull()
            Me(Me.tableuan_doc_detail.uanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbankNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.bankColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbankNull()
            Me(Me.tableuan_doc_detail.bankColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isacc_noNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.acc_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setacc_noNull()
            Me(Me.tableuan_doc_detail.acc_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbank_ifsc_codeNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.bank_ifsc_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbank_ifsc_codeNull()
            Me(Me.tableuan_doc_detail.bank_ifsc_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdocumenttypeNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.documenttypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdocumenttypeNull()
            Me(Me.tableuan_doc_detail.documenttypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdocumentnumberNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.documentnumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdocumentnumberNull()
            Me(Me.tableuan_doc_detail.documentnumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd1Null() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd1Null()
            Me(Me.tableuan_doc_detail.d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd2Null() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd2Null()
            Me(Me.tableuan_doc_detail.d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iss1Null() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.s1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sets1Null()
            Me(Me.tableuan_doc_detail.s1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_nameNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.emp_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_nameNull()
            Me(Me.tableuan_doc_detail.emp_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isleave_dateNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.leave_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setleave_dateNull()
            Me(Me.tableuan_doc_detail.leave_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdojNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.dojColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdojNull()
            Me(Me.tableuan_doc_detail.dojColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscontactNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.contactColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcontactNull()
            Me(Me.tableuan_doc_detail.contactColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspincodeNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.pincodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpincodeNull()
            Me(Me.tableuan_doc_detail.pincodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspanNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.panColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpanNull()
            Me(Me.tableuan_doc_detail.panColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemp_addressNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.emp_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemp_addressNull()
            Me(Me.tableuan_doc_detail.emp_addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc_pinNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.c_pinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc_pinNull()
            Me(Me.tableuan_doc_detail.c_pinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isepf_noNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.epf_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setepf_noNull()
            Me(Me.tableuan_doc_detail.epf_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdobNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.dobColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdobNull()
            Me(Me.tableuan_doc_detail.dobColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iss_nameNull() As Boolean
            Return Me.IsNull(Me.tableuan_doc_detail.s_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sets_nameNull()
            Me(Me.tableuan_doc_detail.s_nameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class leave_regRow
        Inherits Global.System.Data.DataRow
        
        Private tableleave_reg As leave_regDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableleave_reg = CType(Me.Table,leave_regDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mon() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.monColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mon' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.monColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.c_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c_name' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.c_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tot_cl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.tot_clColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_cl' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.tot_clColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tot_el() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.tot_elColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_el' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.tot_elColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tot_sl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.tot_slColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_sl' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.tot_slColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property doj() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.dojColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'doj' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.dojColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emp_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.emp_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_name' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.emp_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property emp_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableleave_reg.emp_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_code' in table 'leave_reg' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableleave_reg.emp_codeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
