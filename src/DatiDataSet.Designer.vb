'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DatiDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DatiDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableNodo As NodoDataTable
    
    Private tablePeriferiche As PerifericheDataTable
    
    Private tableAzione As AzioneDataTable
    
    Private tableElenco_Scenari As Elenco_ScenariDataTable
    
    Private tableScenari As ScenariDataTable
    
    Private tablePersonale As PersonaleDataTable
    
    Private tableOrario_Accessi As Orario_AccessiDataTable
    
    Private tableSicurezza_Ingressi As Sicurezza_IngressiDataTable
    
    Private tableSicurezza_Settori As Sicurezza_SettoriDataTable
    
    Private tableGsm_Gestori As Gsm_GestoriDataTable
    
    Private tableGsm_Uscite As Gsm_UsciteDataTable
    
    Private tableAzioni_Gsm As Azioni_GsmDataTable
    
    Private tableSedi As SediDataTable
    
    Private tableAzioni_Sinottico As Azioni_SinotticoDataTable
    
    Private tableImpianti As ImpiantiDataTable
    
    Private tableGsm_Ingressi As Gsm_IngressiDataTable
    
    Private tableSetup As SetupDataTable
    
    Private tableAzioni_Gsm_Interne As Azioni_Gsm_InterneDataTable
    
    Private relationNodoPeriferiche As Global.System.Data.DataRelation
    
    Private relationPerifericheAzione As Global.System.Data.DataRelation
    
    Private relationScenariElenco_Scenari As Global.System.Data.DataRelation
    
    Private _relation_FD1CA52A_F64E_4187_AA30_31BF1960AB8B_ As Global.System.Data.DataRelation
    
    Private relationPerifericheAzioni_Sinottico As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            If (Not (ds.Tables("Nodo")) Is Nothing) Then
                MyBase.Tables.Add(New NodoDataTable(ds.Tables("Nodo")))
            End If
            If (Not (ds.Tables("Periferiche")) Is Nothing) Then
                MyBase.Tables.Add(New PerifericheDataTable(ds.Tables("Periferiche")))
            End If
            If (Not (ds.Tables("Azione")) Is Nothing) Then
                MyBase.Tables.Add(New AzioneDataTable(ds.Tables("Azione")))
            End If
            If (Not (ds.Tables("Elenco_Scenari")) Is Nothing) Then
                MyBase.Tables.Add(New Elenco_ScenariDataTable(ds.Tables("Elenco_Scenari")))
            End If
            If (Not (ds.Tables("Scenari")) Is Nothing) Then
                MyBase.Tables.Add(New ScenariDataTable(ds.Tables("Scenari")))
            End If
            If (Not (ds.Tables("Personale")) Is Nothing) Then
                MyBase.Tables.Add(New PersonaleDataTable(ds.Tables("Personale")))
            End If
            If (Not (ds.Tables("Orario_Accessi")) Is Nothing) Then
                MyBase.Tables.Add(New Orario_AccessiDataTable(ds.Tables("Orario_Accessi")))
            End If
            If (Not (ds.Tables("Sicurezza_Ingressi")) Is Nothing) Then
                MyBase.Tables.Add(New Sicurezza_IngressiDataTable(ds.Tables("Sicurezza_Ingressi")))
            End If
            If (Not (ds.Tables("Sicurezza_Settori")) Is Nothing) Then
                MyBase.Tables.Add(New Sicurezza_SettoriDataTable(ds.Tables("Sicurezza_Settori")))
            End If
            If (Not (ds.Tables("Gsm_Gestori")) Is Nothing) Then
                MyBase.Tables.Add(New Gsm_GestoriDataTable(ds.Tables("Gsm_Gestori")))
            End If
            If (Not (ds.Tables("Gsm_Uscite")) Is Nothing) Then
                MyBase.Tables.Add(New Gsm_UsciteDataTable(ds.Tables("Gsm_Uscite")))
            End If
            If (Not (ds.Tables("Azioni_Gsm")) Is Nothing) Then
                MyBase.Tables.Add(New Azioni_GsmDataTable(ds.Tables("Azioni_Gsm")))
            End If
            If (Not (ds.Tables("Sedi")) Is Nothing) Then
                MyBase.Tables.Add(New SediDataTable(ds.Tables("Sedi")))
            End If
            If (Not (ds.Tables("Azioni_Sinottico")) Is Nothing) Then
                MyBase.Tables.Add(New Azioni_SinotticoDataTable(ds.Tables("Azioni_Sinottico")))
            End If
            If (Not (ds.Tables("Impianti")) Is Nothing) Then
                MyBase.Tables.Add(New ImpiantiDataTable(ds.Tables("Impianti")))
            End If
            If (Not (ds.Tables("Gsm_Ingressi")) Is Nothing) Then
                MyBase.Tables.Add(New Gsm_IngressiDataTable(ds.Tables("Gsm_Ingressi")))
            End If
            If (Not (ds.Tables("Setup")) Is Nothing) Then
                MyBase.Tables.Add(New SetupDataTable(ds.Tables("Setup")))
            End If
            If (Not (ds.Tables("Azioni_Gsm_Interne")) Is Nothing) Then
                MyBase.Tables.Add(New Azioni_Gsm_InterneDataTable(ds.Tables("Azioni_Gsm_Interne")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Nodo() As NodoDataTable
        Get
            Return Me.tableNodo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Periferiche() As PerifericheDataTable
        Get
            Return Me.tablePeriferiche
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Azione() As AzioneDataTable
        Get
            Return Me.tableAzione
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Elenco_Scenari() As Elenco_ScenariDataTable
        Get
            Return Me.tableElenco_Scenari
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Scenari() As ScenariDataTable
        Get
            Return Me.tableScenari
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Personale() As PersonaleDataTable
        Get
            Return Me.tablePersonale
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Orario_Accessi() As Orario_AccessiDataTable
        Get
            Return Me.tableOrario_Accessi
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Sicurezza_Ingressi() As Sicurezza_IngressiDataTable
        Get
            Return Me.tableSicurezza_Ingressi
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Sicurezza_Settori() As Sicurezza_SettoriDataTable
        Get
            Return Me.tableSicurezza_Settori
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Gsm_Gestori() As Gsm_GestoriDataTable
        Get
            Return Me.tableGsm_Gestori
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Gsm_Uscite() As Gsm_UsciteDataTable
        Get
            Return Me.tableGsm_Uscite
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Azioni_Gsm() As Azioni_GsmDataTable
        Get
            Return Me.tableAzioni_Gsm
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Sedi() As SediDataTable
        Get
            Return Me.tableSedi
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Azioni_Sinottico() As Azioni_SinotticoDataTable
        Get
            Return Me.tableAzioni_Sinottico
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Impianti() As ImpiantiDataTable
        Get
            Return Me.tableImpianti
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Gsm_Ingressi() As Gsm_IngressiDataTable
        Get
            Return Me.tableGsm_Ingressi
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Setup() As SetupDataTable
        Get
            Return Me.tableSetup
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Azioni_Gsm_Interne() As Azioni_Gsm_InterneDataTable
        Get
            Return Me.tableAzioni_Gsm_Interne
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DatiDataSet = CType(MyBase.Clone,DatiDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Nodo")) Is Nothing) Then
                MyBase.Tables.Add(New NodoDataTable(ds.Tables("Nodo")))
            End If
            If (Not (ds.Tables("Periferiche")) Is Nothing) Then
                MyBase.Tables.Add(New PerifericheDataTable(ds.Tables("Periferiche")))
            End If
            If (Not (ds.Tables("Azione")) Is Nothing) Then
                MyBase.Tables.Add(New AzioneDataTable(ds.Tables("Azione")))
            End If
            If (Not (ds.Tables("Elenco_Scenari")) Is Nothing) Then
                MyBase.Tables.Add(New Elenco_ScenariDataTable(ds.Tables("Elenco_Scenari")))
            End If
            If (Not (ds.Tables("Scenari")) Is Nothing) Then
                MyBase.Tables.Add(New ScenariDataTable(ds.Tables("Scenari")))
            End If
            If (Not (ds.Tables("Personale")) Is Nothing) Then
                MyBase.Tables.Add(New PersonaleDataTable(ds.Tables("Personale")))
            End If
            If (Not (ds.Tables("Orario_Accessi")) Is Nothing) Then
                MyBase.Tables.Add(New Orario_AccessiDataTable(ds.Tables("Orario_Accessi")))
            End If
            If (Not (ds.Tables("Sicurezza_Ingressi")) Is Nothing) Then
                MyBase.Tables.Add(New Sicurezza_IngressiDataTable(ds.Tables("Sicurezza_Ingressi")))
            End If
            If (Not (ds.Tables("Sicurezza_Settori")) Is Nothing) Then
                MyBase.Tables.Add(New Sicurezza_SettoriDataTable(ds.Tables("Sicurezza_Settori")))
            End If
            If (Not (ds.Tables("Gsm_Gestori")) Is Nothing) Then
                MyBase.Tables.Add(New Gsm_GestoriDataTable(ds.Tables("Gsm_Gestori")))
            End If
            If (Not (ds.Tables("Gsm_Uscite")) Is Nothing) Then
                MyBase.Tables.Add(New Gsm_UsciteDataTable(ds.Tables("Gsm_Uscite")))
            End If
            If (Not (ds.Tables("Azioni_Gsm")) Is Nothing) Then
                MyBase.Tables.Add(New Azioni_GsmDataTable(ds.Tables("Azioni_Gsm")))
            End If
            If (Not (ds.Tables("Sedi")) Is Nothing) Then
                MyBase.Tables.Add(New SediDataTable(ds.Tables("Sedi")))
            End If
            If (Not (ds.Tables("Azioni_Sinottico")) Is Nothing) Then
                MyBase.Tables.Add(New Azioni_SinotticoDataTable(ds.Tables("Azioni_Sinottico")))
            End If
            If (Not (ds.Tables("Impianti")) Is Nothing) Then
                MyBase.Tables.Add(New ImpiantiDataTable(ds.Tables("Impianti")))
            End If
            If (Not (ds.Tables("Gsm_Ingressi")) Is Nothing) Then
                MyBase.Tables.Add(New Gsm_IngressiDataTable(ds.Tables("Gsm_Ingressi")))
            End If
            If (Not (ds.Tables("Setup")) Is Nothing) Then
                MyBase.Tables.Add(New SetupDataTable(ds.Tables("Setup")))
            End If
            If (Not (ds.Tables("Azioni_Gsm_Interne")) Is Nothing) Then
                MyBase.Tables.Add(New Azioni_Gsm_InterneDataTable(ds.Tables("Azioni_Gsm_Interne")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableNodo = CType(MyBase.Tables("Nodo"),NodoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNodo) Is Nothing) Then
                Me.tableNodo.InitVars
            End If
        End If
        Me.tablePeriferiche = CType(MyBase.Tables("Periferiche"),PerifericheDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePeriferiche) Is Nothing) Then
                Me.tablePeriferiche.InitVars
            End If
        End If
        Me.tableAzione = CType(MyBase.Tables("Azione"),AzioneDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAzione) Is Nothing) Then
                Me.tableAzione.InitVars
            End If
        End If
        Me.tableElenco_Scenari = CType(MyBase.Tables("Elenco_Scenari"),Elenco_ScenariDataTable)
        If (initTable = true) Then
            If (Not (Me.tableElenco_Scenari) Is Nothing) Then
                Me.tableElenco_Scenari.InitVars
            End If
        End If
        Me.tableScenari = CType(MyBase.Tables("Scenari"),ScenariDataTable)
        If (initTable = true) Then
            If (Not (Me.tableScenari) Is Nothing) Then
                Me.tableScenari.InitVars
            End If
        End If
        Me.tablePersonale = CType(MyBase.Tables("Personale"),PersonaleDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePersonale) Is Nothing) Then
                Me.tablePersonale.InitVars
            End If
        End If
        Me.tableOrario_Accessi = CType(MyBase.Tables("Orario_Accessi"),Orario_AccessiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOrario_Accessi) Is Nothing) Then
                Me.tableOrario_Accessi.InitVars
            End If
        End If
        Me.tableSicurezza_Ingressi = CType(MyBase.Tables("Sicurezza_Ingressi"),Sicurezza_IngressiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSicurezza_Ingressi) Is Nothing) Then
                Me.tableSicurezza_Ingressi.InitVars
            End If
        End If
        Me.tableSicurezza_Settori = CType(MyBase.Tables("Sicurezza_Settori"),Sicurezza_SettoriDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSicurezza_Settori) Is Nothing) Then
                Me.tableSicurezza_Settori.InitVars
            End If
        End If
        Me.tableGsm_Gestori = CType(MyBase.Tables("Gsm_Gestori"),Gsm_GestoriDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGsm_Gestori) Is Nothing) Then
                Me.tableGsm_Gestori.InitVars
            End If
        End If
        Me.tableGsm_Uscite = CType(MyBase.Tables("Gsm_Uscite"),Gsm_UsciteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGsm_Uscite) Is Nothing) Then
                Me.tableGsm_Uscite.InitVars
            End If
        End If
        Me.tableAzioni_Gsm = CType(MyBase.Tables("Azioni_Gsm"),Azioni_GsmDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAzioni_Gsm) Is Nothing) Then
                Me.tableAzioni_Gsm.InitVars
            End If
        End If
        Me.tableSedi = CType(MyBase.Tables("Sedi"),SediDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSedi) Is Nothing) Then
                Me.tableSedi.InitVars
            End If
        End If
        Me.tableAzioni_Sinottico = CType(MyBase.Tables("Azioni_Sinottico"),Azioni_SinotticoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAzioni_Sinottico) Is Nothing) Then
                Me.tableAzioni_Sinottico.InitVars
            End If
        End If
        Me.tableImpianti = CType(MyBase.Tables("Impianti"),ImpiantiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableImpianti) Is Nothing) Then
                Me.tableImpianti.InitVars
            End If
        End If
        Me.tableGsm_Ingressi = CType(MyBase.Tables("Gsm_Ingressi"),Gsm_IngressiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGsm_Ingressi) Is Nothing) Then
                Me.tableGsm_Ingressi.InitVars
            End If
        End If
        Me.tableSetup = CType(MyBase.Tables("Setup"),SetupDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSetup) Is Nothing) Then
                Me.tableSetup.InitVars
            End If
        End If
        Me.tableAzioni_Gsm_Interne = CType(MyBase.Tables("Azioni_Gsm_Interne"),Azioni_Gsm_InterneDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAzioni_Gsm_Interne) Is Nothing) Then
                Me.tableAzioni_Gsm_Interne.InitVars
            End If
        End If
        Me.relationNodoPeriferiche = Me.Relations("NodoPeriferiche")
        Me.relationPerifericheAzione = Me.Relations("PerifericheAzione")
        Me.relationScenariElenco_Scenari = Me.Relations("ScenariElenco_Scenari")
        Me._relation_FD1CA52A_F64E_4187_AA30_31BF1960AB8B_ = Me.Relations("{FD1CA52A-F64E-4187-AA30-31BF1960AB8B}")
        Me.relationPerifericheAzioni_Sinottico = Me.Relations("PerifericheAzioni_Sinottico")
    End Sub
    
End Class
