Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet2"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DataSet2
    Inherits Global.System.Data.DataSet
    
    Private tablesal_register As sal_registerDataTable
    
    Private tableuan_doc_detail As uan_doc_detailDataTable
    
    Private tableleave_reg As leave_regDataTable
    
    Private tableinspection As inspectionDataTable
    
    Private tableleave_wage As leave_wageDataTable
    
    Private tableesi_inspection As esi_inspectionDataTable
    
    Private tablesalary_register_n As salary_register_nDataTable
    
    Private tableesi_detail As esi_detailDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As System.String = CType(info.GetValue("XmlSchema", GetType(Global.System.String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("sal_register")) Is Nothing) Then
                MyBase.Tables.Add(New sal_registerDataTable(ds.Tables("sal_register")))
            End If
            If (Not (ds.Tables("uan_doc_detail")) Is Nothing) Then
                MyBase.Tables.Add(New uan_doc_detailDataTable(ds.Tables("uan_doc_detail")))
            End If
            If (Not (ds.Tables("leave_reg")) Is Nothing) Then
                MyBase.Tables.Add(New leave_regDataTable(ds.Tables("leave_reg")))
            End If
            If (Not (ds.Tables("inspection")) Is Nothing) Then
                MyBase.Tables.Add(New inspectionDataTable(ds.Tables("inspection")))
            End If
            If (Not (ds.Tables("leave_wage")) Is Nothing) Then
                MyBase.Tables.Add(New leave_wageDataTable(ds.Tables("leave_wage")))
            End If
            If (Not (ds.Tables("esi_inspection")) Is Nothing) Then
                MyBase.Tables.Add(New esi_inspectionDataTable(ds.Tables("esi_inspection")))
            End If
            If (Not (ds.Tables("salary_register_n")) Is Nothing) Then
                MyBase.Tables.Add(New salary_register_nDataTable(ds.Tables("salary_register_n")))
            End If
            If (Not (ds.Tables("esi_detail")) Is Nothing) Then
                MyBase.Tables.Add(New esi_detailDataTable(ds.Tables("esi_detail")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sal_register() As sal_registerDataTable
        Get
            Return Me.tablesal_register
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property uan_doc_detail() As uan_doc_detailDataTable
        Get
            Return Me.tableuan_doc_detail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property leave_reg() As leave_regDataTable
        Get
            Return Me.tableleave_reg
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property inspection() As inspectionDataTable
        Get
            Return Me.tableinspection
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property leave_wage() As leave_wageDataTable
        Get
            Return Me.tableleave_wage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property esi_inspection() As esi_inspectionDataTable
        Get
            Return Me.tableesi_inspection
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property salary_register_n() As salary_register_nDataTable
        Get
            Return Me.tablesalary_register_n
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property esi_detail() As esi_detailDataTable
        Get
            Return Me.tableesi_detail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSet2 = CType(MyBase.Clone,DataSet2)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("sal_register")) Is Nothing) Then
                MyBase.Tables.Add(New sal_registerDataTable(ds.Tables("sal_register")))
            End If
            If (Not (ds.Tables("uan_doc_detail")) Is Nothing) Then
                MyBase.Tables.Add(New uan_doc_detailDataTable(ds.Tables("uan_doc_detail")))
            End If
            If (Not (ds.Tables("leave_reg")) Is Nothing) Then
                MyBase.Tables.Add(New leave_regDataTable(ds.Tables("leave_reg")))
            End If
            If (Not (ds.Tables("inspection")) Is Nothing) Then
                MyBase.Tables.Add(New inspectionDataTable(ds.Tables("inspection")))
            End If
            If (Not (ds.Tables("leave_wage")) Is Nothing) Then
                MyBase.Tables.Add(New leave_wageDataTable(ds.Tables("leave_wage")))
            End If
            If (Not (ds.Tables("esi_inspection")) Is Nothing) Then
                MyBase.Tables.Add(New esi_inspectionDataTable(ds.Tables("esi_inspection")))
            End If
            If (Not (ds.Tables("salary_register_n")) Is Nothing) Then
                MyBase.Tables.Add(New salary_register_nDataTable(ds.Tables("salary_register_n")))
            End If
            If (Not (ds.Tables("esi_detail")) Is Nothing) Then
                MyBase.Tables.Add(New esi_detailDataTable(ds.Tables("esi_detail")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablesal_register = CType(MyBase.Tables("sal_register"),sal_registerDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesal_register) Is Nothing) Then
                Me.tablesal_register.InitVars
            End If
        End If
        Me.tableuan_doc_detail = CType(MyBase.Tables("uan_doc_detail"),uan_doc_detailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuan_doc_detail) Is Nothing) Then
                Me.tableuan_doc_detail.InitVars
            End If
        End If
        Me.tableleave_reg = CType(MyBase.Tables("leave_reg"),leave_regDataTable)
        If (initTable = true) Then
            If (Not (Me.tableleave_reg) Is Nothing) Then
                Me.tableleave_reg.InitVars
            End If
        End If
        Me.tableinspection = CType(MyBase.Tables("inspection"),inspectionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableinspection) Is Nothing) Then
                Me.tableinspection.InitVars
            End If
        End If
        Me.tableleave_wage = CType(MyBase.Tables("leave_wage"),leave_wageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableleave_wage) Is Nothing) Then
                Me.tableleave_wage.InitVars
            End If
        End If
        Me.tableesi_inspection = CType(MyBase.Tables("esi_inspection"),esi_inspectionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableesi_inspection) Is Nothing) Then
                Me.tableesi_inspection.InitVars
            End If
        End If
        Me.tablesalary_register_n = CType(MyBase.Tables("salary_register_n"),salary_register_nDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesalary_register_n) Is Nothing) Then
                Me.tablesalary_register_n.InitVars
            End If
        End If
        Me.tableesi_detail = CType(MyBase.Tables("esi_detail"),esi_detailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableesi_detail) Is Nothing) Then
                Me.tableesi_detail.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSet2"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet2.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablesal_register = New sal_registerDataTable()
        MyBase.Tables.Add(Me.tablesal_register)
        Me.tableuan_doc_detail = New uan_doc_detailDataTable()
        MyBase.Tables.Add(Me.tableuan_doc_detail)
        Me.tableleave_reg = New leave_regDataTable()
        MyBase.Tables.Add(Me.tableleave_reg)
        Me.tableinspection = New inspectionDataTable()
        MyBase.Tables.Add(Me.tableinspection)
        Me.tableleave_wage = New leave_wageDataTable()
        MyBase.Tables.Add(Me.tableleave_wage)
        Me.tableesi_inspection = New esi_inspectionDataTable()
        MyBase.Tables.Add(Me.tableesi_inspection)
        Me.tablesalary_register_n = New salary_register_nDataTable()
        MyBase.Tables.Add(Me.tablesalary_register_n)
        Me.tableesi_detail = New esi_detailDataTable()
        MyBase.Tables.Add(Me.tableesi_detail)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializesal_register() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuan_doc_detail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeleave_reg() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeinspection() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeleave_wage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeesi_inspection() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializesalary_register_n() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeesi_detail() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataSet2 = New DataSet2()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class sal_registerDataTable
        Inherits Global.System.Data.TypedTableBase(Of sal_registerRow)
        
        Private columnarrear As Global.System.Data.DataColumn
        
        Private columnot As Global.System.Data.DataColumn
        
        Private columnett As Global.System.Data.DataColumn
        
        Private columntss As Global.System.Data.DataColumn
        
        Private columngross_sal As Global.System.Data.DataColumn
        
        Private columnp_days As Global.System.Data.DataColumn
        
        Private columnw_days As Global.System.Data.DataColumn
        
        Private columnw_off As Global.System.Data.DataColumn
        
        Private columnemp_name As Global.System.Data.DataColumn
        
        Private columnf_name As Global.System.Data.DataColumn
        
        Private columndesignation As Global.System.Data.DataColumn
        
        Private columndepartment As Global.System.Data.DataColumn
        
        Private columnbasic_pay As Global.System.Data.DataColumn
        
        Private columnesi As Global.System.Data.DataColumn
        
        Private columnc_name As Global.System.Data.DataColumn
        
        Private columnaddress As Global.System.Data.DataColumn
        
        Private columnc_epf As Global.System.Data.DataColumn
        
        Private columnc_esi As Global.System.Data.DataColumn
        
        Private columnDataColumn19 As Global.System.Data.DataColumn
        
        Private columnDataColumn20 As Global.System.Data.DataColumn
        
        Private columnDataColumn21 As Global.System.Data.DataColumn
        
        Private columncode As Global.System.Data.DataColumn
        
        Private columnDataColumn23 As Global.System.Data.DataColumn
        
        Private columnDataColumn24 As Global.System.Data.DataColumn
        
        Private columnDataColumn25 As Global.System.Data.DataColumn
        
        Private columnDataColumn26 As Global.System.Data.DataColumn
        
        Private columnDataColumn27 As Global.System.Data.DataColumn
        
        Private columnDataColumn28 As Global.System.Data.DataColumn
        
        Private columnDataColumn29 As Global.System.Data.DataColumn
        
        Private columnDataColumn30 As Global.System.Data.DataColumn
        
        Private columnDataColumn31 As Global.System.Data.DataColumn
        
        Private columnctc As Global.System.Data.DataColumn
        
        Private columnDataColumn33 As Global.System.Data.DataColumn
        
        Private columnDataColumn34 As Global.System.Data.DataColumn
        
        Private columnDataColumn35 As Global.System.Data.DataColumn
        
        Private columnDataColumn36 As Global.System.Data.DataColumn
        
        Private columnlogo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "sal_register"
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
        Public ReadOnly Property arrearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnarrear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property otColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnot
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ettColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnett
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntss
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property gross_salColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngross_sal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property p_daysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnp_days
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property w_daysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnw_days
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property w_offColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnw_off
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emp_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property f_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnf_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property designationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndesignation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property departmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndepartment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property basic_payColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbasic_pay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property esiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnesi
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
        Public ReadOnly Property c_epfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc_epf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property c_esiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnc_esi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn21
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn31
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ctcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnctc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn33
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn34
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn35
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn36Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn36
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property logoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlogo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As sal_registerRow
            Get
                Return CType(Me.Rows(index),sal_registerRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event sal_registerRowChanging As sal_registerRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event sal_registerRowChanged As sal_registerRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event sal_registerRowDeleting As sal_registerRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event sal_registerRowDeleted As sal_registerRowChangeEventHandler
        
    End Class
    
End Class
