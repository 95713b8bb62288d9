Option Strict Off
Option Explicit On

Partial Public Class DatiDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Orario_AccessiDataTable
        Inherits Global.System.Data.TypedTableBase(Of Orario_AccessiRow)
        
        Private columnEtichetta As Global.System.Data.DataColumn
        
        Private columnLunedi_entrata As Global.System.Data.DataColumn
        
        Private columnLunedi_pausa As Global.System.Data.DataColumn
        
        Private columnLunedi_rientro As Global.System.Data.DataColumn
        
        Private columnLunedi_uscita As Global.System.Data.DataColumn
        
        Private columnMartedi_entrata As Global.System.Data.DataColumn
        
        Private columnMartedi_pausa As Global.System.Data.DataColumn
        
        Private columnMartedi_rientro As Global.System.Data.DataColumn
        
        Private columnMartedi_uscita As Global.System.Data.DataColumn
        
        Private columnMercoledi_entrata As Global.System.Data.DataColumn
        
        Private columnMercoledi_pausa As Global.System.Data.DataColumn
        
        Private columnMercoledi_rientro As Global.System.Data.DataColumn
        
        Private columnMercoledi_uscita As Global.System.Data.DataColumn
        
        Private columnGiovedi_entrata As Global.System.Data.DataColumn
        
        Private columnGiovedi_pausa As Global.System.Data.DataColumn
        
        Private columnGiovedi_rientro As Global.System.Data.DataColumn
        
        Private columnGiovedi_uscita As Global.System.Data.DataColumn
        
        Private columnVenerdi_entrata As Global.System.Data.DataColumn
        
        Private columnVenerdi_pausa As Global.System.Data.DataColumn
        
        Private columnVenerdi_rientro As Global.System.Data.DataColumn
        
        Private columnVenerdi_uscita As Global.System.Data.DataColumn
        
        Private columnSabato_entrata As Global.System.Data.DataColumn
        
        Private columnSabato_pausa As Global.System.Data.DataColumn
        
        Private columnSabato_rientro As Global.System.Data.DataColumn
        
        Private columnSabato_uscita As Global.System.Data.DataColumn
        
        Private columnDomenica_entrata As Global.System.Data.DataColumn
        
        Private columnDomenica_pausa As Global.System.Data.DataColumn
        
        Private columnDomenica_rientro As Global.System.Data.DataColumn
        
        Private columnDomenica_uscita As Global.System.Data.DataColumn
        
        Private columnID_Orario_Accessi As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEtichetta = New Global.System.Data.DataColumn("Etichetta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtichetta)
            Me.columnLunedi_entrata = New Global.System.Data.DataColumn("Lunedi_entrata", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLunedi_entrata)
            Me.columnLunedi_pausa = New Global.System.Data.DataColumn("Lunedi_pausa", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLunedi_pausa)
            Me.columnLunedi_rientro = New Global.System.Data.DataColumn("Lunedi_rientro", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLunedi_rientro)
            Me.columnLunedi_uscita = New Global.System.Data.DataColumn("Lunedi_uscita", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLunedi_uscita)
            Me.columnMartedi_entrata = New Global.System.Data.DataColumn("Martedi_entrata", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMartedi_entrata)
            Me.columnMartedi_pausa = New Global.System.Data.DataColumn("Martedi_pausa", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMartedi_pausa)
            Me.columnMartedi_rientro = New Global.System.Data.DataColumn("Martedi_rientro", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMartedi_rientro)
            Me.columnMartedi_uscita = New Global.System.Data.DataColumn("Martedi_uscita", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMartedi_uscita)
            Me.columnMercoledi_entrata = New Global.System.Data.DataColumn("Mercoledi_entrata", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMercoledi_entrata)
            Me.columnMercoledi_pausa = New Global.System.Data.DataColumn("Mercoledi_pausa", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMercoledi_pausa)
            Me.columnMercoledi_rientro = New Global.System.Data.DataColumn("Mercoledi_rientro", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMercoledi_rientro)
            Me.columnMercoledi_uscita = New Global.System.Data.DataColumn("Mercoledi_uscita", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMercoledi_uscita)
            Me.columnGiovedi_entrata = New Global.System.Data.DataColumn("Giovedi_entrata", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiovedi_entrata)
            Me.columnGiovedi_pausa = New Global.System.Data.DataColumn("Giovedi_pausa", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiovedi_pausa)
            Me.columnGiovedi_rientro = New Global.System.Data.DataColumn("Giovedi_rientro", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiovedi_rientro)
            Me.columnGiovedi_uscita = New Global.System.Data.DataColumn("Giovedi_uscita", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiovedi_uscita)
            Me.columnVenerdi_entrata = New Global.System.Data.DataColumn("Venerdi_entrata", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVenerdi_entrata)
            Me.columnVenerdi_pausa = New Global.System.Data.DataColumn("Venerdi_pausa", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVenerdi_pausa)
            Me.columnVenerdi_rientro = New Global.System.Data.DataColumn("Venerdi_rientro", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVenerdi_rientro)
            Me.columnVenerdi_uscita = New Global.System.Data.DataColumn("Venerdi_uscita", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVenerdi_uscita)
            Me.columnSabato_entrata = New Global.System.Data.DataColumn("Sabato_entrata", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSabato_entrata)
            Me.columnSabato_pausa = New Global.System.Data.DataColumn("Sabato_pausa", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSabato_pausa)
            Me.columnSabato_rientro = New Global.System.Data.DataColumn("Sabato_rientro", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSabato_rientro)
            Me.columnSabato_uscita = New Global.System.Data.DataColumn("Sabato_uscita", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSabato_uscita)
            Me.columnDomenica_entrata = New Global.System.Data.DataColumn("Domenica_entrata", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDomenica_entrata)
            Me.columnDomenica_pausa = New Global.System.Data.DataColumn("Domenica_pausa", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDomenica_pausa)
            Me.columnDomenica_rientro = New Global.System.Data.DataColumn("Domenica_rientro", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDomenica_rientro)
            Me.columnDomenica_uscita = New Global.System.Data.DataColumn("Domenica_uscita", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDomenica_uscita)
            Me.columnID_Orario_Accessi = New Global.System.Data.DataColumn("ID_Orario_Accessi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_Orario_Accessi)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_Orario_Accessi}, true))
            Me.columnEtichetta.MaxLength = 50
            Me.columnID_Orario_Accessi.AutoIncrement = true
            Me.columnID_Orario_Accessi.AutoIncrementSeed = -1
            Me.columnID_Orario_Accessi.AutoIncrementStep = -1
            Me.columnID_Orario_Accessi.AllowDBNull = false
            Me.columnID_Orario_Accessi.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewOrario_AccessiRow() As Orario_AccessiRow
            Return CType(Me.NewRow,Orario_AccessiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Orario_AccessiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Orario_AccessiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Orario_AccessiRowChanged(Me, New Orario_AccessiRowChangeEvent(CType(e.Row,Orario_AccessiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Orario_AccessiRowChanging(Me, New Orario_AccessiRowChangeEvent(CType(e.Row,Orario_AccessiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Orario_AccessiRowDeleted(Me, New Orario_AccessiRowChangeEvent(CType(e.Row,Orario_AccessiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Orario_AccessiRowDeleting(Me, New Orario_AccessiRowChangeEvent(CType(e.Row,Orario_AccessiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveOrario_AccessiRow(ByVal row As Orario_AccessiRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DatiDataSet = New DatiDataSet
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
            attribute2.FixedValue = "Orario_AccessiDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Sicurezza_IngressiDataTable
        Inherits Global.System.Data.TypedTableBase(Of Sicurezza_IngressiRow)
        
        Private columnID_Ingressi As Global.System.Data.DataColumn
        
        Private columnIngresso As Global.System.Data.DataColumn
        
        Private columnDescrizione As Global.System.Data.DataColumn
        
        Private columnPeriferica As Global.System.Data.DataColumn
        
        Private columnNodo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Sicurezza_Ingressi"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ID_IngressiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_Ingressi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IngressoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIngresso
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PerifericaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeriferica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNodo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Sicurezza_IngressiRow
            Get
                Return CType(Me.Rows(index),Sicurezza_IngressiRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Sicurezza_IngressiRowChanging As Sicurezza_IngressiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Sicurezza_IngressiRowChanged As Sicurezza_IngressiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Sicurezza_IngressiRowDeleting As Sicurezza_IngressiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Sicurezza_IngressiRowDeleted As Sicurezza_IngressiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddSicurezza_IngressiRow(ByVal row As Sicurezza_IngressiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSicurezza_IngressiRow(ByVal Ingresso As Integer, ByVal Descrizione As String, ByVal Periferica As Integer, ByVal Nodo As Integer) As Sicurezza_IngressiRow
            Dim rowSicurezza_IngressiRow As Sicurezza_IngressiRow = CType(Me.NewRow,Sicurezza_IngressiRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Ingresso, Descrizione, Periferica, Nodo}
            rowSicurezza_IngressiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSicurezza_IngressiRow)
            Return rowSicurezza_IngressiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID_Ingressi(ByVal ID_Ingressi As Integer) As Sicurezza_IngressiRow
            Return CType(Me.Rows.Find(New Object() {ID_Ingressi}),Sicurezza_IngressiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Sicurezza_IngressiDataTable = CType(MyBase.Clone,Sicurezza_IngressiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Sicurezza_IngressiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_Ingressi = MyBase.Columns("ID_Ingressi")
            Me.columnIngresso = MyBase.Columns("Ingresso")
            Me.columnDescrizione = MyBase.Columns("Descrizione")
            Me.columnPeriferica = MyBase.Columns("Periferica")
            Me.columnNodo = MyBase.Columns("Nodo")
        End Sub
        
    End Class
    
End Class
