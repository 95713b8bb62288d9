' Defines part of a strongly typed DataSet: SediDataTable exposes its columns as typed properties,
' adds, finds and removes SediRow objects, and re-raises the base table's row events as typed
' events. InitClass builds the columns, key and length limits for a fresh table, while InitVars
' only re-reads existing columns by name into the same fields, so it must follow any path that
' creates columns without InitClass, such as Clone. Every row is created through NewRowFromBuilder
' as a SediRow, which is what lets the casts in the indexer, AddSediRow and the event overrides
' succeed. GetTypedTableSchema supplies the XML schema for the table, registering the dataset
' schema at most once per identical copy. Azioni_SinotticoDataTable follows the same pattern, with
' its constructors and first column accessors.
Option Strict Off
Option Explicit On

Partial Class DatiDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SediDataTable
        Inherits Global.System.Data.TypedTableBase(Of SediRow)
        
        ''' <summary>
        ''' Returns the field filled by InitClass or InitVars, so it is Nothing on an instance where
        ''' neither has run; Porta_lan is a String column capped at 255 characters, not a number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Porta_lanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPorta_lan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Mittente_indirizzoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMittente_indirizzo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Mittente_nomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMittente_nome
            End Get
        End Property
        
        ''' <summary>
        ''' IP_Provaider_posta is a String column limited to 255 characters by InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IP_Provaider_postaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIP_Provaider_posta
            End Get
        End Property
        
        ''' <summary>
        ''' Porta_posta is typed as String, not Integer, so callers that need a port number must
        ''' parse it themselves.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Porta_postaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPorta_posta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property User_postaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUser_posta
            End Get
        End Property
        
        ''' <summary>
        ''' Pw_posta is a String column with the same 255-character cap as the other text columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Pw_postaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPw_posta
            End Get
        End Property
        
        ''' <summary>
        ''' Accesso_autenticato is a Boolean column, and like every non-key column it allows DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Accesso_autenticatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccesso_autenticato
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Notifiche_allarmiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotifiche_allarmi
            End Get
        End Property
        
        ''' <summary>
        ''' SIC_Abinata_Nodo and SIC_Abinata_Periferica are Integer columns added last, so they
        ''' occupy the final two slots of the value array in AddSediRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SIC_Abinata_NodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSIC_Abinata_Nodo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SIC_Abinata_PerifericaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSIC_Abinata_Periferica
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted, because those stay in the
        ''' collection until AcceptChanges or RejectChanges removes them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes by position in Rows; an index outside 0 to Count - 1 makes the collection throw,
        ''' and the cast succeeds because NewRowFromBuilder makes every row a SediRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SediRow
            Get
                Return CType(Me.Rows(index),SediRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised only from the OnRow overrides below, after the base
        ''' handlers run; Changing and Deleting fire before the row is altered, Changed and Deleted
        ''' after.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SediRowChanging As SediRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SediRowChanged As SediRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SediRowDeleting As SediRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SediRowDeleted As SediRowChangeEventHandler
        
        ''' <summary>
        ''' The row must be a detached row made by this table, typically with NewSediRow; a row
        ''' already in a table is rejected by Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddSediRow(ByVal row As SediRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a row in one call; the parameters follow the column order set in
        ''' InitClass, with ID_Sede left out because the table generates it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSediRow(ByVal Sede As String, ByVal Com As String, ByVal Dato_L_master_AL As Integer, ByVal Dato_H_master_AL As Integer, ByVal Periferica_master_AL As Integer, ByVal Nodo_master_AL As Integer, ByVal Rele_master As Boolean, ByVal Lan_allarmi As Boolean, ByVal Porta_lan As String, ByVal Mittente_indirizzo As String, ByVal Mittente_nome As String, ByVal IP_Provaider_posta As String, ByVal Porta_posta As String, ByVal User_posta As String, ByVal Pw_posta As String, ByVal Accesso_autenticato As Boolean, ByVal Notifiche_allarmi As Boolean, ByVal SIC_Abinata_Nodo As Integer, ByVal SIC_Abinata_Periferica As Integer) As SediRow
            ' NewRow goes through NewRowFromBuilder, so the result is a detached SediRow with
            ' default values.
            Dim rowSediRow As SediRow = CType(Me.NewRow,SediRow)
            ' The leading Nothing fills the ID_Sede slot so the auto-increment value is kept; with
            ' the seed and step of -1, the first row added this way gets ID_Sede -1 and the second
            ' -2.
            Dim columnValuesArray() As Object = New Object() {Nothing, Sede, Com, Dato_L_master_AL, Dato_H_master_AL, Periferica_master_AL, Nodo_master_AL, Rele_master, Lan_allarmi, Porta_lan, Mittente_indirizzo, Mittente_nome, IP_Provaider_posta, Porta_posta, User_posta, Pw_posta, Accesso_autenticato, Notifiche_allarmi, SIC_Abinata_Nodo, SIC_Abinata_Periferica}
            ' Each value is converted to its column's type here, so a string longer than 255
            ' characters or a value that cannot be converted throws before the row joins the
            ' table.
            rowSediRow.ItemArray = columnValuesArray
            ' Adding checks the ID_Sede unique constraint and raises the Changing and Changed
            ' events with the Add action.
            Me.Rows.Add(rowSediRow)
            Return rowSediRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID_Sede(ByVal ID_Sede As Integer) As SediRow
            ' Rows.Find searches the primary key that InitClass declares on ID_Sede and returns
            ' Nothing when no row has that key; without that key the lookup would throw instead.
            Return CType(Me.Rows.Find(New Object() {ID_Sede}),SediRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema into an instance made by CreateInstance, but the
            ' typed column fields of that copy are still empty, so InitVars must rebind them or
            ' every column property would return Nothing.
            Dim cln As SediDataTable = CType(MyBase.Clone,SediDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets base-class copying produce a SediDataTable rather than a plain DataTable, which
            ' the cast in Clone depends on.
            Return New SediDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Re-reads existing columns by name instead of creating them; a name absent from
            ' Columns leaves that field Nothing, so these names must match the ones InitClass
            ' uses.
            Me.columnID_Sede = MyBase.Columns("ID_Sede")
            Me.columnSede = MyBase.Columns("Sede")
            Me.columnCom = MyBase.Columns("Com")
            Me.columnDato_L_master_AL = MyBase.Columns("Dato_L_master_AL")
            Me.columnDato_H_master_AL = MyBase.Columns("Dato_H_master_AL")
            Me.columnPeriferica_master_AL = MyBase.Columns("Periferica_master_AL")
            Me.columnNodo_master_AL = MyBase.Columns("Nodo_master_AL")
            Me.columnRele_master = MyBase.Columns("Rele_master")
            Me.columnLan_allarmi = MyBase.Columns("Lan_allarmi")
            Me.columnPorta_lan = MyBase.Columns("Porta_lan")
            Me.columnMittente_indirizzo = MyBase.Columns("Mittente_indirizzo")
            Me.columnMittente_nome = MyBase.Columns("Mittente_nome")
            Me.columnIP_Provaider_posta = MyBase.Columns("IP_Provaider_posta")
            Me.columnPorta_posta = MyBase.Columns("Porta_posta")
            Me.columnUser_posta = MyBase.Columns("User_posta")
            Me.columnPw_posta = MyBase.Columns("Pw_posta")
            Me.columnAccesso_autenticato = MyBase.Columns("Accesso_autenticato")
            Me.columnNotifiche_allarmi = MyBase.Columns("Notifiche_allarmi")
            Me.columnSIC_Abinata_Nodo = MyBase.Columns("SIC_Abinata_Nodo")
            Me.columnSIC_Abinata_Periferica = MyBase.Columns("SIC_Abinata_Periferica")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' The order of these Columns.Add calls fixes each column's ordinal, which the value
            ' array in AddSediRow relies on; reordering here means reordering that array too.
            Me.columnID_Sede = New Global.System.Data.DataColumn("ID_Sede", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_Sede)
            Me.columnSede = New Global.System.Data.DataColumn("Sede", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSede)
            Me.columnCom = New Global.System.Data.DataColumn("Com", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCom)
            Me.columnDato_L_master_AL = New Global.System.Data.DataColumn("Dato_L_master_AL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDato_L_master_AL)
            Me.columnDato_H_master_AL = New Global.System.Data.DataColumn("Dato_H_master_AL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDato_H_master_AL)
            Me.columnPeriferica_master_AL = New Global.System.Data.DataColumn("Periferica_master_AL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriferica_master_AL)
            Me.columnNodo_master_AL = New Global.System.Data.DataColumn("Nodo_master_AL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNodo_master_AL)
            Me.columnRele_master = New Global.System.Data.DataColumn("Rele_master", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRele_master)
            Me.columnLan_allarmi = New Global.System.Data.DataColumn("Lan_allarmi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLan_allarmi)
            Me.columnPorta_lan = New Global.System.Data.DataColumn("Porta_lan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPorta_lan)
            Me.columnMittente_indirizzo = New Global.System.Data.DataColumn("Mittente_indirizzo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMittente_indirizzo)
            Me.columnMittente_nome = New Global.System.Data.DataColumn("Mittente_nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMittente_nome)
            Me.columnIP_Provaider_posta = New Global.System.Data.DataColumn("IP_Provaider_posta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIP_Provaider_posta)
            Me.columnPorta_posta = New Global.System.Data.DataColumn("Porta_posta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPorta_posta)
            Me.columnUser_posta = New Global.System.Data.DataColumn("User_posta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUser_posta)
            Me.columnPw_posta = New Global.System.Data.DataColumn("Pw_posta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPw_posta)
            Me.columnAccesso_autenticato = New Global.System.Data.DataColumn("Accesso_autenticato", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccesso_autenticato)
            Me.columnNotifiche_allarmi = New Global.System.Data.DataColumn("Notifiche_allarmi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotifiche_allarmi)
            Me.columnSIC_Abinata_Nodo = New Global.System.Data.DataColumn("SIC_Abinata_Nodo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSIC_Abinata_Nodo)
            Me.columnSIC_Abinata_Periferica = New Global.System.Data.DataColumn("SIC_Abinata_Periferica", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSIC_Abinata_Periferica)
            ' The final True makes this constraint the table's primary key on ID_Sede, which
            ' FindByID_Sede needs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID_Sede}, true))
            Me.columnID_Sede.AutoIncrement = true
            ' A seed and step of -1 number new rows -1, -2, -3 and so on, keeping them distinct
            ' from any non-negative ID_Sede values already in the table.
            Me.columnID_Sede.AutoIncrementSeed = -1
            Me.columnID_Sede.AutoIncrementStep = -1
            Me.columnID_Sede.AllowDBNull = false
            Me.columnID_Sede.Unique = true
            ' Only the String columns get a 255-character limit; assigning a longer value throws.
            Me.columnSede.MaxLength = 255
            Me.columnCom.MaxLength = 255
            Me.columnPorta_lan.MaxLength = 255
            Me.columnMittente_indirizzo.MaxLength = 255
            Me.columnMittente_nome.MaxLength = 255
            Me.columnIP_Provaider_posta.MaxLength = 255
            Me.columnPorta_posta.MaxLength = 255
            Me.columnUser_posta.MaxLength = 255
            Me.columnPw_posta.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewSediRow() As SediRow
            ' Returns a detached row with default values; it joins the table only when passed to
            ' AddSediRow or Rows.Add.
            Return CType(Me.NewRow,SediRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Called by the base NewRow, so every row this table creates, clones or loads is a
            ' SediRow.
            Return New SediRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base table which row type to use when it builds typed row arrays.
            Return GetType(SediRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call raises the untyped RowChanged first; the typed event then wraps the
            ' same row and action.
            MyBase.OnRowChanged(e)
            If (Not (Me.SediRowChangedEvent) Is Nothing) Then
                RaiseEvent SediRowChanged(Me, New SediRowChangeEvent(CType(e.Row,SediRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' Checking for handlers first avoids allocating a SediRowChangeEvent when no one
            ' listens.
            If (Not (Me.SediRowChangingEvent) Is Nothing) Then
                RaiseEvent SediRowChanging(Me, New SediRowChangeEvent(CType(e.Row,SediRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By the time Deleted fires, the row's current values cannot be read, so handlers
            ' needing them should use SediRowDeleting or read the Original version.
            MyBase.OnRowDeleted(e)
            If (Not (Me.SediRowDeletedEvent) Is Nothing) Then
                RaiseEvent SediRowDeleted(Me, New SediRowChangeEvent(CType(e.Row,SediRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Deleting fires while the row's values are still readable, with e.Action set to
            ' Delete.
            MyBase.OnRowDeleting(e)
            If (Not (Me.SediRowDeletingEvent) Is Nothing) Then
                RaiseEvent SediRowDeleting(Me, New SediRowChangeEvent(CType(e.Row,SediRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveSediRow(ByVal row As SediRow)
            ' Rows.Remove drops the row outright instead of marking it Deleted, so no pending
            ' deletion remains for a later update; calling Delete on the row keeps that record.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' Builds the XML schema type for this table: a sequence of any-elements from the XML
            ' Schema and diffgram namespaces, plus fixed attributes naming the dataset namespace
            ' and the table type.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A new DatiDataSet is created only to read its Namespace and serializable schema.
            Dim ds As DatiDataSet = New DatiDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs set to Decimal.MaxValue lets the XML Schema elements
            ' appear any number of times, including none.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element must appear at least once; MaxOccurs keeps its default of one.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SediDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When xs already has schemas for this namespace, each is serialized and compared byte
            ' for byte with the dataset schema, so an identical copy is never added twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once into s1 and reused as the reference for
                    ' every candidate.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 lets the same stream hold each candidate in turn without
                        ' leftover bytes from the previous one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal lengths are checked first, so schemas of different sizes are
                        ' skipped without reading any bytes.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams advance together until s1 ends or a byte differs; with
                            ' 5-byte schemas differing at the third byte, the loop stops with
                            ' s1.Position at 3, which is not 5, so the candidate is rejected.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 means every byte matched, so the type is
                            ' returned without adding the schema again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on the early return as well as when
                    ' the loop finishes.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs had no schema for the namespace or none was byte-identical, so the
            ' dataset schema is added before the type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Azioni_SinotticoDataTable
        Inherits Global.System.Data.TypedTableBase(Of Azioni_SinotticoRow)
        
        ''' <summary>
        ''' Sets the table name before building columns; BeginInit and EndInit bracket InitClass so
        ''' the table completes its setup only after all columns are defined.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Azioni_Sinottico"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' Copies table-level settings from another table; that table must belong to a DataSet,
            ' since its settings are compared against the DataSet's.
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when they differ from the
            ' DataSet's, so otherwise this table keeps following its own DataSet's values.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names rather than by reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            ' Only settings are copied here; no columns or rows are taken from the source table.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the columns from serialized data, and InitVars then
            ' binds the typed column fields to them by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Like the other column accessors, returns the stored field, which stays Nothing until
        ''' InitClass or InitVars assigns it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ID_Azione_SinotticoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_Azione_Sinottico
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PerifericaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeriferica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Abilita_BadgeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbilita_Badge
            End Get
        End Property
        
    End Class
    
End Class
