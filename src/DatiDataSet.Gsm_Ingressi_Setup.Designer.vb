Partial Public Class DatiDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Gsm_IngressiDataTable
        Inherits Global.System.Data.TypedTableBase(Of Gsm_IngressiRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Gsm_IngressiRowChanging As Gsm_IngressiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Gsm_IngressiRowChanged As Gsm_IngressiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Gsm_IngressiRowDeleting As Gsm_IngressiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Gsm_IngressiRowDeleted As Gsm_IngressiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddGsm_IngressiRow(ByVal row As Gsm_IngressiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddGsm_IngressiRow( _
                    ByVal Ingresso As Integer,  _
                    ByVal Escluso As Boolean,  _
                    ByVal Settore1 As Boolean,  _
                    ByVal Settore2 As Boolean,  _
                    ByVal Settore3 As Boolean,  _
                    ByVal Settore4 As Boolean,  _
                    ByVal Preallarme As Integer,  _
                    ByVal Mex_On As String,  _
                    ByVal Mex_Off As String,  _
                    ByVal Fonia_On As String,  _
                    ByVal Fonia_Off As String,  _
                    ByVal Abilita_mex_on As Boolean,  _
                    ByVal Abilita_mex_off As Boolean,  _
                    ByVal Ingresso_Tipo As String,  _
                    ByVal Invio_fonia As Boolean,  _
                    ByVal Invio_Mex As Boolean,  _
                    ByVal Invio_Out1 As Boolean,  _
                    ByVal Invio_Out2 As Boolean,  _
                    ByVal Tel1 As Integer,  _
                    ByVal Tel2 As Integer,  _
                    ByVal Tel3 As Integer,  _
                    ByVal Tel4 As Integer,  _
                    ByVal Tel5 As Integer,  _
                    ByVal Tel6 As Integer,  _
                    ByVal Tel7 As Integer,  _
                    ByVal Tel8 As Integer,  _
                    ByVal Sms1 As Integer,  _
                    ByVal Sms2 As Integer,  _
                    ByVal Sms3 As Integer,  _
                    ByVal Sms4 As Integer,  _
                    ByVal Sms5 As Integer,  _
                    ByVal Sms6 As Integer,  _
                    ByVal Sms7 As Integer,  _
                    ByVal Sms8 As Integer) As Gsm_IngressiRow
            Dim rowGsm_IngressiRow As Gsm_IngressiRow = CType(Me.NewRow,Gsm_IngressiRow)
            Dim columnValuesArray() As Object = New Object() {Ingresso, Escluso, Settore1, Settore2, Settore3, Settore4, Preallarme, Mex_On, Mex_Off, Fonia_On, Fonia_Off, Abilita_mex_on, Abilita_mex_off, Ingresso_Tipo, Invio_fonia, Invio_Mex, Invio_Out1, Invio_Out2, Tel1, Tel2, Tel3, Tel4, Tel5, Tel6, Tel7, Tel8, Sms1, Sms2, Sms3, Sms4, Sms5, Sms6, Sms7, Sms8, Nothing}
            rowGsm_IngressiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowGsm_IngressiRow)
            Return rowGsm_IngressiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID_Ingressi(ByVal ID_Ingressi As Integer) As Gsm_IngressiRow
            Return CType(Me.Rows.Find(New Object() {ID_Ingressi}),Gsm_IngressiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Gsm_IngressiDataTable = CType(MyBase.Clone,Gsm_IngressiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Gsm_IngressiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIngresso = MyBase.Columns("Ingresso")
            Me.columnEscluso = MyBase.Columns("Escluso")
            Me.columnSettore1 = MyBase.Columns("Settore1")
            Me.columnSettore2 = MyBase.Columns("Settore2")
            Me.columnSettore3 = MyBase.Columns("Settore3")
            Me.columnSettore4 = MyBase.Columns("Settore4")
            Me.columnPreallarme = MyBase.Columns("Preallarme")
            Me.columnMex_On = MyBase.Columns("Mex_On")
            Me.columnMex_Off = MyBase.Columns("Mex_Off")
            Me.columnFonia_On = MyBase.Columns("Fonia_On")
            Me.columnFonia_Off = MyBase.Columns("Fonia_Off")
            Me.columnAbilita_mex_on = MyBase.Columns("Abilita_mex_on")
            Me.columnAbilita_mex_off = MyBase.Columns("Abilita_mex_off")
            Me.columnIngresso_Tipo = MyBase.Columns("Ingresso_Tipo")
            Me.columnInvio_fonia = MyBase.Columns("Invio_fonia")
            Me.columnInvio_Mex = MyBase.Columns("Invio_Mex")
            Me.columnInvio_Out1 = MyBase.Columns("Invio_Out1")
            Me.columnInvio_Out2 = MyBase.Columns("Invio_Out2")
            Me.columnTel1 = MyBase.Columns("Tel1")
            Me.columnTel2 = MyBase.Columns("Tel2")
            Me.columnTel3 = MyBase.Columns("Tel3")
            Me.columnTel4 = MyBase.Columns("Tel4")
            Me.columnTel5 = MyBase.Columns("Tel5")
            Me.columnTel6 = MyBase.Columns("Tel6")
            Me.columnTel7 = MyBase.Columns("Tel7")
            Me.columnTel8 = MyBase.Columns("Tel8")
            Me.columnSms1 = MyBase.Columns("Sms1")
            Me.columnSms2 = MyBase.Columns("Sms2")
            Me.columnSms3 = MyBase.Columns("Sms3")
            Me.columnSms4 = MyBase.Columns("Sms4")
            Me.columnSms5 = MyBase.Columns("Sms5")
            Me.columnSms6 = MyBase.Columns("Sms6")
            Me.columnSms7 = MyBase.Columns("Sms7")
            Me.columnSms8 = MyBase.Columns("Sms8")
            Me.columnID_Ingressi = MyBase.Columns("ID_Ingressi")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIngresso = New Global.System.Data.DataColumn("Ingresso", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIngresso)
            Me.columnEscluso = New Global.System.Data.DataColumn("Escluso", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEscluso)
            Me.columnSettore1 = New Global.System.Data.DataColumn("Settore1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettore1)
            Me.columnSettore2 = New Global.System.Data.DataColumn("Settore2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettore2)
            Me.columnSettore3 = New Global.System.Data.DataColumn("Settore3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettore3)
            Me.columnSettore4 = New Global.System.Data.DataColumn("Settore4", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettore4)
            Me.columnPreallarme = New Global.System.Data.DataColumn("Preallarme", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreallarme)
            Me.columnMex_On = New Global.System.Data.DataColumn("Mex_On", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMex_On)
            Me.columnMex_Off = New Global.System.Data.DataColumn("Mex_Off", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMex_Off)
            Me.columnFonia_On = New Global.System.Data.DataColumn("Fonia_On", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFonia_On)
            Me.columnFonia_Off = New Global.System.Data.DataColumn("Fonia_Off", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFonia_Off)
            Me.columnAbilita_mex_on = New Global.System.Data.DataColumn("Abilita_mex_on", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbilita_mex_on)
            Me.columnAbilita_mex_off = New Global.System.Data.DataColumn("Abilita_mex_off", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbilita_mex_off)
            Me.columnIngresso_Tipo = New Global.System.Data.DataColumn("Ingresso_Tipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIngresso_Tipo)
            Me.columnInvio_fonia = New Global.System.Data.DataColumn("Invio_fonia", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvio_fonia)
            Me.columnInvio_Mex = New Global.System.Data.DataColumn("Invio_Mex", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvio_Mex)
            Me.columnInvio_Out1 = New Global.System.Data.DataColumn("Invio_Out1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvio_Out1)
            Me.columnInvio_Out2 = New Global.System.Data.DataColumn("Invio_Out2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvio_Out2)
            Me.columnTel1 = New Global.System.Data.DataColumn("Tel1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel1)
            Me.columnTel2 = New Global.System.Data.DataColumn("Tel2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel2)
            Me.columnTel3 = New Global.System.Data.DataColumn("Tel3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel3)
            Me.columnTel4 = New Global.System.Data.DataColumn("Tel4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel4)
            Me.columnTel5 = New Global.System.Data.DataColumn("Tel5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel5)
            Me.columnTel6 = New Global.System.Data.DataColumn("Tel6", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel6)
            Me.columnTel7 = New Global.System.Data.DataColumn("Tel7", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel7)
            Me.columnTel8 = New Global.System.Data.DataColumn("Tel8", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel8)
            Me.columnSms1 = New Global.System.Data.DataColumn("Sms1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSms1)
            Me.columnSms2 = New Global.System.Data.DataColumn("Sms2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSms2)
            Me.columnSms3 = New Global.System.Data.DataColumn("Sms3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSms3)
            Me.columnSms4 = New Global.System.Data.DataColumn("Sms4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSms4)
            Me.columnSms5 = New Global.System.Data.DataColumn("Sms5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSms5)
            Me.columnSms6 = New Global.System.Data.DataColumn("Sms6", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSms6)
            Me.columnSms7 = New Global.System.Data.DataColumn("Sms7", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSms7)
            Me.columnSms8 = New Global.System.Data.DataColumn("Sms8", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSms8)
            Me.columnID_Ingressi = New Global.System.Data.DataColumn("ID_Ingressi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_Ingressi)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_Ingressi}, true))
            Me.columnMex_On.MaxLength = 255
            Me.columnMex_Off.MaxLength = 255
            Me.columnFonia_On.MaxLength = 255
            Me.columnFonia_Off.MaxLength = 255
            Me.columnIngresso_Tipo.MaxLength = 255
            Me.columnID_Ingressi.AutoIncrement = true
            Me.columnID_Ingressi.AutoIncrementSeed = -1
            Me.columnID_Ingressi.AutoIncrementStep = -1
            Me.columnID_Ingressi.AllowDBNull = false
            Me.columnID_Ingressi.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewGsm_IngressiRow() As Gsm_IngressiRow
            Return CType(Me.NewRow,Gsm_IngressiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Gsm_IngressiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Gsm_IngressiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Gsm_IngressiRowChangedEvent) Is Nothing) Then
                RaiseEvent Gsm_IngressiRowChanged(Me, New Gsm_IngressiRowChangeEvent(CType(e.Row,Gsm_IngressiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Gsm_IngressiRowChangingEvent) Is Nothing) Then
                RaiseEvent Gsm_IngressiRowChanging(Me, New Gsm_IngressiRowChangeEvent(CType(e.Row,Gsm_IngressiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Gsm_IngressiRowDeletedEvent) Is Nothing) Then
                RaiseEvent Gsm_IngressiRowDeleted(Me, New Gsm_IngressiRowChangeEvent(CType(e.Row,Gsm_IngressiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Gsm_IngressiRowDeletingEvent) Is Nothing) Then
                RaiseEvent Gsm_IngressiRowDeleting(Me, New Gsm_IngressiRowChangeEvent(CType(e.Row,Gsm_IngressiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveGsm_IngressiRow(ByVal row As Gsm_IngressiRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DatiDataSet = New DatiDataSet()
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
            attribute2.FixedValue = "Gsm_IngressiDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SetupDataTable
        Inherits Global.System.Data.TypedTableBase(Of SetupRow)
        
        Private columnID_Setup As Global.System.Data.DataColumn
        
        Private columnGsm_durata_mex_audio As Global.System.Data.DataColumn
        
        Private columnGsm_cicli_chiamata_audio As Global.System.Data.DataColumn
        
        Private columnGestore As Global.System.Data.DataColumn
        
        Private columnApplicazione As Global.System.Data.DataColumn
        
        Private columnInstallatore As Global.System.Data.DataColumn
        
        Private columnData_progetto As Global.System.Data.DataColumn
        
        Private columnUtente_progetto As Global.System.Data.DataColumn
        
        Private columnFile_progetto As Global.System.Data.DataColumn
        
        Private columnPulsante1 As Global.System.Data.DataColumn
        
        Private columnPulsante2 As Global.System.Data.DataColumn
        
        Private columnPulsante3 As Global.System.Data.DataColumn
        
        Private columnPulsante4 As Global.System.Data.DataColumn
        
        Private columnPulsante5 As Global.System.Data.DataColumn
        
        Private columnPulsante6 As Global.System.Data.DataColumn
        
        Private columnPulsante7 As Global.System.Data.DataColumn
        
        Private columnPulsante8 As Global.System.Data.DataColumn
        
        Private columnMic_liv As Global.System.Data.DataColumn
        
        Private columnAltop_liv As Global.System.Data.DataColumn
        
        Private columnTipoTastiera1 As Global.System.Data.DataColumn
        
        Private columnTipoTastiera2 As Global.System.Data.DataColumn
        
        Private columnTipoTastiera3 As Global.System.Data.DataColumn
        
        Private columnTipoTastiera4 As Global.System.Data.DataColumn
        
        Private columnTipoTastiera5 As Global.System.Data.DataColumn
        
        Private columnTipoTastiera6 As Global.System.Data.DataColumn
        
        Private columnTipoTastiera7 As Global.System.Data.DataColumn
        
        Private columnTipoTastiera8 As Global.System.Data.DataColumn
        
        Private columnAzione_CodPass1 As Global.System.Data.DataColumn
        
        Private columnAzione_CodPass2 As Global.System.Data.DataColumn
        
        Private columnAzione_CodPass3 As Global.System.Data.DataColumn
        
        Private columnAzione_CodPass4 As Global.System.Data.DataColumn
        
        Private columnPassword1 As Global.System.Data.DataColumn
        
        Private columnPassword2 As Global.System.Data.DataColumn
        
        Private columnPassword3 As Global.System.Data.DataColumn
        
        Private columnPassword4 As Global.System.Data.DataColumn
        
        Private columnTempo_uscita_settori As Global.System.Data.DataColumn
        
        Private columnPorta_lan As Global.System.Data.DataColumn
        
        Private columnNome_Blutooth As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Setup"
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
        Public ReadOnly Property Gsm_durata_mex_audioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGsm_durata_mex_audio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Gsm_cicli_chiamata_audioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGsm_cicli_chiamata_audio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GestoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGestore
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ApplicazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplicazione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InstallatoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInstallatore
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Data_progettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnData_progetto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Utente_progettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUtente_progetto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property File_progettoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile_progetto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pulsante1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPulsante1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pulsante2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPulsante2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pulsante3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPulsante3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pulsante4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPulsante4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pulsante5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPulsante5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pulsante6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPulsante6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pulsante7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPulsante7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pulsante8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPulsante8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Mic_livColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMic_liv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Altop_livColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAltop_liv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipoTastiera1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoTastiera1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipoTastiera2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoTastiera2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipoTastiera3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoTastiera3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipoTastiera4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoTastiera4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipoTastiera5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoTastiera5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipoTastiera6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoTastiera6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipoTastiera7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoTastiera7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipoTastiera8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoTastiera8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Azione_CodPass1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAzione_CodPass1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Azione_CodPass2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAzione_CodPass2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Azione_CodPass3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAzione_CodPass3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Azione_CodPass4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAzione_CodPass4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Password1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Password2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Password3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Password4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Tempo_uscita_settoriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTempo_uscita_settori
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Porta_lanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPorta_lan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Nome_BlutoothColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNome_Blutooth
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SetupRowChanging As SetupRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SetupRowChanged As SetupRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SetupRowDeleting As SetupRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SetupRowDeleted As SetupRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID_Setup(ByVal ID_Setup As Integer) As SetupRow
            Return CType(Me.Rows.Find(New Object() {ID_Setup}),SetupRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SetupDataTable = CType(MyBase.Clone,SetupDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SetupDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID_Setup = MyBase.Columns("ID_Setup")
            Me.columnGsm_durata_mex_audio = MyBase.Columns("Gsm_durata_mex_audio")
            Me.columnGsm_cicli_chiamata_audio = MyBase.Columns("Gsm_cicli_chiamata_audio")
            Me.columnGestore = MyBase.Columns("Gestore")
            Me.columnApplicazione = MyBase.Columns("Applicazione")
            Me.columnInstallatore = MyBase.Columns("Installatore")
            Me.columnData_progetto = MyBase.Columns("Data_progetto")
            Me.columnUtente_progetto = MyBase.Columns("Utente_progetto")
            Me.columnFile_progetto = MyBase.Columns("File_progetto")
            Me.columnPulsante1 = MyBase.Columns("Pulsante1")
            Me.columnPulsante2 = MyBase.Columns("Pulsante2")
            Me.columnPulsante3 = MyBase.Columns("Pulsante3")
            Me.columnPulsante4 = MyBase.Columns("Pulsante4")
            Me.columnPulsante5 = MyBase.Columns("Pulsante5")
            Me.columnPulsante6 = MyBase.Columns("Pulsante6")
            Me.columnPulsante7 = MyBase.Columns("Pulsante7")
            Me.columnPulsante8 = MyBase.Columns("Pulsante8")
            Me.columnMic_liv = MyBase.Columns("Mic_liv")
            Me.columnAltop_liv = MyBase.Columns("Altop_liv")
            Me.columnTipoTastiera1 = MyBase.Columns("TipoTastiera1")
            Me.columnTipoTastiera2 = MyBase.Columns("TipoTastiera2")
            Me.columnTipoTastiera3 = MyBase.Columns("TipoTastiera3")
            Me.columnTipoTastiera4 = MyBase.Columns("TipoTastiera4")
            Me.columnTipoTastiera5 = MyBase.Columns("TipoTastiera5")
            Me.columnTipoTastiera6 = MyBase.Columns("TipoTastiera6")
            Me.columnTipoTastiera7 = MyBase.Columns("TipoTastiera7")
            Me.columnTipoTastiera8 = MyBase.Columns("TipoTastiera8")
            Me.columnAzione_CodPass1 = MyBase.Columns("Azione_CodPass1")
            Me.columnAzione_CodPass2 = MyBase.Columns("Azione_CodPass2")
            Me.columnAzione_CodPass3 = MyBase.Columns("Azione_CodPass3")
            Me.columnAzione_CodPass4 = MyBase.Columns("Azione_CodPass4")
            Me.columnPassword1 = MyBase.Columns("Password1")
            Me.columnPassword2 = MyBase.Columns("Password2")
            Me.columnPassword3 = MyBase.Columns("Password3")
            Me.columnPassword4 = MyBase.Columns("Password4")
            Me.columnTempo_uscita_settori = MyBase.Columns("Tempo_uscita_settori")
            Me.columnPorta_lan = MyBase.Columns("Porta_lan")
            Me.columnNome_Blutooth = MyBase.Columns("Nome_Blutooth")
        End Sub
        
    End Class
    
End Class
