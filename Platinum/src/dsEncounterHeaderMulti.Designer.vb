'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEncounterHeaderMulti"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsEncounterHeaderMulti
    Inherits Global.System.Data.DataSet
    
    Private tablevPatientEncounterHeaderReportMulti As vPatientEncounterHeaderReportMultiDataTable
    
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
            If (Not (ds.Tables("vPatientEncounterHeaderReportMulti")) Is Nothing) Then
                MyBase.Tables.Add(New vPatientEncounterHeaderReportMultiDataTable(ds.Tables("vPatientEncounterHeaderReportMulti")))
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
    Public ReadOnly Property vPatientEncounterHeaderReportMulti() As vPatientEncounterHeaderReportMultiDataTable
        Get
            Return Me.tablevPatientEncounterHeaderReportMulti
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
        Dim cln As dsEncounterHeaderMulti = CType(MyBase.Clone,dsEncounterHeaderMulti)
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
            If (Not (ds.Tables("vPatientEncounterHeaderReportMulti")) Is Nothing) Then
                MyBase.Tables.Add(New vPatientEncounterHeaderReportMultiDataTable(ds.Tables("vPatientEncounterHeaderReportMulti")))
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
        Me.tablevPatientEncounterHeaderReportMulti = CType(MyBase.Tables("vPatientEncounterHeaderReportMulti"),vPatientEncounterHeaderReportMultiDataTable)
        If (initTable = true) Then
            If (Not (Me.tablevPatientEncounterHeaderReportMulti) Is Nothing) Then
                Me.tablevPatientEncounterHeaderReportMulti.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEncounterHeaderMulti"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEncounterHeaderMulti.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablevPatientEncounterHeaderReportMulti = New vPatientEncounterHeaderReportMultiDataTable()
        MyBase.Tables.Add(Me.tablevPatientEncounterHeaderReportMulti)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializevPatientEncounterHeaderReportMulti() As Boolean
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
        Dim ds As dsEncounterHeaderMulti = New dsEncounterHeaderMulti()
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
    
    Public Delegate Sub vPatientEncounterHeaderReportMultiRowChangeEventHandler(ByVal sender As Object, ByVal e As vPatientEncounterHeaderReportMultiRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class vPatientEncounterHeaderReportMultiDataTable
        Inherits Global.System.Data.TypedTableBase(Of vPatientEncounterHeaderReportMultiRow)
        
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
        
        Private columnNextAppt As Global.System.Data.DataColumn
        
        Private columnPervAppt As Global.System.Data.DataColumn
        
        Private columnPervApptStatus As Global.System.Data.DataColumn
        
        Private columnCompanyName As Global.System.Data.DataColumn
        
        Private columnCompanyCity As Global.System.Data.DataColumn
        
        Private columnCompanyPhone As Global.System.Data.DataColumn
        
        Private columnCompanyFax As Global.System.Data.DataColumn
        
        Private columnCompanyEmail As Global.System.Data.DataColumn
        
        Private columnCompanyAddress As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "vPatientEncounterHeaderReportMulti"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NextApptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNextAppt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PervApptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPervAppt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PervApptStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPervApptStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyAddress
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As vPatientEncounterHeaderReportMultiRow
            Get
                Return CType(Me.Rows(index),vPatientEncounterHeaderReportMultiRow)
            End Get
        End Property
        
        Public Event vPatientEncounterHeaderReportMultiRowChanging As vPatientEncounterHeaderReportMultiRowChangeEventHandler
        
        Public Event vPatientEncounterHeaderReportMultiRowChanged As vPatientEncounterHeaderReportMultiRowChangeEventHandler
        
        Public Event vPatientEncounterHeaderReportMultiRowDeleting As vPatientEncounterHeaderReportMultiRowChangeEventHandler
        
        Public Event vPatientEncounterHeaderReportMultiRowDeleted As vPatientEncounterHeaderReportMultiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddvPatientEncounterHeaderReportMultiRow(ByVal row As vPatientEncounterHeaderReportMultiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddvPatientEncounterHeaderReportMultiRow(ByVal FullName As String, ByVal PatientAddress As String, ByVal CityStateZip As String, ByVal PatientNumber As String, ByVal HPhone As String, ByVal CPhone As String, ByVal OPhone As String, ByVal WPhone As String, ByVal Email As String, ByVal Gender As String, ByVal DateOfBirth As Date, ByVal age As Integer, ByVal Spouse As String, ByVal Parent As String, ByVal PatientRemarks As String, ByVal CoPay As Decimal, ByVal Deductable As Decimal, ByVal PatientId As Integer, ByVal InsuranceCompany As String, ByVal PrimaryGroup As String, ByVal PrimaryPolicy As String, ByVal NextAppt As Date, ByVal PervAppt As Date, ByVal PervApptStatus As String, ByVal CompanyName As String, ByVal CompanyCity As String, ByVal CompanyPhone As String, ByVal CompanyFax As String, ByVal CompanyEmail As String, ByVal CompanyAddress As String) As vPatientEncounterHeaderReportMultiRow
            Dim rowvPatientEncounterHeaderReportMultiRow As vPatientEncounterHeaderReportMultiRow = CType(Me.NewRow,vPatientEncounterHeaderReportMultiRow)
            Dim columnValuesArray() As Object = New Object() {FullName, PatientAddress, CityStateZip, PatientNumber, HPhone, CPhone, OPhone, WPhone, Email, Gender, DateOfBirth, age, Spouse, Parent, PatientRemarks, CoPay, Deductable, PatientId, InsuranceCompany, PrimaryGroup, PrimaryPolicy, NextAppt, PervAppt, PervApptStatus, CompanyName, CompanyCity, CompanyPhone, CompanyFax, CompanyEmail, CompanyAddress}
            rowvPatientEncounterHeaderReportMultiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowvPatientEncounterHeaderReportMultiRow)
            Return rowvPatientEncounterHeaderReportMultiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPatientId(ByVal PatientId As Integer) As vPatientEncounterHeaderReportMultiRow
            Return CType(Me.Rows.Find(New Object() {PatientId}),vPatientEncounterHeaderReportMultiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vPatientEncounterHeaderReportMultiDataTable = CType(MyBase.Clone,vPatientEncounterHeaderReportMultiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vPatientEncounterHeaderReportMultiDataTable()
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
            Me.columnNextAppt = MyBase.Columns("NextAppt")
            Me.columnPervAppt = MyBase.Columns("PervAppt")
            Me.columnPervApptStatus = MyBase.Columns("PervApptStatus")
            Me.columnCompanyName = MyBase.Columns("CompanyName")
            Me.columnCompanyCity = MyBase.Columns("CompanyCity")
            Me.columnCompanyPhone = MyBase.Columns("CompanyPhone")
            Me.columnCompanyFax = MyBase.Columns("CompanyFax")
            Me.columnCompanyEmail = MyBase.Columns("CompanyEmail")
            Me.columnCompanyAddress = MyBase.Columns("CompanyAddress")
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
            Me.columnNextAppt = New Global.System.Data.DataColumn("NextAppt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNextAppt)
            Me.columnPervAppt = New Global.System.Data.DataColumn("PervAppt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPervAppt)
            Me.columnPervApptStatus = New Global.System.Data.DataColumn("PervApptStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPervApptStatus)
            Me.columnCompanyName = New Global.System.Data.DataColumn("CompanyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnCompanyCity = New Global.System.Data.DataColumn("CompanyCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyCity)
            Me.columnCompanyPhone = New Global.System.Data.DataColumn("CompanyPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyPhone)
            Me.columnCompanyFax = New Global.System.Data.DataColumn("CompanyFax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyFax)
            Me.columnCompanyEmail = New Global.System.Data.DataColumn("CompanyEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyEmail)
            Me.columnCompanyAddress = New Global.System.Data.DataColumn("CompanyAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyAddress)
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
            Me.columnInsuranceCompany.MaxLength = 50
            Me.columnPrimaryGroup.MaxLength = 50
            Me.columnPrimaryPolicy.MaxLength = 50
            Me.columnNextAppt.ReadOnly = true
            Me.columnPervAppt.ReadOnly = true
            Me.columnPervApptStatus.ReadOnly = true
            Me.columnPervApptStatus.MaxLength = 12
            Me.columnCompanyName.ReadOnly = true
            Me.columnCompanyName.MaxLength = 50
            Me.columnCompanyCity.ReadOnly = true
            Me.columnCompanyCity.MaxLength = 349
            Me.columnCompanyPhone.ReadOnly = true
            Me.columnCompanyPhone.MaxLength = 10
            Me.columnCompanyFax.ReadOnly = true
            Me.columnCompanyFax.MaxLength = 10
            Me.columnCompanyEmail.ReadOnly = true
            Me.columnCompanyEmail.MaxLength = 100
            Me.columnCompanyAddress.ReadOnly = true
            Me.columnCompanyAddress.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewvPatientEncounterHeaderReportMultiRow() As vPatientEncounterHeaderReportMultiRow
            Return CType(Me.NewRow,vPatientEncounterHeaderReportMultiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vPatientEncounterHeaderReportMultiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vPatientEncounterHeaderReportMultiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.vPatientEncounterHeaderReportMultiRowChangedEvent) Is Nothing) Then
                RaiseEvent vPatientEncounterHeaderReportMultiRowChanged(Me, New vPatientEncounterHeaderReportMultiRowChangeEvent(CType(e.Row,vPatientEncounterHeaderReportMultiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.vPatientEncounterHeaderReportMultiRowChangingEvent) Is Nothing) Then
                RaiseEvent vPatientEncounterHeaderReportMultiRowChanging(Me, New vPatientEncounterHeaderReportMultiRowChangeEvent(CType(e.Row,vPatientEncounterHeaderReportMultiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.vPatientEncounterHeaderReportMultiRowDeletedEvent) Is Nothing) Then
                RaiseEvent vPatientEncounterHeaderReportMultiRowDeleted(Me, New vPatientEncounterHeaderReportMultiRowChangeEvent(CType(e.Row,vPatientEncounterHeaderReportMultiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.vPatientEncounterHeaderReportMultiRowDeletingEvent) Is Nothing) Then
                RaiseEvent vPatientEncounterHeaderReportMultiRowDeleting(Me, New vPatientEncounterHeaderReportMultiRowChangeEvent(CType(e.Row,vPatientEncounterHeaderReportMultiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovevPatientEncounterHeaderReportMultiRow(ByVal row As vPatientEncounterHeaderReportMultiRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEncounterHeaderMulti = New dsEncounterHeaderMulti()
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
            attribute2.FixedValue = "vPatientEncounterHeaderReportMultiDataTable"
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
    Public Class vPatientEncounterHeaderReportMultiRow
        Inherits Global.System.Data.DataRow
        
        Private tablevPatientEncounterHeaderReportMulti As vPatientEncounterHeaderReportMultiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevPatientEncounterHeaderReportMulti = CType(Me.Table,vPatientEncounterHeaderReportMultiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FullName' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PatientAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.PatientAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PatientAddress' in table 'vPatientEncounterHeaderReportMulti' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.PatientAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CityStateZip() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.CityStateZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CityStateZip' in table 'vPatientEncounterHeaderReportMulti' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.CityStateZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PatientNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.PatientNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PatientNumber' in table 'vPatientEncounterHeaderReportMulti' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.PatientNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.HPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HPhone' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.HPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.CPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPhone' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.CPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.OPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OPhone' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.OPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.WPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WPhone' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.WPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'vPatientEncounterHeaderReportMulti' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.GenderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gender' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateOfBirth() As Date
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.DateOfBirthColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfBirth' in table 'vPatientEncounterHeaderReportMulti' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.DateOfBirthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property age() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.ageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'age' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.ageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Spouse() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.SpouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Spouse' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.SpouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.ParentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Parent' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.ParentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PatientRemarks() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.PatientRemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PatientRemarks' in table 'vPatientEncounterHeaderReportMulti'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.PatientRemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoPay() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.CoPayColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoPay' in table 'vPatientEncounterHeaderReportMulti' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.CoPayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Deductable() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.DeductableColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Deductable' in table 'vPatientEncounterHeaderReportMulti' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.DeductableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PatientId() As Integer
            Get
                Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.PatientIdColumn),Integer)
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.PatientIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InsuranceCompany() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.InsuranceCompanyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InsuranceCompany' in table 'vPatientEncounterHeaderReportMulti"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.InsuranceCompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrimaryGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.PrimaryGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryGroup' in table 'vPatientEncounterHeaderReportMulti' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.PrimaryGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrimaryPolicy() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.PrimaryPolicyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryPolicy' in table 'vPatientEncounterHeaderReportMulti' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.PrimaryPolicyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NextAppt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.NextApptColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NextAppt' in table 'vPatientEncounterHeaderReportMulti' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.NextApptColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PervAppt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.PervApptColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PervAppt' in table 'vPatientEncounterHeaderReportMulti' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.PervApptColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PervApptStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.PervApptStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PervApptStatus' in table 'vPatientEncounterHeaderReportMulti' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.PervApptStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyName() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyName' in table 'vPatientEncounterHeaderReportMulti' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyCity() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyCity' in table 'vPatientEncounterHeaderReportMulti' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyPhone' in table 'vPatientEncounterHeaderReportMulti' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyFax() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyFaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyFax' in table 'vPatientEncounterHeaderReportMulti' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyFaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyEmail' in table 'vPatientEncounterHeaderReportMulti' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyAddress' in table 'vPatientEncounterHeaderReportMulti'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFullNameNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFullNameNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPatientAddressNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.PatientAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPatientAddressNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.PatientAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCityStateZipNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.CityStateZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCityStateZipNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.CityStateZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPatientNumberNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.PatientNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPatientNumberNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.PatientNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHPhoneNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.HPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHPhoneNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.HPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCPhoneNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.CPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCPhoneNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.CPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOPhoneNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.OPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOPhoneNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.OPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWPhoneNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.WPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWPhoneNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.WPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.GenderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenderNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.GenderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateOfBirthNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.DateOfBirthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateOfBirthNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.DateOfBirthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsageNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.ageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetageNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.ageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSpouseNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.SpouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSpouseNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.SpouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParentNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.ParentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParentNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.ParentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPatientRemarksNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.PatientRemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPatientRemarksNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.PatientRemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoPayNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.CoPayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoPayNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.CoPayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeductableNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.DeductableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeductableNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.DeductableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInsuranceCompanyNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.InsuranceCompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInsuranceCompanyNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.InsuranceCompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrimaryGroupNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.PrimaryGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrimaryGroupNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.PrimaryGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrimaryPolicyNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.PrimaryPolicyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrimaryPolicyNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.PrimaryPolicyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNextApptNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.NextApptColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNextApptNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.NextApptColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPervApptNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.PervApptColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPervApptNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.PervApptColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPervApptStatusNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.PervApptStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPervApptStatusNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.PervApptStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNameNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.CompanyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNameNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyCityNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.CompanyCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyCityNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyPhoneNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.CompanyPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyPhoneNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyFaxNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.CompanyFaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyFaxNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyFaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyEmailNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.CompanyEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyEmailNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyAddressNull() As Boolean
            Return Me.IsNull(Me.tablevPatientEncounterHeaderReportMulti.CompanyAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyAddressNull()
            Me(Me.tablevPatientEncounterHeaderReportMulti.CompanyAddressColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class vPatientEncounterHeaderReportMultiRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As vPatientEncounterHeaderReportMultiRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As vPatientEncounterHeaderReportMultiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As vPatientEncounterHeaderReportMultiRow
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
