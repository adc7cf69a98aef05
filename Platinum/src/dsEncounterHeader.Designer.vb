'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEncounterHeader"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsEncounterHeader
    Inherits Global.System.Data.DataSet
    
    Private tablevPatientEncounterHeaderReport As vPatientEncounterHeaderReportDataTable
    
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
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("vPatientEncounterHeaderReport")) Is Nothing) Then
                MyBase.Tables.Add(New vPatientEncounterHeaderReportDataTable(ds.Tables("vPatientEncounterHeaderReport")))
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
    Public ReadOnly Property vPatientEncounterHeaderReport() As vPatientEncounterHeaderReportDataTable
        Get
            Return Me.tablevPatientEncounterHeaderReport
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
        Dim cln As dsEncounterHeader = CType(MyBase.Clone,dsEncounterHeader)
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
            If (Not (ds.Tables("vPatientEncounterHeaderReport")) Is Nothing) Then
                MyBase.Tables.Add(New vPatientEncounterHeaderReportDataTable(ds.Tables("vPatientEncounterHeaderReport")))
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
        Me.tablevPatientEncounterHeaderReport = CType(MyBase.Tables("vPatientEncounterHeaderReport"),vPatientEncounterHeaderReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tablevPatientEncounterHeaderReport) Is Nothing) Then
                Me.tablevPatientEncounterHeaderReport.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEncounterHeader"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEncounterHeader.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablevPatientEncounterHeaderReport = New vPatientEncounterHeaderReportDataTable()
        MyBase.Tables.Add(Me.tablevPatientEncounterHeaderReport)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializevPatientEncounterHeaderReport() As Boolean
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
        Dim ds As dsEncounterHeader = New dsEncounterHeader()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub vPatientEncounterHeaderReportRowChangeEventHandler(ByVal sender As Object, ByVal e As vPatientEncounterHeaderReportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class vPatientEncounterHeaderReportDataTable
        Inherits Global.System.Data.TypedTableBase(Of vPatientEncounterHeaderReportRow)
        
        Private columnFullName As Global.System.Data.DataColumn
        
        Private columnPatientAddress As Global.System.Data.DataColumn
        
        Private columnCityStateZip As Global.System.Data.DataColumn
        
        Private columnPatientNumber As Global.System.Data.DataColumn
        
        Private columnHPhone As Global.System.Data.DataColumn
        
        Private columnCPhone As Global.System.Data.DataColumn
        
        Private columnOPhone As Global.System.Data.DataColumn
        
        Private columnWPhone As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnGender As Global.System.Data.DataColumn
        
        Private columnDateOfBirth As Global.System.Data.DataColumn
        
        Private columnage As Global.System.Data.DataColumn
        
        Private columnSpouse As Global.System.Data.DataColumn
        
        Private columnParent As Global.System.Data.DataColumn
        
        Private columnPatientRemarks As Global.System.Data.DataColumn
        
        Private columnCoPay As Global.System.Data.DataColumn
        
        Private columnDeductable As Global.System.Data.DataColumn
        
        Private columnPatientId As Global.System.Data.DataColumn
        
        Private columnInsuranceCompany As Global.System.Data.DataColumn
        
        Private columnPrimaryGroup As Global.System.Data.DataColumn
        
        Private columnPrimaryPolicy As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "vPatientEncounterHeaderReport"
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
        Public ReadOnly Property FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFullName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PatientAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPatientAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityStateZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCityStateZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PatientNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPatientNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateOfBirthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOfBirth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SpouseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpouse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PatientRemarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPatientRemarks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CoPayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoPay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DeductableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeductable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PatientIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPatientId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InsuranceCompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsuranceCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrimaryGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrimaryPolicyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryPolicy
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As vPatientEncounterHeaderReportRow
            Get
                Return CType(Me.Rows(index),vPatientEncounterHeaderReportRow)
            End Get
        End Property
        
        Public Event vPatientEncounterHeaderReportRowChanging As vPatientEncounterHeaderReportRowChangeEventHandler
        
        Public Event vPatientEncounterHeaderReportRowChanged As vPatientEncounterHeaderReportRowChangeEventHandler
        
        Public Event vPatientEncounterHeaderReportRowDeleting As vPatientEncounterHeaderReportRowChangeEventHandler
        
        Public Event vPatientEncounterHeaderReportRowDeleted As vPatientEncounterHeaderReportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddvPatientEncounterHeaderReportRow(ByVal row As vPatientEncounterHeaderReportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddvPatientEncounterHeaderReportRow( _
                    ByVal FullName As String,  _
                    ByVal PatientAddress As String,  _
                    ByVal CityStateZip As String,  _
                    ByVal PatientNumber As String,  _
                    ByVal HPhone As String,  _
                    ByVal CPhone As String,  _
                    ByVal OPhone As String,  _
                    ByVal WPhone As String,  _
                    ByVal Email As String,  _
                    ByVal Gender As String,  _
                    ByVal DateOfBirth As Date,  _
                    ByVal age As Integer,  _
                    ByVal Spouse As String,  _
                    ByVal Parent As String,  _
                    ByVal PatientRemarks As String,  _
                    ByVal CoPay As Decimal,  _
                    ByVal Deductable As Decimal,  _
                    ByVal PatientId As Integer,  _
                    ByVal InsuranceCompany As String,  _
                    ByVal PrimaryGroup As String,  _
                    ByVal PrimaryPolicy As String) As vPatientEncounterHeaderReportRow
            Dim rowvPatientEncounterHeaderReportRow As vPatientEncounterHeaderReportRow = CType(Me.NewRow,vPatientEncounterHeaderReportRow)
            Dim columnValuesArray() As Object = New Object() {FullName, PatientAddress, CityStateZip, PatientNumber, HPhone, CPhone, OPhone, WPhone, Email, Gender, DateOfBirth, age, Spouse, Parent, PatientRemarks, CoPay, Deductable, PatientId, InsuranceCompany, PrimaryGroup, PrimaryPolicy}
            rowvPatientEncounterHeaderReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowvPatientEncounterHeaderReportRow)
            Return rowvPatientEncounterHeaderReportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPatientId(ByVal PatientId As Integer) As vPatientEncounterHeaderReportRow
            Return CType(Me.Rows.Find(New Object() {PatientId}),vPatientEncounterHeaderReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vPatientEncounterHeaderReportDataTable = CType(MyBase.Clone,vPatientEncounterHeaderReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vPatientEncounterHeaderReportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnFullName = MyBase.Columns("FullName")
            Me.columnPatientAddress = MyBase.Columns("PatientAddress")
            Me.columnCityStateZip = MyBase.Columns("CityStateZip")
            Me.columnPatientNumber = MyBase.Columns("PatientNumber")
            Me.columnHPhone = MyBase.Columns("HPhone")
            Me.columnCPhone = MyBase.Columns("CPhone")
            Me.columnOPhone = MyBase.Columns("OPhone")
            Me.columnWPhone = MyBase.Columns("WPhone")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnGender = MyBase.Columns("Gender")
            Me.columnDateOfBirth = MyBase.Columns("DateOfBirth")
            Me.columnage = MyBase.Columns("age")
            Me.columnSpouse = MyBase.Columns("Spouse")
            Me.columnParent = MyBase.Columns("Parent")
            Me.columnPatientRemarks = MyBase.Columns("PatientRemarks")
            Me.columnCoPay = MyBase.Columns("CoPay")
            Me.columnDeductable = MyBase.Columns("Deductable")
            Me.columnPatientId = MyBase.Columns("PatientId")
            Me.columnInsuranceCompany = MyBase.Columns("InsuranceCompany")
            Me.columnPrimaryGroup = MyBase.Columns("PrimaryGroup")
            Me.columnPrimaryPolicy = MyBase.Columns("PrimaryPolicy")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnFullName = New Global.System.Data.DataColumn("FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullName)
            Me.columnPatientAddress = New Global.System.Data.DataColumn("PatientAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPatientAddress)
            Me.columnCityStateZip = New Global.System.Data.DataColumn("CityStateZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCityStateZip)
            Me.columnPatientNumber = New Global.System.Data.DataColumn("PatientNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPatientNumber)
            Me.columnHPhone = New Global.System.Data.DataColumn("HPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHPhone)
            Me.columnCPhone = New Global.System.Data.DataColumn("CPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPhone)
            Me.columnOPhone = New Global.System.Data.DataColumn("OPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPhone)
            Me.columnWPhone = New Global.System.Data.DataColumn("WPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWPhone)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnGender = New Global.System.Data.DataColumn("Gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGender)
            Me.columnDateOfBirth = New Global.System.Data.DataColumn("DateOfBirth", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfBirth)
            Me.columnage = New Global.System.Data.DataColumn("age", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnage)
            Me.columnSpouse = New Global.System.Data.DataColumn("Spouse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpouse)
            Me.columnParent = New Global.System.Data.DataColumn("Parent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent)
            Me.columnPatientRemarks = New Global.System.Data.DataColumn("PatientRemarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPatientRemarks)
            Me.columnCoPay = New Global.System.Data.DataColumn("CoPay", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoPay)
            Me.columnDeductable = New Global.System.Data.DataColumn("Deductable", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeductable)
            Me.columnPatientId = New Global.System.Data.DataColumn("PatientId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPatientId)
            Me.columnInsuranceCompany = New Global.System.Data.DataColumn("InsuranceCompany", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsuranceCompany)
            Me.columnPrimaryGroup = New Global.System.Data.DataColumn("PrimaryGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryGroup)
            Me.columnPrimaryPolicy = New Global.System.Data.DataColumn("PrimaryPolicy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryPolicy)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPatientId}, true))
            Me.columnFullName.ReadOnly = true
            Me.columnFullName.MaxLength = 43
            Me.columnPatientAddress.ReadOnly = true
            Me.columnPatientAddress.MaxLength = 72
            Me.columnCityStateZip.ReadOnly = true
            Me.columnCityStateZip.MaxLength = 45
            Me.columnPatientNumber.MaxLength = 50
            Me.columnHPhone.ReadOnly = true
            Me.columnHPhone.MaxLength = 14
            Me.columnCPhone.ReadOnly = true
            Me.columnCPhone.MaxLength = 14
            Me.columnOPhone.ReadOnly = true
            Me.columnOPhone.MaxLength = 14
            Me.columnWPhone.ReadOnly = true
            Me.columnWPhone.MaxLength = 25
            Me.columnEmail.MaxLength = 100
            Me.columnGender.MaxLength = 6
            Me.columnage.ReadOnly = true
            Me.columnSpouse.MaxLength = 50
            Me.columnParent.MaxLength = 50
            Me.columnPatientRemarks.MaxLength = 200
            Me.columnPatientId.AllowDBNull = false
            Me.columnPatientId.Unique = true
            Me.columnInsuranceCompany.AllowDBNull = false
            Me.columnInsuranceCompany.MaxLength = 50
            Me.columnPrimaryGroup.MaxLength = 50
            Me.columnPrimaryPolicy.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewvPatientEncounterHeaderReportRow() As vPatientEncounterHeaderReportRow
            Return CType(Me.NewRow,vPatientEncounterHeaderReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vPatientEncounterHeaderReportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vPatientEncounterHeaderReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.vPatientEncounterHeaderReportRowChangedEvent) Is Nothing) Then
                RaiseEvent vPatientEncounterHeaderReportRowChanged(Me, New vPatientEncounterHeaderReportRowChangeEvent(CType(e.Row,vPatientEncounterHeaderReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.vPatientEncounterHeaderReportRowChangingEvent) Is Nothing) Then
                RaiseEvent vPatientEncounterHeaderReportRowChanging(Me, New vPatientEncounterHeaderReportRowChangeEvent(CType(e.Row,vPatientEncounterHeaderReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.vPatientEncounterHeaderReportRowDeletedEvent) Is Nothing) Then
                RaiseEvent vPatientEncounterHeaderReportRowDeleted(Me, New vPatientEncounterHeaderReportRowChangeEvent(CType(e.Row,vPatientEncounterHeaderReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.vPatientEncounterHeaderReportRowDeletingEvent) Is Nothing) Then
                RaiseEvent vPatientEncounterHeaderReportRowDeleting(Me, New vPatientEncounterHeaderReportRowChangeEvent(CType(e.Row,vPatientEncounterHeaderReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovevPatientEncounterHeaderReportRow(ByVal row As vPatientEncounterHeaderReportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEncounterHeader = New dsEncounterHeader()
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
            attribute2.FixedValue = "vPatientEncounterHeaderReportDataTable"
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class vPatientEncounterHeaderReportRow
        Inherits Global.System.Data.DataRow
        
        Private tablevPatientEncounterHeaderReport As vPatientEncounterHeaderReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevPatientEncounterHeaderReport = CType(Me.Table,vPatientEncounterHeaderReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FullName' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PatientAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.PatientAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PatientAddress' in table 'vPatientEncounterHeaderReport' is DB"& _ 
                            "Null.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.PatientAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CityStateZip() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.CityStateZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CityStateZip' in table 'vPatientEncounterHeaderReport' is DBN"& _ 
                            "ull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.CityStateZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PatientNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.PatientNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PatientNumber' in table 'vPatientEncounterHeaderReport' is DB"& _ 
                            "Null.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.PatientNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.HPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HPhone' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.HPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.CPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPhone' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.CPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.OPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OPhone' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.OPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.WPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WPhone' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.WPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.GenderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gender' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateOfBirth() As Date
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.DateOfBirthColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfBirth' in table 'vPatientEncounterHeaderReport' is DBNu"& _ 
                            "ll.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.DateOfBirthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property age() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.ageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'age' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.ageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Spouse() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.SpouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spouse' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.SpouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.ParentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Parent' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.ParentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PatientRemarks() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.PatientRemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PatientRemarks' in table 'vPatientEncounterHeaderReport' is DB"& _ 
                            "Null.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.PatientRemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoPay() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.CoPayColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoPay' in table 'vPatientEncounterHeaderReport' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.CoPayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Deductable() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.DeductableColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Deductable' in table 'vPatientEncounterHeaderReport' is DBNu"& _ 
                            "ll.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.DeductableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PatientId() As Integer
            Get
                Return CType(Me(Me.tablevPatientEncounterHeaderReport.PatientIdColumn),Integer)
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.PatientIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InsuranceCompany() As String
            Get
                Return CType(Me(Me.tablevPatientEncounterHeaderReport.InsuranceCompanyColumn),String)
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.InsuranceCompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrimaryGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.PrimaryGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryGroup' in table 'vPatientEncounterHeaderReport' is DBN"& _ 
                            "ull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.PrimaryGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrimaryPolicy() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReport.PrimaryPolicyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryPolicy' in table 'vPatientEncounterHeaderReport' is DB"& _ 
                            "Null.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReport.PrimaryPolicyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFullNameNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFullNameNull()
            Me(Me.tablevPatientEncounterHeaderReport.FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPatientAddressNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.PatientAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPatientAddressNull()
            Me(Me.tablevPatientEncounterHeaderReport.PatientAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCityStateZipNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.CityStateZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCityStateZipNull()
            Me(Me.tablevPatientEncounterHeaderReport.CityStateZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPatientNumberNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.PatientNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPatientNumberNull()
            Me(Me.tablevPatientEncounterHeaderReport.PatientNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHPhoneNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.HPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHPhoneNull()
            Me(Me.tablevPatientEncounterHeaderReport.HPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCPhoneNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.CPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCPhoneNull()
            Me(Me.tablevPatientEncounterHeaderReport.CPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOPhoneNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.OPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOPhoneNull()
            Me(Me.tablevPatientEncounterHeaderReport.OPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWPhoneNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.WPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWPhoneNull()
            Me(Me.tablevPatientEncounterHeaderReport.WPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tablevPatientEncounterHeaderReport.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.GenderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenderNull()
            Me(Me.tablevPatientEncounterHeaderReport.GenderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateOfBirthNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.DateOfBirthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateOfBirthNull()
            Me(Me.tablevPatientEncounterHeaderReport.DateOfBirthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsageNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.ageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetageNull()
            Me(Me.tablevPatientEncounterHeaderReport.ageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSpouseNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.SpouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSpouseNull()
            Me(Me.tablevPatientEncounterHeaderReport.SpouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParentNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.ParentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParentNull()
            Me(Me.tablevPatientEncounterHeaderReport.ParentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPatientRemarksNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.PatientRemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPatientRemarksNull()
            Me(Me.tablevPatientEncounterHeaderReport.PatientRemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoPayNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.CoPayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoPayNull()
            Me(Me.tablevPatientEncounterHeaderReport.CoPayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeductableNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.DeductableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeductableNull()
            Me(Me.tablevPatientEncounterHeaderReport.DeductableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrimaryGroupNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.PrimaryGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrimaryGroupNull()
            Me(Me.tablevPatientEncounterHeaderReport.PrimaryGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrimaryPolicyNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReport.PrimaryPolicyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrimaryPolicyNull()
            Me(Me.tablevPatientEncounterHeaderReport.PrimaryPolicyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class vPatientEncounterHeaderReportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As vPatientEncounterHeaderReportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As vPatientEncounterHeaderReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As vPatientEncounterHeaderReportRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
