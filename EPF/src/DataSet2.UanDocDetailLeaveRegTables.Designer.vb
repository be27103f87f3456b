Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class uan_doc_detailDataTable
        Inherits Global.System.Data.TypedTableBase(Of uan_doc_detailRow)
        
        '''<summary>
        '''Occurs when a row is being deleted.
        '''</summary>
        Public Event uan_doc_detailRowDeleting As uan_doc_detailRowChangeEventHandler
        
        '''<summary>
        '''Occurs after a row has been deleted.
        '''</summary>
        Public Event uan_doc_detailRowDeleted As uan_doc_detailRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub Adduan_doc_detailRow(ByVal row As uan_doc_detailRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function Adduan_doc_detailRow( _
                    ByVal c_name As String,  _
                    ByVal address As String,  _
                    ByVal city As String,  _
                    ByVal state As String,  _
                    ByVal email As String,  _
                    ByVal phone As String,  _
                    ByVal emp_code As String,  _
                    ByVal emp_id As String,  _
                    ByVal f_name As String,  _
                    ByVal uan As String,  _
                    ByVal bank As String,  _
                    ByVal acc_no As String,  _
                    ByVal bank_ifsc_code As String,  _
                    ByVal documenttype As String,  _
                    ByVal documentnumber As String,  _
                    ByVal d1 As Double,  _
                    ByVal d2 As Double,  _
                    ByVal s1 As String,  _
                    ByVal emp_name As String,  _
                    ByVal leave_date As String,  _
                    ByVal doj As String,  _
                    ByVal contact As String,  _
                    ByVal pincode As String,  _
                    ByVal pan As String,  _
                    ByVal emp_address As String,  _
                    ByVal c_pin As String,  _
                    ByVal epf_no As String,  _
                    ByVal dob As String,  _
                    ByVal s_name As String) As uan_doc_detailRow
            Dim rowuan_doc_detailRow As uan_doc_detailRow = CType(Me.NewRow,uan_doc_detailRow)
            Dim columnValuesArray() As Object = New Object() {c_name, address, city, state, email, phone, emp_code, emp_id, f_name, uan, bank, acc_no, bank_ifsc_code, documenttype, documentnumber, d1, d2, s1, emp_name, leave_date, doj, contact, pincode, pan, emp_address, c_pin, epf_no, dob, s_name}
            rowuan_doc_detailRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowuan_doc_detailRow)
            Return rowuan_doc_detailRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uan_doc_detailDataTable = CType(MyBase.Clone,uan_doc_detailDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uan_doc_detailDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnc_name = Me.Columns("c_name")
            Me.columnaddress = Me.Columns("address")
            Me.columncity = Me.Columns("city")
            Me.columnstate = Me.Columns("state")
            Me.columnemail = Me.Columns("email")
            Me.columnphone = Me.Columns("phone")
            Me.columnemp_code = Me.Columns("emp_code")
            Me.columnemp_id = Me.Columns("emp_id")
            Me.columnf_name = Me.Columns("f_name")
            Me.columnuan = Me.Columns("uan")
            Me.columnbank = Me.Columns("bank")
            Me.columnacc_no = Me.Columns("acc_no")
            Me.columnbank_ifsc_code = Me.Columns("bank_ifsc_code")
            Me.columndocumenttype = Me.Columns("documenttype")
            Me.columndocumentnumber = Me.Columns("documentnumber")
            Me.columnd1 = Me.Columns("d1")
            Me.columnd2 = Me.Columns("d2")
            Me.columns1 = Me.Columns("s1")
            Me.columnemp_name = Me.Columns("emp_name")
            Me.columnleave_date = Me.Columns("leave_date")
            Me.columndoj = Me.Columns("doj")
            Me.columncontact = Me.Columns("contact")
            Me.columnpincode = Me.Columns("pincode")
            Me.columnpan = Me.Columns("pan")
            Me.columnemp_address = Me.Columns("emp_address")
            Me.columnc_pin = Me.Columns("c_pin")
            Me.columnepf_no = Me.Columns("epf_no")
            Me.columndob = Me.Columns("dob")
            Me.columns_name = Me.Columns("s_name")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnc_name = New Global.System.Data.DataColumn("c_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnc_name)
            Me.columnaddress = New Global.System.Data.DataColumn("address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaddress)
            Me.columncity = New Global.System.Data.DataColumn("city", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncity)
            Me.columnstate = New Global.System.Data.DataColumn("state", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstate)
            Me.columnemail = New Global.System.Data.DataColumn("email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemail)
            Me.columnphone = New Global.System.Data.DataColumn("phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnphone)
            Me.columnemp_code = New Global.System.Data.DataColumn("emp_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_code)
            Me.columnemp_id = New Global.System.Data.DataColumn("emp_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_id)
            Me.columnf_name = New Global.System.Data.DataColumn("f_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnf_name)
            Me.columnuan = New Global.System.Data.DataColumn("uan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuan)
            Me.columnbank = New Global.System.Data.DataColumn("bank", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbank)
            Me.columnacc_no = New Global.System.Data.DataColumn("acc_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnacc_no)
            Me.columnbank_ifsc_code = New Global.System.Data.DataColumn("bank_ifsc_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbank_ifsc_code)
            Me.columndocumenttype = New Global.System.Data.DataColumn("documenttype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndocumenttype)
            Me.columndocumentnumber = New Global.System.Data.DataColumn("documentnumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndocumentnumber)
            Me.columnd1 = New Global.System.Data.DataColumn("d1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd1)
            Me.columnd2 = New Global.System.Data.DataColumn("d2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd2)
            Me.columns1 = New Global.System.Data.DataColumn("s1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columns1)
            Me.columnemp_name = New Global.System.Data.DataColumn("emp_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_name)
            Me.columnleave_date = New Global.System.Data.DataColumn("leave_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnleave_date)
            Me.columndoj = New Global.System.Data.DataColumn("doj", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoj)
            Me.columncontact = New Global.System.Data.DataColumn("contact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontact)
            Me.columnpincode = New Global.System.Data.DataColumn("pincode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpincode)
            Me.columnpan = New Global.System.Data.DataColumn("pan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpan)
            Me.columnemp_address = New Global.System.Data.DataColumn("emp_address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_address)
            Me.columnc_pin = New Global.System.Data.DataColumn("c_pin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnc_pin)
            Me.columnepf_no = New Global.System.Data.DataColumn("epf_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnepf_no)
            Me.columndob = New Global.System.Data.DataColumn("dob", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndob)
            Me.columns_name = New Global.System.Data.DataColumn("s_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columns_name)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Newuan_doc_detailRow() As uan_doc_detailRow
            Return CType(Me.NewRow,uan_doc_detailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uan_doc_detailRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uan_doc_detailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent uan_doc_detailRowChanged(Me, New uan_doc_detailRowChangeEvent(CType(e.Row,uan_doc_detailRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent uan_doc_detailRowChanging(Me, New uan_doc_detailRowChangeEvent(CType(e.Row,uan_doc_detailRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent uan_doc_detailRowDeleted(Me, New uan_doc_detailRowChangeEvent(CType(e.Row,uan_doc_detailRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent uan_doc_detailRowDeleting(Me, New uan_doc_detailRowChangeEvent(CType(e.Row,uan_doc_detailRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Removeuan_doc_detailRow(ByVal row As uan_doc_detailRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DataSet2 = New DataSet2
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "uan_doc_detailDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class leave_regDataTable
        Inherits Global.System.Data.TypedTableBase(Of leave_regRow)
        
        Private columnmon As Global.System.Data.DataColumn
        
        Private columnc_name As Global.System.Data.DataColumn
        
        Private columnaddress As Global.System.Data.DataColumn
        
        Private columntot_cl As Global.System.Data.DataColumn
        
        Private columntot_el As Global.System.Data.DataColumn
        
        Private columntot_sl As Global.System.Data.DataColumn
        
        Private columndoj As Global.System.Data.DataColumn
        
        Private columnemp_name As Global.System.Data.DataColumn
        
        Private columnemp_code As Global.System.Data.DataColumn
        
        Private columnemp_id As Global.System.Data.DataColumn
        
        Private columnel As Global.System.Data.DataColumn
        
        Private columncl As Global.System.Data.DataColumn
        
        Private columnsl As Global.System.Data.DataColumn
        
        Private columnmon_idx As Global.System.Data.DataColumn
        
        Private columns1 As Global.System.Data.DataColumn
        
        Private columns2 As Global.System.Data.DataColumn
        
        Private columns3 As Global.System.Data.DataColumn
        
        Private columnd1 As Global.System.Data.DataColumn
        
        Private columnd2 As Global.System.Data.DataColumn
        
        Private columnd3 As Global.System.Data.DataColumn
        
        Private columns4 As Global.System.Data.DataColumn
        
        Private columns5 As Global.System.Data.DataColumn
        
        Private columnd4 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New
            Me.TableName = "leave_reg"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property monColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property c_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property tot_clColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_cl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property tot_elColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_el
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property tot_slColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_sl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property dojColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoj
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property emp_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property emp_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property emp_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property elColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property clColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property slColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property mon_idxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmon_idx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property s1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columns1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property s2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columns2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property s3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columns3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property d1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property d2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property d3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property s4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columns4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property s5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columns5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property d4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As leave_regRow
            Get
                Return CType(Me.Rows(index),leave_regRow)
            End Get
        End Property
        
        Public Event leave_regRowChanging As leave_regRowChangeEventHandler
        
        Public Event leave_regRowChanged As leave_regRowChangeEventHandler
        
        Public Event leave_regRowDeleting As leave_regRowChangeEventHandler
        
        Public Event leave_regRowDeleted As leave_regRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub Addleave_regRow(ByVal row As leave_regRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function Addleave_regRow( _
                    ByVal mon As String,  _
                    ByVal c_name As String,  _
                    ByVal address As String,  _
                    ByVal tot_cl As Double,  _
                    ByVal tot_el As Double,  _
                    ByVal tot_sl As Double,  _
                    ByVal doj As String,  _
                    ByVal emp_name As String,  _
                    ByVal emp_code As String,  _
                    ByVal emp_id As String,  _
                    ByVal el As Double,  _
                    ByVal cl As Double,  _
                    ByVal sl As Double,  _
                    ByVal mon_idx As String,  _
                    ByVal s1 As String,  _
                    ByVal s2 As String,  _
                    ByVal s3 As String,  _
                    ByVal d1 As Double,  _
                    ByVal d2 As Double,  _
                    ByVal d3 As Double,  _
                    ByVal s4 As String,  _
                    ByVal s5 As String,  _
                    ByVal d4 As Double) As leave_regRow
            Dim rowleave_regRow As leave_regRow = CType(Me.NewRow,leave_regRow)
            Dim columnValuesArray() As Object = New Object() {mon, c_name, address, tot_cl, tot_el, tot_sl, doj, emp_name, emp_code, emp_id, el, cl, sl, mon_idx, s1, s2, s3, d1, d2, d3, s4, s5, d4}
            rowleave_regRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowleave_regRow)
            Return rowleave_regRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As leave_regDataTable = CType(MyBase.Clone,leave_regDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New leave_regDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnmon = Me.Columns("mon")
            Me.columnc_name = Me.Columns("c_name")
            Me.columnaddress = Me.Columns("address")
            Me.columntot_cl = Me.Columns("tot_cl")
            Me.columntot_el = Me.Columns("tot_el")
            Me.columntot_sl = Me.Columns("tot_sl")
            Me.columndoj = Me.Columns("doj")
            Me.columnemp_name = Me.Columns("emp_name")
            Me.columnemp_code = Me.Columns("emp_code")
            Me.columnemp_id = Me.Columns("emp_id")
            Me.columnel = Me.Columns("el")
            Me.columncl = Me.Columns("cl")
            Me.columnsl = Me.Columns("sl")
            Me.columnmon_idx = Me.Columns("mon_idx")
            Me.columns1 = Me.Columns("s1")
            Me.columns2 = Me.Columns("s2")
            Me.columns3 = Me.Columns("s3")
            Me.columnd1 = Me.Columns("d1")
            Me.columnd2 = Me.Columns("d2")
            Me.columnd3 = Me.Columns("d3")
            Me.columns4 = Me.Columns("s4")
            Me.columns5 = Me.Columns("s5")
            Me.columnd4 = Me.Columns("d4")
        End Sub
        
    End Class
    
End Class
