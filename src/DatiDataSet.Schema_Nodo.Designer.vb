Option Strict Off
Option Explicit On

Partial Public Class DatiDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Sub InitClass()
        Me.DataSetName = "DatiDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DatiDataSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableNodo = New NodoDataTable()
        MyBase.Tables.Add(Me.tableNodo)
        Me.tablePeriferiche = New PerifericheDataTable()
        MyBase.Tables.Add(Me.tablePeriferiche)
        Me.tableAzione = New AzioneDataTable()
        MyBase.Tables.Add(Me.tableAzione)
        Me.tableElenco_Scenari = New Elenco_ScenariDataTable()
        MyBase.Tables.Add(Me.tableElenco_Scenari)
        Me.tableScenari = New ScenariDataTable()
        MyBase.Tables.Add(Me.tableScenari)
        Me.tablePersonale = New PersonaleDataTable()
        MyBase.Tables.Add(Me.tablePersonale)
        Me.tableOrario_Accessi = New Orario_AccessiDataTable()
        MyBase.Tables.Add(Me.tableOrario_Accessi)
        Me.tableSicurezza_Ingressi = New Sicurezza_IngressiDataTable()
        MyBase.Tables.Add(Me.tableSicurezza_Ingressi)
        Me.tableSicurezza_Settori = New Sicurezza_SettoriDataTable()
        MyBase.Tables.Add(Me.tableSicurezza_Settori)
        Me.tableGsm_Gestori = New Gsm_GestoriDataTable()
        MyBase.Tables.Add(Me.tableGsm_Gestori)
        Me.tableGsm_Uscite = New Gsm_UsciteDataTable()
        MyBase.Tables.Add(Me.tableGsm_Uscite)
        Me.tableAzioni_Gsm = New Azioni_GsmDataTable()
        MyBase.Tables.Add(Me.tableAzioni_Gsm)
        Me.tableSedi = New SediDataTable()
        MyBase.Tables.Add(Me.tableSedi)
        Me.tableAzioni_Sinottico = New Azioni_SinotticoDataTable()
        MyBase.Tables.Add(Me.tableAzioni_Sinottico)
        Me.tableImpianti = New ImpiantiDataTable()
        MyBase.Tables.Add(Me.tableImpianti)
        Me.tableGsm_Ingressi = New Gsm_IngressiDataTable()
        MyBase.Tables.Add(Me.tableGsm_Ingressi)
        Me.tableSetup = New SetupDataTable()
        MyBase.Tables.Add(Me.tableSetup)
        Me.tableAzioni_Gsm_Interne = New Azioni_Gsm_InterneDataTable()
        MyBase.Tables.Add(Me.tableAzioni_Gsm_Interne)
        Me.relationNodoPeriferiche = New Global.System.Data.DataRelation("NodoPeriferiche", New Global.System.Data.DataColumn() {Me.tableNodo.ID_NodoColumn}, New Global.System.Data.DataColumn() {Me.tablePeriferiche.NodoColumn}, False)
        Me.Relations.Add(Me.relationNodoPeriferiche)
        Me.relationPerifericheAzione = New Global.System.Data.DataRelation("PerifericheAzione", New Global.System.Data.DataColumn() {Me.tablePeriferiche.ID_PerifericheColumn}, New Global.System.Data.DataColumn() {Me.tableAzione.ID_PerifericaColumn}, False)
        Me.Relations.Add(Me.relationPerifericheAzione)
        Me.relationScenariElenco_Scenari = New Global.System.Data.DataRelation("ScenariElenco_Scenari", New Global.System.Data.DataColumn() {Me.tableScenari.ID_ScenariColumn}, New Global.System.Data.DataColumn() {Me.tableElenco_Scenari.ID_ScenarioColumn}, False)
        Me.Relations.Add(Me.relationScenariElenco_Scenari)
        Me._relation_FD1CA52A_F64E_4187_AA30_31BF1960AB8B_ = New Global.System.Data.DataRelation("{FD1CA52A-F64E-4187-AA30-31BF1960AB8B}", New Global.System.Data.DataColumn() {Me.tableOrario_Accessi.ID_Orario_AccessiColumn}, New Global.System.Data.DataColumn() {Me.tablePersonale.Orario_AccessiColumn}, False)
        Me.Relations.Add(Me._relation_FD1CA52A_F64E_4187_AA30_31BF1960AB8B_)
        Me.relationPerifericheAzioni_Sinottico = New Global.System.Data.DataRelation("PerifericheAzioni_Sinottico", New Global.System.Data.DataColumn() {Me.tablePeriferiche.ID_PerifericheColumn}, New Global.System.Data.DataColumn() {Me.tableAzioni_Sinottico.ID_PerifericaColumn}, False)
        Me.Relations.Add(Me.relationPerifericheAzioni_Sinottico)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeNodo() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializePeriferiche() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeAzione() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeElenco_Scenari() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeScenari() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializePersonale() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeOrario_Accessi() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeSicurezza_Ingressi() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeSicurezza_Settori() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeGsm_Gestori() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeGsm_Uscite() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeAzioni_Gsm() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeSedi() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeAzioni_Sinottico() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeImpianti() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeGsm_Ingressi() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeSetup() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Function ShouldSerializeAzioni_Gsm_Interne() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DatiDataSet = New DatiDataSet()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub NodoRowChangeEventHandler(ByVal sender As Object, ByVal e As NodoRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub PerifericheRowChangeEventHandler(ByVal sender As Object, ByVal e As PerifericheRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub AzioneRowChangeEventHandler(ByVal sender As Object, ByVal e As AzioneRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Elenco_ScenariRowChangeEventHandler(ByVal sender As Object, ByVal e As Elenco_ScenariRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub ScenariRowChangeEventHandler(ByVal sender As Object, ByVal e As ScenariRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub PersonaleRowChangeEventHandler(ByVal sender As Object, ByVal e As PersonaleRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Orario_AccessiRowChangeEventHandler(ByVal sender As Object, ByVal e As Orario_AccessiRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Sicurezza_IngressiRowChangeEventHandler(ByVal sender As Object, ByVal e As Sicurezza_IngressiRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Sicurezza_SettoriRowChangeEventHandler(ByVal sender As Object, ByVal e As Sicurezza_SettoriRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Gsm_GestoriRowChangeEventHandler(ByVal sender As Object, ByVal e As Gsm_GestoriRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Gsm_UsciteRowChangeEventHandler(ByVal sender As Object, ByVal e As Gsm_UsciteRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Azioni_GsmRowChangeEventHandler(ByVal sender As Object, ByVal e As Azioni_GsmRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub SediRowChangeEventHandler(ByVal sender As Object, ByVal e As SediRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Azioni_SinotticoRowChangeEventHandler(ByVal sender As Object, ByVal e As Azioni_SinotticoRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub ImpiantiRowChangeEventHandler(ByVal sender As Object, ByVal e As ImpiantiRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Gsm_IngressiRowChangeEventHandler(ByVal sender As Object, ByVal e As Gsm_IngressiRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub SetupRowChangeEventHandler(ByVal sender As Object, ByVal e As SetupRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Delegate Sub Azioni_Gsm_InterneRowChangeEventHandler(ByVal sender As Object, ByVal e As Azioni_Gsm_InterneRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class NodoDataTable
        Inherits Global.System.Data.TypedTableBase(Of NodoRow)
        
        Private columnID_Nodo As Global.System.Data.DataColumn
        
        Private columnNumero As Global.System.Data.DataColumn
        
        Private columnSedi As Global.System.Data.DataColumn
        
        Private columnDescrizione As Global.System.Data.DataColumn
        
        Private columnA_In1 As Global.System.Data.DataColumn
        
        Private columnA_In2 As Global.System.Data.DataColumn
        
        Private columnA_In3 As Global.System.Data.DataColumn
        
        Private columnA_In4 As Global.System.Data.DataColumn
        
        Private columnTipo_Nodo As Global.System.Data.DataColumn
        
        Private columnAllarme_1 As Global.System.Data.DataColumn
        
        Private columnAllarme_2 As Global.System.Data.DataColumn
        
        Private columnAllarme_3 As Global.System.Data.DataColumn
        
        Private columnAllarme_4 As Global.System.Data.DataColumn
        
        Private columnOut_1 As Global.System.Data.DataColumn
        
        Private columnOut_2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub New()
            MyBase.New
            Me.TableName = "Nodo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property ID_NodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_Nodo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property NumeroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumero
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property SediColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSedi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property DescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property A_In1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA_In1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property A_In2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA_In2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property A_In3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA_In3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property A_In4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA_In4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Tipo_NodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipo_Nodo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Allarme_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllarme_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Allarme_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllarme_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Allarme_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllarme_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Allarme_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllarme_4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Out_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOut_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Out_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOut_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As NodoRow
            Get
                Return CType(Me.Rows(index),NodoRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event NodoRowChanging As NodoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event NodoRowChanged As NodoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event NodoRowDeleting As NodoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event NodoRowDeleted As NodoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Sub AddNodoRow(ByVal row As NodoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Function AddNodoRow( _
                    ByVal Numero As Byte,  _
                    ByVal Sedi As Integer,  _
                    ByVal Descrizione As String,  _
                    ByVal A_In1 As Boolean,  _
                    ByVal A_In2 As Boolean,  _
                    ByVal A_In3 As Boolean,  _
                    ByVal A_In4 As Boolean,  _
                    ByVal Tipo_Nodo As String,  _
                    ByVal Allarme_1 As String,  _
                    ByVal Allarme_2 As String,  _
                    ByVal Allarme_3 As String,  _
                    ByVal Allarme_4 As String,  _
                    ByVal Out_1 As String,  _
                    ByVal Out_2 As String) As NodoRow
            Dim rowNodoRow As NodoRow = CType(Me.NewRow,NodoRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Numero, Sedi, Descrizione, A_In1, A_In2, A_In3, A_In4, Tipo_Nodo, Allarme_1, Allarme_2, Allarme_3, Allarme_4, Out_1, Out_2}
            rowNodoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNodoRow)
            Return rowNodoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function FindByID_Nodo(ByVal ID_Nodo As Integer) As NodoRow
            Return CType(Me.Rows.Find(New Object() {ID_Nodo}),NodoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NodoDataTable = CType(MyBase.Clone,NodoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NodoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub InitVars()
            Me.columnID_Nodo = MyBase.Columns("ID_Nodo")
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnSedi = MyBase.Columns("Sedi")
            Me.columnDescrizione = MyBase.Columns("Descrizione")
            Me.columnA_In1 = MyBase.Columns("A_In1")
            Me.columnA_In2 = MyBase.Columns("A_In2")
            Me.columnA_In3 = MyBase.Columns("A_In3")
            Me.columnA_In4 = MyBase.Columns("A_In4")
            Me.columnTipo_Nodo = MyBase.Columns("Tipo_Nodo")
            Me.columnAllarme_1 = MyBase.Columns("Allarme_1")
            Me.columnAllarme_2 = MyBase.Columns("Allarme_2")
            Me.columnAllarme_3 = MyBase.Columns("Allarme_3")
            Me.columnAllarme_4 = MyBase.Columns("Allarme_4")
            Me.columnOut_1 = MyBase.Columns("Out_1")
            Me.columnOut_2 = MyBase.Columns("Out_2")
        End Sub
        
    End Class
    
End Class
