Option Strict Off
Option Explicit On

Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Partial Public Class leave_regDataTable
        Inherits Global.System.Data.TypedTableBase(Of leave_regRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnmon = New Global.System.Data.DataColumn("mon", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmon)
            Me.columnc_name = New Global.System.Data.DataColumn("c_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnc_name)
            Me.columnaddress = New Global.System.Data.DataColumn("address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaddress)
            Me.columntot_cl = New Global.System.Data.DataColumn("tot_cl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_cl)
            Me.columntot_el = New Global.System.Data.DataColumn("tot_el", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_el)
            Me.columntot_sl = New Global.System.Data.DataColumn("tot_sl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_sl)
            Me.columndoj = New Global.System.Data.DataColumn("doj", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoj)
            Me.columnemp_name = New Global.System.Data.DataColumn("emp_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_name)
            Me.columnemp_code = New Global.System.Data.DataColumn("emp_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_code)
            Me.columnemp_id = New Global.System.Data.DataColumn("emp_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_id)
            Me.columnel = New Global.System.Data.DataColumn("el", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnel)
            Me.columncl = New Global.System.Data.DataColumn("cl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncl)
            Me.columnsl = New Global.System.Data.DataColumn("sl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsl)
            Me.columnmon_idx = New Global.System.Data.DataColumn("mon_idx", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmon_idx)
            Me.columns1 = New Global.System.Data.DataColumn("s1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columns1)
            Me.columns2 = New Global.System.Data.DataColumn("s2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columns2)
            Me.columns3 = New Global.System.Data.DataColumn("s3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columns3)
            Me.columnd1 = New Global.System.Data.DataColumn("d1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd1)
            Me.columnd2 = New Global.System.Data.DataColumn("d2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd2)
            Me.columnd3 = New Global.System.Data.DataColumn("d3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd3)
            Me.columns4 = New Global.System.Data.DataColumn("s4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columns4)
            Me.columns5 = New Global.System.Data.DataColumn("s5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columns5)
            Me.columnd4 = New Global.System.Data.DataColumn("d4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd4)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newleave_regRow() As leave_regRow
            Return CType(Me.NewRow,leave_regRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New leave_regRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(leave_regRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent leave_regRowChanged(Me, New leave_regRowChangeEvent(CType(e.Row,leave_regRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent leave_regRowChanging(Me, New leave_regRowChangeEvent(CType(e.Row,leave_regRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent leave_regRowDeleted(Me, New leave_regRowChangeEvent(CType(e.Row,leave_regRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent leave_regRowDeleting(Me, New leave_regRowChangeEvent(CType(e.Row,leave_regRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeleave_regRow(ByVal row As leave_regRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "leave_regDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class inspectionDataTable
        Inherits Global.System.Data.TypedTableBase(Of inspectionRow)
        
        Private columnmon As Global.System.Data.DataColumn
        
        Private columncal_basic As Global.System.Data.DataColumn
        
        Private columntot_emp As Global.System.Data.DataColumn
        
        Private columnot As Global.System.Data.DataColumn
        
        Private columntss As Global.System.Data.DataColumn
        
        Private columnacc2 As Global.System.Data.DataColumn
        
        Private columnett As Global.System.Data.DataColumn
        
        Private columnacc21 As Global.System.Data.DataColumn
        
        Private columntotal As Global.System.Data.DataColumn
        
        Private columnexem_sal As Global.System.Data.DataColumn
        
        Private columnunexem_sal As Global.System.Data.DataColumn
        
        Private columntot_sal As Global.System.Data.DataColumn
        
        Private columnexem_emp As Global.System.Data.DataColumn
        
        Private columnunexem_emp As Global.System.Data.DataColumn
        
        Private columntot_employee_exem As Global.System.Data.DataColumn
        
        Private columnc_name As Global.System.Data.DataColumn
        
        Private columnaddress As Global.System.Data.DataColumn
        
        Private columncity As Global.System.Data.DataColumn
        
        Private columnacc22 As Global.System.Data.DataColumn
        
        Private columncomp_epf As Global.System.Data.DataColumn
        
        Private columnpf_wage As Global.System.Data.DataColumn
        
        Private columnDataColumn22 As Global.System.Data.DataColumn
        
        Private columnDataColumn23 As Global.System.Data.DataColumn
        
        Private columnDataColumn24 As Global.System.Data.DataColumn
        
        Private columnDataColumn25 As Global.System.Data.DataColumn
        
        Private columnDataColumn26 As Global.System.Data.DataColumn
        
        Private columnDataColumn27 As Global.System.Data.DataColumn
        
        Private columnDataColumn28 As Global.System.Data.DataColumn
        
        Private columnDataColumn29 As Global.System.Data.DataColumn
        
        Private columnDataColumn30 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "inspection"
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
        Public ReadOnly Property monColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cal_basicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncal_basic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tot_empColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_emp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property otColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnot
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntss
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property acc2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnacc2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ettColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnett
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property acc21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnacc21
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property exem_salColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnexem_sal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property unexem_salColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnunexem_sal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tot_salColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_sal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property exem_empColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnexem_emp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property unexem_empColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnunexem_emp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tot_employee_exemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_employee_exem
            End Get
        End Property
        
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
        Public ReadOnly Property acc22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnacc22
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property comp_epfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomp_epf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pf_wageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpf_wage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn22
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn26
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn27
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn28
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn29
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn30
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As inspectionRow
            Get
                Return CType(Me.Rows(index),inspectionRow)
            End Get
        End Property
        
        Public Event inspectionRowChanging As inspectionRowChangeEventHandler
        
        Public Event inspectionRowChanged As inspectionRowChangeEventHandler
        
        Public Event inspectionRowDeleting As inspectionRowChangeEventHandler
        
        Public Event inspectionRowDeleted As inspectionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddinspectionRow(ByVal row As inspectionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddinspectionRow(ByVal mon As String, ByVal cal_basic As Decimal, ByVal tot_emp As Decimal, ByVal ot As Decimal, ByVal tss As Decimal, ByVal acc2 As Decimal, ByVal ett As Decimal, ByVal acc21 As Decimal, ByVal total As Decimal, ByVal exem_sal As Decimal, ByVal unexem_sal As Decimal, ByVal tot_sal As Decimal, ByVal exem_emp As Decimal, ByVal unexem_emp As Decimal, ByVal tot_employee_exem As String, ByVal c_name As String, ByVal address As String, ByVal city As String, ByVal acc22 As Decimal, ByVal comp_epf As String, ByVal pf_wage As Double, ByVal DataColumn22 As String, ByVal DataColumn23 As String, ByVal DataColumn24 As String, ByVal DataColumn25 As String, ByVal DataColumn26 As String, ByVal DataColumn27 As String, ByVal DataColumn28 As String, ByVal DataColumn29 As String, ByVal DataColumn30 As String) As inspectionRow
            Dim rowinspectionRow As inspectionRow = CType(Me.NewRow,inspectionRow)
            Dim columnValuesArray() As Object = New Object() {mon, cal_basic, tot_emp, ot, tss, acc2, ett, acc21, total, exem_sal, unexem_sal, tot_sal, exem_emp, unexem_emp, tot_employee_exem, c_name, address, city, acc22, comp_epf, pf_wage, DataColumn22, DataColumn23, DataColumn24, DataColumn25, DataColumn26, DataColumn27, DataColumn28, DataColumn29, DataColumn30}
            rowinspectionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowinspectionRow)
            Return rowinspectionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As inspectionDataTable = CType(MyBase.Clone,inspectionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New inspectionDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnmon = MyBase.Columns("mon")
            Me.columncal_basic = MyBase.Columns("cal_basic")
            Me.columntot_emp = MyBase.Columns("tot_emp")
            Me.columnot = MyBase.Columns("ot")
            Me.columntss = MyBase.Columns("tss")
            Me.columnacc2 = MyBase.Columns("acc2")
            Me.columnett = MyBase.Columns("ett")
            Me.columnacc21 = MyBase.Columns("acc21")
            Me.columntotal = MyBase.Columns("total")
            Me.columnexem_sal = MyBase.Columns("exem_sal")
            Me.columnunexem_sal = MyBase.Columns("unexem_sal")
            Me.columntot_sal = MyBase.Columns("tot_sal")
            Me.columnexem_emp = MyBase.Columns("exem_emp")
            Me.columnunexem_emp = MyBase.Columns("unexem_emp")
            Me.columntot_employee_exem = MyBase.Columns("tot_employee_exem")
            Me.columnc_name = MyBase.Columns("c_name")
            Me.columnaddress = MyBase.Columns("address")
            Me.columncity = MyBase.Columns("city")
            Me.columnacc22 = MyBase.Columns("acc22")
            Me.columncomp_epf = MyBase.Columns("comp_epf")
            Me.columnpf_wage = MyBase.Columns("pf_wage")
            Me.columnDataColumn22 = MyBase.Columns("DataColumn22")
            Me.columnDataColumn23 = MyBase.Columns("DataColumn23")
            Me.columnDataColumn24 = MyBase.Columns("DataColumn24")
            Me.columnDataColumn25 = MyBase.Columns("DataColumn25")
            Me.columnDataColumn26 = MyBase.Columns("DataColumn26")
            Me.columnDataColumn27 = MyBase.Columns("DataColumn27")
            Me.columnDataColumn28 = MyBase.Columns("DataColumn28")
            Me.columnDataColumn29 = MyBase.Columns("DataColumn29")
            Me.columnDataColumn30 = MyBase.Columns("DataColumn30")
        End Sub
        
    End Class
    
End Class
