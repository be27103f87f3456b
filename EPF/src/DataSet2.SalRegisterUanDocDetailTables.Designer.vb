Option Strict Off
Option Explicit On

Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sal_registerDataTable
        Inherits Global.System.Data.TypedTableBase(Of sal_registerRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addsal_registerRow(ByVal row As sal_registerRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addsal_registerRow( _
                    ByVal arrear As Double,  _
                    ByVal ot As Double,  _
                    ByVal ett As Double,  _
                    ByVal tss As Double,  _
                    ByVal gross_sal As Double,  _
                    ByVal p_days As Double,  _
                    ByVal w_days As Double,  _
                    ByVal w_off As Decimal,  _
                    ByVal emp_name As String,  _
                    ByVal f_name As String,  _
                    ByVal designation As String,  _
                    ByVal department As String,  _
                    ByVal basic_pay As Double,  _
                    ByVal esi As Double,  _
                    ByVal c_name As String,  _
                    ByVal address As String,  _
                    ByVal c_epf As String,  _
                    ByVal c_esi As String,  _
                    ByVal DataColumn19 As String,  _
                    ByVal DataColumn20 As String,  _
                    ByVal DataColumn21 As String,  _
                    ByVal code As String,  _
                    ByVal DataColumn23 As String,  _
                    ByVal DataColumn24 As String,  _
                    ByVal DataColumn25 As String,  _
                    ByVal DataColumn26 As Double,  _
                    ByVal DataColumn27 As Decimal,  _
                    ByVal DataColumn28 As Decimal,  _
                    ByVal DataColumn29 As Decimal,  _
                    ByVal DataColumn30 As Double,  _
                    ByVal DataColumn31 As String,  _
                    ByVal ctc As Double,  _
                    ByVal DataColumn33 As String,  _
                    ByVal DataColumn34 As String,  _
                    ByVal DataColumn35 As String,  _
                    ByVal DataColumn36 As Double,  _
                    ByVal logo() As Byte) As sal_registerRow
            Dim rowsal_registerRow As sal_registerRow = CType(Me.NewRow, sal_registerRow)
            Dim columnValuesArray() As Object = New Object() {arrear, ot, ett, tss, gross_sal, p_days, w_days, w_off, emp_name, f_name, designation, department, basic_pay, esi, c_name, address, c_epf, c_esi, DataColumn19, DataColumn20, DataColumn21, code, DataColumn23, DataColumn24, DataColumn25, DataColumn26, DataColumn27, DataColumn28, DataColumn29, DataColumn30, DataColumn31, ctc, DataColumn33, DataColumn34, DataColumn35, DataColumn36, logo}
            rowsal_registerRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowsal_registerRow)
            Return rowsal_registerRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As sal_registerDataTable = CType(MyBase.Clone, sal_registerDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New sal_registerDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnarrear = MyBase.Columns("arrear")
            Me.columnot = MyBase.Columns("ot")
            Me.columnett = MyBase.Columns("ett")
            Me.columntss = MyBase.Columns("tss")
            Me.columngross_sal = MyBase.Columns("gross_sal")
            Me.columnp_days = MyBase.Columns("p_days")
            Me.columnw_days = MyBase.Columns("w_days")
            Me.columnw_off = MyBase.Columns("w_off")
            Me.columnemp_name = MyBase.Columns("emp_name")
            Me.columnf_name = MyBase.Columns("f_name")
            Me.columndesignation = MyBase.Columns("designation")
            Me.columndepartment = MyBase.Columns("department")
            Me.columnbasic_pay = MyBase.Columns("basic_pay")
            Me.columnesi = MyBase.Columns("esi")
            Me.columnc_name = MyBase.Columns("c_name")
            Me.columnaddress = MyBase.Columns("address")
            Me.columnc_epf = MyBase.Columns("c_epf")
            Me.columnc_esi = MyBase.Columns("c_esi")
            Me.columnDataColumn19 = MyBase.Columns("DataColumn19")
            Me.columnDataColumn20 = MyBase.Columns("DataColumn20")
            Me.columnDataColumn21 = MyBase.Columns("DataColumn21")
            Me.columncode = MyBase.Columns("code")
            Me.columnDataColumn23 = MyBase.Columns("DataColumn23")
            Me.columnDataColumn24 = MyBase.Columns("DataColumn24")
            Me.columnDataColumn25 = MyBase.Columns("DataColumn25")
            Me.columnDataColumn26 = MyBase.Columns("DataColumn26")
            Me.columnDataColumn27 = MyBase.Columns("DataColumn27")
            Me.columnDataColumn28 = MyBase.Columns("DataColumn28")
            Me.columnDataColumn29 = MyBase.Columns("DataColumn29")
            Me.columnDataColumn30 = MyBase.Columns("DataColumn30")
            Me.columnDataColumn31 = MyBase.Columns("DataColumn31")
            Me.columnctc = MyBase.Columns("ctc")
            Me.columnDataColumn33 = MyBase.Columns("DataColumn33")
            Me.columnDataColumn34 = MyBase.Columns("DataColumn34")
            Me.columnDataColumn35 = MyBase.Columns("DataColumn35")
            Me.columnDataColumn36 = MyBase.Columns("DataColumn36")
            Me.columnlogo = MyBase.Columns("logo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnarrear = New Global.System.Data.DataColumn("arrear", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnarrear)
            Me.columnot = New Global.System.Data.DataColumn("ot", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnot)
            Me.columnett = New Global.System.Data.DataColumn("ett", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnett)
            Me.columntss = New Global.System.Data.DataColumn("tss", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntss)
            Me.columngross_sal = New Global.System.Data.DataColumn("gross_sal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngross_sal)
            Me.columnp_days = New Global.System.Data.DataColumn("p_days", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnp_days)
            Me.columnw_days = New Global.System.Data.DataColumn("w_days", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnw_days)
            Me.columnw_off = New Global.System.Data.DataColumn("w_off", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnw_off)
            Me.columnemp_name = New Global.System.Data.DataColumn("emp_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_name)
            Me.columnf_name = New Global.System.Data.DataColumn("f_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnf_name)
            Me.columndesignation = New Global.System.Data.DataColumn("designation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndesignation)
            Me.columndepartment = New Global.System.Data.DataColumn("department", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndepartment)
            Me.columnbasic_pay = New Global.System.Data.DataColumn("basic_pay", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbasic_pay)
            Me.columnesi = New Global.System.Data.DataColumn("esi", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnesi)
            Me.columnc_name = New Global.System.Data.DataColumn("c_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnc_name)
            Me.columnaddress = New Global.System.Data.DataColumn("address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaddress)
            Me.columnc_epf = New Global.System.Data.DataColumn("c_epf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnc_epf)
            Me.columnc_esi = New Global.System.Data.DataColumn("c_esi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnc_esi)
            Me.columnDataColumn19 = New Global.System.Data.DataColumn("DataColumn19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn19)
            Me.columnDataColumn20 = New Global.System.Data.DataColumn("DataColumn20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn20)
            Me.columnDataColumn21 = New Global.System.Data.DataColumn("DataColumn21", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn21)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columnDataColumn23 = New Global.System.Data.DataColumn("DataColumn23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn23)
            Me.columnDataColumn24 = New Global.System.Data.DataColumn("DataColumn24", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn24)
            Me.columnDataColumn25 = New Global.System.Data.DataColumn("DataColumn25", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn25)
            Me.columnDataColumn26 = New Global.System.Data.DataColumn("DataColumn26", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn26)
            Me.columnDataColumn27 = New Global.System.Data.DataColumn("DataColumn27", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn27)
            Me.columnDataColumn28 = New Global.System.Data.DataColumn("DataColumn28", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn28)
            Me.columnDataColumn29 = New Global.System.Data.DataColumn("DataColumn29", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn29)
            Me.columnDataColumn30 = New Global.System.Data.DataColumn("DataColumn30", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn30)
            Me.columnDataColumn31 = New Global.System.Data.DataColumn("DataColumn31", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn31)
            Me.columnctc = New Global.System.Data.DataColumn("ctc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnctc)
            Me.columnDataColumn33 = New Global.System.Data.DataColumn("DataColumn33", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn33)
            Me.columnDataColumn34 = New Global.System.Data.DataColumn("DataColumn34", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn34)
            Me.columnDataColumn35 = New Global.System.Data.DataColumn("DataColumn35", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn35)
            Me.columnDataColumn36 = New Global.System.Data.DataColumn("DataColumn36", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataColumn36)
            Me.columnlogo = New Global.System.Data.DataColumn("logo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlogo)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newsal_registerRow() As sal_registerRow
            Return CType(Me.NewRow, sal_registerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New sal_registerRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(sal_registerRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.sal_registerRowChangedEvent) Is Nothing) Then
                RaiseEvent sal_registerRowChanged(Me, New sal_registerRowChangeEvent(CType(e.Row, sal_registerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.sal_registerRowChangingEvent) Is Nothing) Then
                RaiseEvent sal_registerRowChanging(Me, New sal_registerRowChangeEvent(CType(e.Row, sal_registerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.sal_registerRowDeletedEvent) Is Nothing) Then
                RaiseEvent sal_registerRowDeleted(Me, New sal_registerRowChangeEvent(CType(e.Row, sal_registerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.sal_registerRowDeletingEvent) Is Nothing) Then
                RaiseEvent sal_registerRowDeleting(Me, New sal_registerRowChangeEvent(CType(e.Row, sal_registerRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removesal_registerRow(ByVal row As sal_registerRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSet2 = New DataSet2()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "sal_registerDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
        
        Private Sub sal_registerDataTable_sal_registerRowChanging(ByVal sender As Object, ByVal e As sal_registerRowChangeEvent) Handles Me.sal_registerRowChanging
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class uan_doc_detailDataTable
        Inherits Global.System.Data.TypedTableBase(Of uan_doc_detailRow)
        
        Private columnc_name As Global.System.Data.DataColumn
        
        Private columnaddress As Global.System.Data.DataColumn
        
        Private columncity As Global.System.Data.DataColumn
        
        Private columnstate As Global.System.Data.DataColumn
        
        Private columnemail As Global.System.Data.DataColumn
        
        Private columnphone As Global.System.Data.DataColumn
        
        Private columnemp_code As Global.System.Data.DataColumn
        
        Private columnemp_id As Global.System.Data.DataColumn
        
        Private columnf_name As Global.System.Data.DataColumn
        
        Private columnuan As Global.System.Data.DataColumn
        
        Private columnbank As Global.System.Data.DataColumn
        
        Private columnacc_no As Global.System.Data.DataColumn
        
        Private columnbank_ifsc_code As Global.System.Data.DataColumn
        
        Private columndocumenttype As Global.System.Data.DataColumn
        
        Private columndocumentnumber As Global.System.Data.DataColumn
        
        Private columnd1 As Global.System.Data.DataColumn
        
        Private columnd2 As Global.System.Data.DataColumn
        
        Private columns1 As Global.System.Data.DataColumn
        
        Private columnemp_name As Global.System.Data.DataColumn
        
        Private columnleave_date As Global.System.Data.DataColumn
        
        Private columndoj As Global.System.Data.DataColumn
        
        Private columncontact As Global.System.Data.DataColumn
        
        Private columnpincode As Global.System.Data.DataColumn
        
        Private columnpan As Global.System.Data.DataColumn
        
        Private columnemp_address As Global.System.Data.DataColumn
        
        Private columnc_pin As Global.System.Data.DataColumn
        
        Private columnepf_no As Global.System.Data.DataColumn
        
        Private columndob As Global.System.Data.DataColumn
        
        Private columns_name As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uan_doc_detail"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property c_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property phoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnphone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emp_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emp_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property f_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnf_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property uanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnuan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property bankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbank
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property acc_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnacc_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property bank_ifsc_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbank_ifsc_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property documenttypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndocumenttype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property documentnumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndocumentnumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property s1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columns1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emp_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property leave_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnleave_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dojColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoj
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property contactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncontact
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pincodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpincode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property panColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emp_addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_address
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property c_pinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc_pin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property epf_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnepf_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndob
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property s_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columns_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As uan_doc_detailRow
            Get
                Return CType(Me.Rows(index),uan_doc_detailRow)
            End Get
        End Property
        
        Public Event uan_doc_detailRowChanging As uan_doc_detailRowChangeEventHandler
        
        Public Event uan_doc_detailRowChanged As uan_doc_detailRowChangeEventHandler
        
    End Class
    
End Class
