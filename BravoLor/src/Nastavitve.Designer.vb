Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Nastavitve"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class Nastavitve
    Inherits Global.System.Data.DataSet
    
    Private tableZaprtZracniSloj As ZaprtZracniSlojDataTable
    
    Private tableTesnost As TesnostDataTable
    
    Private tableFh As FhDataTable
    
    Private tableFo As FoDataTable
    
    Private tableFf As FfDataTable
    
    Private tableNacinPrezracevanja As NacinPrezracevanjaDataTable
    
    Private tableLegaStavbe As LegaStavbeDataTable
    
    Private tableZavetrovanost As ZavetrovanostDataTable
    
    Private tableE As EDataTable
    
    Private tableFasada As FasadaDataTable
    
    Private tablePodnebje As PodnebjeDataTable
    
    Private tableFaktorMoci As FaktorMociDataTable
    
    Private tableTipPrezracevanja As TipPrezracevanjaDataTable
    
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
            If (Not (ds.Tables("ZaprtZracniSloj")) Is Nothing) Then
                MyBase.Tables.Add(New ZaprtZracniSlojDataTable(ds.Tables("ZaprtZracniSloj")))
            End If
            If (Not (ds.Tables("Tesnost")) Is Nothing) Then
                MyBase.Tables.Add(New TesnostDataTable(ds.Tables("Tesnost")))
            End If
            If (Not (ds.Tables("Fh")) Is Nothing) Then
                MyBase.Tables.Add(New FhDataTable(ds.Tables("Fh")))
            End If
            If (Not (ds.Tables("Fo")) Is Nothing) Then
                MyBase.Tables.Add(New FoDataTable(ds.Tables("Fo")))
            End If
            If (Not (ds.Tables("Ff")) Is Nothing) Then
                MyBase.Tables.Add(New FfDataTable(ds.Tables("Ff")))
            End If
            If (Not (ds.Tables("NacinPrezracevanja")) Is Nothing) Then
                MyBase.Tables.Add(New NacinPrezracevanjaDataTable(ds.Tables("NacinPrezracevanja")))
            End If
            If (Not (ds.Tables("LegaStavbe")) Is Nothing) Then
                MyBase.Tables.Add(New LegaStavbeDataTable(ds.Tables("LegaStavbe")))
            End If
            If (Not (ds.Tables("Zavetrovanost")) Is Nothing) Then
                MyBase.Tables.Add(New ZavetrovanostDataTable(ds.Tables("Zavetrovanost")))
            End If
            If (Not (ds.Tables("E")) Is Nothing) Then
                MyBase.Tables.Add(New EDataTable(ds.Tables("E")))
            End If
            If (Not (ds.Tables("Fasada")) Is Nothing) Then
                MyBase.Tables.Add(New FasadaDataTable(ds.Tables("Fasada")))
            End If
            If (Not (ds.Tables("Podnebje")) Is Nothing) Then
                MyBase.Tables.Add(New PodnebjeDataTable(ds.Tables("Podnebje")))
            End If
            If (Not (ds.Tables("FaktorMoci")) Is Nothing) Then
                MyBase.Tables.Add(New FaktorMociDataTable(ds.Tables("FaktorMoci")))
            End If
            If (Not (ds.Tables("TipPrezracevanja")) Is Nothing) Then
                MyBase.Tables.Add(New TipPrezracevanjaDataTable(ds.Tables("TipPrezracevanja")))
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
    Public ReadOnly Property ZaprtZracniSloj() As ZaprtZracniSlojDataTable
        Get
            Return Me.tableZaprtZracniSloj
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Tesnost() As TesnostDataTable
        Get
            Return Me.tableTesnost
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Fh() As FhDataTable
        Get
            Return Me.tableFh
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Fo() As FoDataTable
        Get
            Return Me.tableFo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Ff() As FfDataTable
        Get
            Return Me.tableFf
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property NacinPrezracevanja() As NacinPrezracevanjaDataTable
        Get
            Return Me.tableNacinPrezracevanja
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LegaStavbe() As LegaStavbeDataTable
        Get
            Return Me.tableLegaStavbe
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Zavetrovanost() As ZavetrovanostDataTable
        Get
            Return Me.tableZavetrovanost
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property E() As EDataTable
        Get
            Return Me.tableE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Fasada() As FasadaDataTable
        Get
            Return Me.tableFasada
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Podnebje() As PodnebjeDataTable
        Get
            Return Me.tablePodnebje
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FaktorMoci() As FaktorMociDataTable
        Get
            Return Me.tableFaktorMoci
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TipPrezracevanja() As TipPrezracevanjaDataTable
        Get
            Return Me.tableTipPrezracevanja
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
        Dim cln As Nastavitve = CType(MyBase.Clone,Nastavitve)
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
            If (Not (ds.Tables("ZaprtZracniSloj")) Is Nothing) Then
                MyBase.Tables.Add(New ZaprtZracniSlojDataTable(ds.Tables("ZaprtZracniSloj")))
            End If
            If (Not (ds.Tables("Tesnost")) Is Nothing) Then
                MyBase.Tables.Add(New TesnostDataTable(ds.Tables("Tesnost")))
            End If
            If (Not (ds.Tables("Fh")) Is Nothing) Then
                MyBase.Tables.Add(New FhDataTable(ds.Tables("Fh")))
            End If
            If (Not (ds.Tables("Fo")) Is Nothing) Then
                MyBase.Tables.Add(New FoDataTable(ds.Tables("Fo")))
            End If
            If (Not (ds.Tables("Ff")) Is Nothing) Then
                MyBase.Tables.Add(New FfDataTable(ds.Tables("Ff")))
            End If
            If (Not (ds.Tables("NacinPrezracevanja")) Is Nothing) Then
                MyBase.Tables.Add(New NacinPrezracevanjaDataTable(ds.Tables("NacinPrezracevanja")))
            End If
            If (Not (ds.Tables("LegaStavbe")) Is Nothing) Then
                MyBase.Tables.Add(New LegaStavbeDataTable(ds.Tables("LegaStavbe")))
            End If
            If (Not (ds.Tables("Zavetrovanost")) Is Nothing) Then
                MyBase.Tables.Add(New ZavetrovanostDataTable(ds.Tables("Zavetrovanost")))
            End If
            If (Not (ds.Tables("E")) Is Nothing) Then
                MyBase.Tables.Add(New EDataTable(ds.Tables("E")))
            End If
            If (Not (ds.Tables("Fasada")) Is Nothing) Then
                MyBase.Tables.Add(New FasadaDataTable(ds.Tables("Fasada")))
            End If
            If (Not (ds.Tables("Podnebje")) Is Nothing) Then
                MyBase.Tables.Add(New PodnebjeDataTable(ds.Tables("Podnebje")))
            End If
            If (Not (ds.Tables("FaktorMoci")) Is Nothing) Then
                MyBase.Tables.Add(New FaktorMociDataTable(ds.Tables("FaktorMoci")))
            End If
            If (Not (ds.Tables("TipPrezracevanja")) Is Nothing) Then
                MyBase.Tables.Add(New TipPrezracevanjaDataTable(ds.Tables("TipPrezracevanja")))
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
        Me.tableZaprtZracniSloj = CType(MyBase.Tables("ZaprtZracniSloj"),ZaprtZracniSlojDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZaprtZracniSloj) Is Nothing) Then
                Me.tableZaprtZracniSloj.InitVars
            End If
        End If
        Me.tableTesnost = CType(MyBase.Tables("Tesnost"),TesnostDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTesnost) Is Nothing) Then
                Me.tableTesnost.InitVars
            End If
        End If
        Me.tableFh = CType(MyBase.Tables("Fh"),FhDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFh) Is Nothing) Then
                Me.tableFh.InitVars
            End If
        End If
        Me.tableFo = CType(MyBase.Tables("Fo"),FoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFo) Is Nothing) Then
                Me.tableFo.InitVars
            End If
        End If
        Me.tableFf = CType(MyBase.Tables("Ff"),FfDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFf) Is Nothing) Then
                Me.tableFf.InitVars
            End If
        End If
        Me.tableNacinPrezracevanja = CType(MyBase.Tables("NacinPrezracevanja"),NacinPrezracevanjaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNacinPrezracevanja) Is Nothing) Then
                Me.tableNacinPrezracevanja.InitVars
            End If
        End If
        Me.tableLegaStavbe = CType(MyBase.Tables("LegaStavbe"),LegaStavbeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLegaStavbe) Is Nothing) Then
                Me.tableLegaStavbe.InitVars
            End If
        End If
        Me.tableZavetrovanost = CType(MyBase.Tables("Zavetrovanost"),ZavetrovanostDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZavetrovanost) Is Nothing) Then
                Me.tableZavetrovanost.InitVars
            End If
        End If
        Me.tableE = CType(MyBase.Tables("E"),EDataTable)
        If (initTable = true) Then
            If (Not (Me.tableE) Is Nothing) Then
                Me.tableE.InitVars
            End If
        End If
        Me.tableFasada = CType(MyBase.Tables("Fasada"),FasadaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFasada) Is Nothing) Then
                Me.tableFasada.InitVars
            End If
        End If
        Me.tablePodnebje = CType(MyBase.Tables("Podnebje"),PodnebjeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePodnebje) Is Nothing) Then
                Me.tablePodnebje.InitVars
            End If
        End If
        Me.tableFaktorMoci = CType(MyBase.Tables("FaktorMoci"),FaktorMociDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFaktorMoci) Is Nothing) Then
                Me.tableFaktorMoci.InitVars
            End If
        End If
        Me.tableTipPrezracevanja = CType(MyBase.Tables("TipPrezracevanja"),TipPrezracevanjaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTipPrezracevanja) Is Nothing) Then
                Me.tableTipPrezracevanja.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Nastavitve"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/Nastavitve.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("sl-SI")
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableZaprtZracniSloj = New ZaprtZracniSlojDataTable()
        MyBase.Tables.Add(Me.tableZaprtZracniSloj)
        Me.tableTesnost = New TesnostDataTable()
        MyBase.Tables.Add(Me.tableTesnost)
        Me.tableFh = New FhDataTable()
        MyBase.Tables.Add(Me.tableFh)
        Me.tableFo = New FoDataTable()
        MyBase.Tables.Add(Me.tableFo)
        Me.tableFf = New FfDataTable()
        MyBase.Tables.Add(Me.tableFf)
        Me.tableNacinPrezracevanja = New NacinPrezracevanjaDataTable()
        MyBase.Tables.Add(Me.tableNacinPrezracevanja)
        Me.tableLegaStavbe = New LegaStavbeDataTable()
        MyBase.Tables.Add(Me.tableLegaStavbe)
        Me.tableZavetrovanost = New ZavetrovanostDataTable()
        MyBase.Tables.Add(Me.tableZavetrovanost)
        Me.tableE = New EDataTable()
        MyBase.Tables.Add(Me.tableE)
        Me.tableFasada = New FasadaDataTable()
        MyBase.Tables.Add(Me.tableFasada)
        Me.tablePodnebje = New PodnebjeDataTable()
        MyBase.Tables.Add(Me.tablePodnebje)
        Me.tableFaktorMoci = New FaktorMociDataTable()
        MyBase.Tables.Add(Me.tableFaktorMoci)
        Me.tableTipPrezracevanja = New TipPrezracevanjaDataTable()
        MyBase.Tables.Add(Me.tableTipPrezracevanja)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeZaprtZracniSloj() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTesnost() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFh() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFf() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNacinPrezracevanja() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLegaStavbe() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeZavetrovanost() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFasada() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePodnebje() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFaktorMoci() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTipPrezracevanja() As Boolean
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
        Dim ds As Nastavitve = New Nastavitve()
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ZaprtZracniSlojDataTable
        Inherits Global.System.Data.TypedTableBase(Of ZaprtZracniSlojRow)
        
        Private columnidTipKonstrukcije As Global.System.Data.DataColumn
        
        Private columnD5 As Global.System.Data.DataColumn
        
        Private columnD7 As Global.System.Data.DataColumn
        
        Private columnD10 As Global.System.Data.DataColumn
        
        Private columnD15 As Global.System.Data.DataColumn
        
        Private columnD25 As Global.System.Data.DataColumn
        
        Private columnD50 As Global.System.Data.DataColumn
        
        Private columnD100 As Global.System.Data.DataColumn
        
        Private columnD300 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ZaprtZracniSloj"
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
        Public ReadOnly Property idTipKonstrukcijeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidTipKonstrukcije
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property D5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property D7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property D10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property D15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property D25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property D50Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD50
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property D100Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD100
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property D300Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnD300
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ZaprtZracniSlojRow
            Get
                Return CType(Me.Rows(index),ZaprtZracniSlojRow)
            End Get
        End Property
        
        Public Event ZaprtZracniSlojRowChanging As ZaprtZracniSlojRowChangeEventHandler
        
        Public Event ZaprtZracniSlojRowChanged As ZaprtZracniSlojRowChangeEventHandler
        
        Public Event ZaprtZracniSlojRowDeleting As ZaprtZracniSlojRowChangeEventHandler
        
    End Class
    
End Class
