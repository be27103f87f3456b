Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class salary_register_nRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c9() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c9' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c10() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c10' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c11() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c11' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c12() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c12' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c13() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c13' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c14() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c14' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c15() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c15' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c16() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c16' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c17() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c17' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c18() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c18' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c19() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c19' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c20() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c20' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c10_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c10_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c10_name' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c10_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c4_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c4_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c4_name' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c4_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c5_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c5_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c5_1' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c5_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c_name' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property c_address() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.c_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'c_address' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.c_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn3() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.DataColumn3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn3' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.DataColumn3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn4() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.DataColumn4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn4' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.DataColumn4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn5() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.DataColumn5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn5' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.DataColumn5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn6() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.DataColumn6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn6' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.DataColumn6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn7() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.DataColumn7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn7' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.DataColumn7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn8() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.DataColumn8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn8' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.DataColumn8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn9() As String
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.DataColumn9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn9' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.DataColumn9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property logo1() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.logo1Column),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'logo1' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.logo1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property logo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablesalary_register_n.logoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'logo' in table 'salary_register_n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesalary_register_n.logoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc1Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc1Null()
            Me(Me.tablesalary_register_n.c1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc2Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc2Null()
            Me(Me.tablesalary_register_n.c2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc3Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc3Null()
            Me(Me.tablesalary_register_n.c3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc4Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc4Null()
            Me(Me.tablesalary_register_n.c4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc5Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc5Null()
            Me(Me.tablesalary_register_n.c5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc6Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc6Null()
            Me(Me.tablesalary_register_n.c6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc7Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc7Null()
            Me(Me.tablesalary_register_n.c7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc8Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc8Null()
            Me(Me.tablesalary_register_n.c8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc9Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc9Null()
            Me(Me.tablesalary_register_n.c9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc10Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc10Null()
            Me(Me.tablesalary_register_n.c10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc11Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc11Null()
            Me(Me.tablesalary_register_n.c11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc12Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc12Null()
            Me(Me.tablesalary_register_n.c12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc13Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc13Null()
            Me(Me.tablesalary_register_n.c13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc14Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc14Null()
            Me(Me.tablesalary_register_n.c14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc15Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc15Null()
            Me(Me.tablesalary_register_n.c15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc16Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc16Null()
            Me(Me.tablesalary_register_n.c16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc17Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c17Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc17Null()
            Me(Me.tablesalary_register_n.c17Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc18Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c18Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc18Null()
            Me(Me.tablesalary_register_n.c18Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc19Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc19Null()
            Me(Me.tablesalary_register_n.c19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc20Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c20Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc20Null()
            Me(Me.tablesalary_register_n.c20Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc10_nameNull() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c10_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc10_nameNull()
            Me(Me.tablesalary_register_n.c10_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc4_nameNull() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c4_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc4_nameNull()
            Me(Me.tablesalary_register_n.c4_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc5_1Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c5_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc5_1Null()
            Me(Me.tablesalary_register_n.c5_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc_nameNull() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc_nameNull()
            Me(Me.tablesalary_register_n.c_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isc_addressNull() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.c_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setc_addressNull()
            Me(Me.tablesalary_register_n.c_addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn3Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.DataColumn3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn3Null()
            Me(Me.tablesalary_register_n.DataColumn3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn4Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.DataColumn4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn4Null()
            Me(Me.tablesalary_register_n.DataColumn4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn5Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.DataColumn5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn5Null()
            Me(Me.tablesalary_register_n.DataColumn5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn6Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.DataColumn6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn6Null()
            Me(Me.tablesalary_register_n.DataColumn6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn7Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.DataColumn7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn7Null()
            Me(Me.tablesalary_register_n.DataColumn7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn8Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.DataColumn8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn8Null()
            Me(Me.tablesalary_register_n.DataColumn8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataColumn9Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.DataColumn9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataColumn9Null()
            Me(Me.tablesalary_register_n.DataColumn9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islogo1Null() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.logo1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlogo1Null()
            Me(Me.tablesalary_register_n.logo1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslogoNull() As Boolean
            Return Me.IsNull(Me.tablesalary_register_n.logoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlogoNull()
            Me(Me.tablesalary_register_n.logoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
