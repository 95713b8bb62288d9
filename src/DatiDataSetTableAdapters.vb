Option Strict Off
Option Explicit On

Imports Mono.Data.Sqlite

Namespace DatiDataSetTableAdapters

    '''<summary>
    '''Shared part of the TableAdapters: each query opens Dati.mdb (SQLite) with My.Settings.DatiConnectionString.
    '''Fill and GetData run the adapter's SELECT; Update writes the added, changed and deleted rows by key.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public MustInherit Class TableAdapterBase(Of T As {Global.System.Data.DataTable, New})
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Each subclass constructor sets this once, and Fill, GetData and Update all use it. The
        ''' table that is read and the table that is written back are therefore the same.
        ''' </summary>
        Private ReadOnly _selectCommandText As String

        ''' <summary>
        ''' The default of True makes Fill replace the table's rows. When it is False, the fetched
        ''' rows are added to the rows the table already holds.
        ''' </summary>
        Private _clearBeforeFill As Boolean = True

        ''' <summary>
        ''' Subclasses pass a SELECT with no placeholders, because Fill, GetData and Update run it
        ''' without values. Its ORDER BY sets the order of the loaded rows and has no effect on
        ''' Update.
        ''' </summary>
        Protected Sub New(ByVal selectCommandText As String)
            MyBase.New()
            Me._selectCommandText = selectCommandText
        End Sub

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the count the adapter reports for rows added or refreshed. With ClearBeforeFill
        ''' True, this equals the table's new row count.
        ''' </summary>
        Public Overridable Function Fill(ByVal dataTable As T) As Integer
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Return Load(dataTable, Me._selectCommandText)
        End Function

        ''' <summary>
        ''' Each call builds a fresh table through Query. The result does not depend on any table
        ''' filled earlier, and ClearBeforeFill does not apply.
        ''' </summary>
        Public Overridable Function GetData() As T
            Return Me.Query(Me._selectCommandText)
        End Function

        ''' <summary>
        ''' Writes back each Added, Modified and Deleted row and skips Unchanged rows. Returns the
        ''' number of rows written. The SELECT must return the table's key, which SELECT * does, or
        ''' the builder cannot form UPDATE and DELETE.
        ''' </summary>
        Public Overridable Function Update(ByVal dataTable As T) As Integer
            ' The builder supplies the INSERT, UPDATE and DELETE commands while adapter.Update
            ' runs, so it must stay alive until then. One Using keeps all four objects alive until
            ' the return and then disposes them.
            Using connection As SqliteConnection = Open(), command As SqliteCommand = NewCommand(connection, Me._selectCommandText), adapter As New SqliteDataAdapter(command), builder As New SqliteCommandBuilder(adapter)
                ' With OverwriteChanges, the WHERE of each UPDATE and DELETE compares only key
                ' columns. A row changed in the database since it was loaded is overwritten, not
                ' reported as a conflict.
                builder.ConflictOption = Global.System.Data.ConflictOption.OverwriteChanges
                Return adapter.Update(dataTable)
            End Using
        End Function

        '''<summary>Rows of a query in the adapter's typed table (extra columns of a join are added to it).</summary>
        Protected Function Query(ByVal commandText As String, ByVal ParamArray values() As Object) As T
            ' Each call returns its own table, not attached to any DataSet. Changes to it reach
            ' the database only through Update.
            Dim dataTable As New T()
            Load(dataTable, commandText, values)
            Return dataTable
        End Function

        '''<summary>Rows of a query whose columns are not those of the typed table.</summary>
        Protected Shared Function QueryTable(ByVal commandText As String, ByVal ParamArray values() As Object) As Global.System.Data.DataTable
            ' An untyped table takes its columns from the query itself, so aliases such as N_Nodo
            ' or Nodo_Descrizione become the column names.
            Dim dataTable As New Global.System.Data.DataTable()
            Load(dataTable, commandText, values)
            Return dataTable
        End Function

        '''<summary>First column of the first row, or Nothing when there is no row or it is NULL.</summary>
        Protected Shared Function Scalar(ByVal commandText As String, ByVal ParamArray values() As Object) As Object
            Using connection As SqliteConnection = Open(), command As SqliteCommand = NewCommand(connection, commandText, values)
                ' ExecuteScalar reads only the first column of the first row and ignores any other
                ' rows. When a query matches several rows one of them is returned, and without
                ' ORDER BY which one is not fixed.
                Dim returnValue As Object = command.ExecuteScalar()
                ' No row gives Nothing and a NULL value gives DBNull, and both become Nothing, so
                ' callers test one case. Example: MAX(Numero) over an empty Nodo table yields
                ' NULL, so Nodo_Max_Num returns Nothing. COUNT(*) always yields one row, so the
                ' count methods never return Nothing.
                If ((returnValue Is Nothing) OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                    Return Nothing
                End If
                Return returnValue
            End Using
        End Function

        ''' <summary>
        ''' Runs an INSERT, UPDATE or DELETE and returns the number of rows it changed, as
        ''' ExecuteNonQuery reports it. Every delete method below returns this count.
        ''' </summary>
        Protected Shared Function Execute(ByVal commandText As String, ByVal ParamArray values() As Object) As Integer
            Using connection As SqliteConnection = Open(), command As SqliteCommand = NewCommand(connection, commandText, values)
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' Fill, Query and QueryTable all load through here. The connection is already open when
        ''' the adapter fills, so the adapter leaves it open, and the Using closes it afterwards.
        ''' </summary>
        Private Shared Function Load(ByVal dataTable As Global.System.Data.DataTable, ByVal commandText As String, ByVal ParamArray values() As Object) As Integer
            Using connection As SqliteConnection = Open(), command As SqliteCommand = NewCommand(connection, commandText, values), adapter As New SqliteDataAdapter(command)
                Return adapter.Fill(dataTable)
            End Using
        End Function

        ''' <summary>
        ''' Every query opens its own connection from the current setting and closes it when done.
        ''' No connection or transaction spans two calls, and a changed connection string applies
        ''' from the next call.
        ''' </summary>
        Private Shared Function Open() As SqliteConnection
            Dim connection As New SqliteConnection(Global.WelneRen.My.MySettings.Default.DatiConnectionString)
            connection.Open()
            Return connection
        End Function

        Private Shared Function NewCommand(ByVal connection As SqliteConnection, ByVal commandText As String, ByVal ParamArray values() As Object) As SqliteCommand
            Dim command As New SqliteCommand(commandText, connection)
            ' Placeholders are positional: the n-th value binds to the n-th "?". Example:
            ' Esiste_Valore_IdScalarQuery(3, 7, 2) binds Settore = 3, Periferica = 7 and Nodo = 2.
            ' With no values the command gets no parameters.
            For Each value As Object In values
                ' Nothing becomes DBNull and is sent as SQL NULL. A "= ?" test against NULL is
                ' never true, so passing Nothing as a filter returns no rows, not the rows whose
                ' column is NULL.
                command.Parameters.Add(New SqliteParameter() With {.Value = If(value, Global.System.DBNull.Value)})
            Next
            Return command
        End Function
    End Class

    Partial Public Class AzioneTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.AzioneDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Azione ORDER BY ID_Azione")
        End Sub

        Public Overridable Function Azioni_della_Periferica(ByVal ID_Periferica As Object) As DatiDataSet.AzioneDataTable
            ' ID_Periferica holds the ID_Periferiche key of a Periferiche row, the same link
            ' GetArchivio_Periferiche_Azioni joins on. Returns that peripheral's actions in ID
            ' order, or an empty table.
            Return Me.Query("SELECT * FROM Azione WHERE ID_Periferica = ? ORDER BY ID_Azione", ID_Periferica)
        End Function
    End Class

    Partial Public Class Azioni_GsmTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Azioni_GsmDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Azioni_Gsm ORDER BY ID_Azione_gsm_service")
        End Sub
    End Class

    Partial Public Class Azioni_Gsm_InterneTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Azioni_Gsm_InterneDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Azioni_Gsm_Interne ORDER BY ID_Azioni_Bus_Int")
        End Sub
    End Class

    Partial Public Class Azioni_SinotticoTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Azioni_SinotticoDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Azioni_Sinottico ORDER BY ID_Azione_Sinottico")
        End Sub

        '''<summary>The list of node N_Nodo_App, with the node's label and the peripheral's description and type.</summary>
        Public Overridable Function Lista_periferiche_tutteGetDataBy(ByVal N_Nodo_App As Object) As DatiDataSet.Azioni_SinotticoDataTable
            ' A.Nodo is joined to Nodo.Numero, not to ID_Nodo, so Azioni_Sinottico stores node
            ' numbers. Both joins are LEFT, so an action whose peripheral or node is missing still
            ' appears, with NULL in the joined columns.
            Return Me.Query("SELECT A.*, N.Descrizione AS Nodo_etichetta, P.Descrizione, P.Tipo FROM Azioni_Sinottico A " & _
                "LEFT JOIN Periferiche P ON A.ID_Periferica = P.ID_Periferiche LEFT JOIN Nodo N ON A.Nodo = N.Numero " & _
                "WHERE A.N_Nodo_App = ? ORDER BY A.ID_Azione_Sinottico", N_Nodo_App)
        End Function
    End Class

    Partial Public Class Elenco_ScenariTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Elenco_ScenariDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Elenco_Scenari ORDER BY ID_Elenco_Scenari")
        End Sub

        Public Overridable Function GetDataRiepilogo(ByVal ID_Scenario As Object) As DatiDataSet.Elenco_ScenariDataTable
            ' Returns every row of scenario ID_Scenario in ID_Elenco_Scenari order. An unknown ID
            ' gives an empty table.
            Return Me.Query("SELECT * FROM Elenco_Scenari WHERE ID_Scenario = ? ORDER BY ID_Elenco_Scenari", ID_Scenario)
        End Function

        Public Overridable Function GetData_Azioni_Scenario(ByVal ID_Scenario As Object) As DatiDataSet.Elenco_ScenariDataTable
            ' Runs the same query as GetDataRiepilogo, so changing one changes both.
            Return Me.GetDataRiepilogo(ID_Scenario)
        End Function

        Public Overridable Function EliminaTutte_azioni_SingoloScenario(ByVal ID_Scenario As Object) As Integer
            ' Returns the number of rows removed, which is 0 when the scenario has none.
            Return Execute("DELETE FROM Elenco_Scenari WHERE ID_Scenario = ?", ID_Scenario)
        End Function

        Public Overridable Function Elimina_Elenco_Scenari() As Integer
            ' Removes the rows of every scenario at once, with no filter.
            Return Execute("DELETE FROM Elenco_Scenari")
        End Function
    End Class

    Partial Public Class Gsm_GestoriTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Gsm_GestoriDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Gsm_Gestori ORDER BY ID_Gestore")
        End Sub

        Public Overridable Function Gestori_SelGetDataBy(ByVal ID_Gestore As Object) As DatiDataSet.Gsm_GestoriDataTable
            ' Matches the same ID that Setup.Gestore holds in PersonaleTableAdapter's user query.
            ' Returns the matching carrier rows with no ORDER BY.
            Return Me.Query("SELECT * FROM Gsm_Gestori WHERE ID_Gestore = ?", ID_Gestore)
        End Function
    End Class

    Partial Public Class Gsm_IngressiTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Gsm_IngressiDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Gsm_Ingressi ORDER BY ID_Ingressi")
        End Sub
    End Class

    Partial Public Class Gsm_UsciteTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Gsm_UsciteDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Gsm_Uscite ORDER BY ID_Uscita")
        End Sub

        '''<summary>Name of output n: the outputs 1 to 4 are the rows with ID_Uscita 1 to 4.</summary>
        Public Overridable Function Restituisce_nome_uscita(ByVal ID_Uscita As Object) As Object
            ' Returns Nothing both when no output has this ID and when its name is NULL.
            Return Scalar("SELECT Nome_Uscita FROM Gsm_Uscite WHERE ID_Uscita = ?", ID_Uscita)
        End Function
    End Class

    Partial Public Class ImpiantiTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.ImpiantiDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Impianti ORDER BY ID_Impianti")
        End Sub

        Public Overridable Function Codice_GetDataBy(ByVal Codice As Object) As DatiDataSet.ImpiantiDataTable
            ' Returns the plants whose Codice equals the argument, in ID order, or an empty table
            ' when none match.
            Return Me.Query("SELECT * FROM Impianti WHERE Codice = ? ORDER BY ID_Impianti", Codice)
        End Function
    End Class

    Partial Public Class NodoTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.NodoDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Nodo ORDER BY ID_Nodo")
        End Sub

        Public Overridable Function RestituisceID_NODO(ByVal Numero As Object) As Object
            ' Maps a node's Numero to its ID_Nodo, the value Periferiche.Nodo refers to.
            ' RestituisceNumero_Nodo does the reverse. Example: a node with Numero 5 and ID_Nodo
            ' 12 gives 12 here and 5 there.
            Return Scalar("SELECT ID_Nodo FROM Nodo WHERE Numero = ?", Numero)
        End Function

        Public Overridable Function RestituisceNumero_Nodo(ByVal ID_Nodo As Object) As Object
            Return Scalar("SELECT Numero FROM Nodo WHERE ID_Nodo = ?", ID_Nodo)
        End Function

        Public Overridable Function Estrai_Descrizione(ByVal Numero As Object) As Object
            ' Returns Nothing when no node has this Numero or its Descrizione is NULL.
            Return Scalar("SELECT Descrizione FROM Nodo WHERE Numero = ?", Numero)
        End Function

        Public Overridable Function EstraiParametroNodo(ByVal Numero As Object) As DatiDataSet.NodoDataTable
            Return Me.Query("SELECT * FROM Nodo WHERE Numero = ?", Numero)
        End Function

        Public Overridable Function Get_Nodi_Esistenti() As DatiDataSet.NodoDataTable
            ' Returns the same rows as GetData, ordered by Numero instead of ID_Nodo.
            Return Me.Query("SELECT * FROM Nodo ORDER BY Numero")
        End Function

        Public Overridable Function Nodi_appartine_sede_GetDataBy(ByVal Sedi As Object) As DatiDataSet.NodoDataTable
            ' Sedi holds a site ID here. Periferiche_Sedi_GetDataBy applies the same filter
            ' through its node join.
            Return Me.Query("SELECT * FROM Nodo WHERE Sedi = ? ORDER BY Numero", Sedi)
        End Function

        Public Overridable Function Nodo_Max_Num() As Object
            ' Returns the highest node number, or Nothing when the table is empty. Example: nodes
            ' numbered 1, 2 and 7 give 7.
            Return Scalar("SELECT MAX(Numero) FROM Nodo")
        End Function

        '''<summary>Deletes every node; the database deletes their peripherals and the peripherals' actions with them.</summary>
        Public Overridable Function Elimina_Dati_Nodo() As Integer
            ' Removes all nodes in one statement and returns how many node rows were deleted.
            Return Execute("DELETE FROM Nodo")
        End Function
    End Class

    Partial Public Class Orario_AccessiTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Orario_AccessiDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Orario_Accessi ORDER BY ID_Orario_Accessi")
        End Sub

        Public Overridable Function Max_ID_Orario_Accessi() As Object
            ' Returns Nothing when Orario_Accessi is empty. Example: IDs 3, 4 and 9 give 9 here
            ' and 3 from Min_ID_Orario_Accessi.
            Return Scalar("SELECT MAX(ID_Orario_Accessi) FROM Orario_Accessi")
        End Function

        Public Overridable Function Min_ID_Orario_Accessi() As Object
            Return Scalar("SELECT MIN(ID_Orario_Accessi) FROM Orario_Accessi")
        End Function

        Public Overridable Function AccessiorarioGetData(ByVal ID_Orario_Accessi As Object) As DatiDataSet.Orario_AccessiDataTable
            ' This is the same ID that Personale.Orario_Accessi and Sicurezza_Settori.Profilo
            ' point to in the joins below.
            Return Me.Query("SELECT * FROM Orario_Accessi WHERE ID_Orario_Accessi = ?", ID_Orario_Accessi)
        End Function
    End Class

    '''<summary>
    '''Nodo is the node's ID_Nodo, NodoNumero its Numero. Bus peripherals have Numero 1 to 250
    '''(0 = the node's alarm inputs, 251 and 252 = its relays).
    '''</summary>
    Partial Public Class PerifericheTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.PerifericheDataTable)

        ''' <summary>
        ''' Takes two placeholders, peripheral Numero first and node Numero second, matching the
        ''' (Numero, NodoNumero) order of the three methods that append it. The node is matched by
        ''' its Numero through the join, not by ID_Nodo.
        ''' </summary>
        Private Const PerifericaDelNodo As String = " FROM Periferiche P INNER JOIN Nodo N ON P.Nodo = N.ID_Nodo WHERE P.Numero = ? AND N.Numero = ?"

        ''' <summary>
        ''' Takes one placeholder, the node's ID_Nodo. Example: a node whose peripherals are
        ''' numbered 0, 4, 9 and 251 has two rows in this range.
        ''' </summary>
        Private Const SulBus As String = " FROM Periferiche WHERE Nodo = ? AND Numero BETWEEN 1 AND 250"

        Public Sub New()
            MyBase.New("SELECT * FROM Periferiche ORDER BY ID_Periferiche")
        End Sub

        Public Overridable Function Periferiche_Presenti_Nodo(ByVal Nodo As Object) As DatiDataSet.PerifericheDataTable
            ' Ordered by Numero with ID as the tie-break. Periferiche_Presenti_Nodo_Mappa lists
            ' the same rows in ID order only.
            Return Me.Query("SELECT * FROM Periferiche WHERE Nodo = ? ORDER BY Numero, ID_Periferiche", Nodo)
        End Function

        Public Overridable Function Periferiche_Presenti_Nodo_Mappa(ByVal Nodo As Object) As DatiDataSet.PerifericheDataTable
            Return Me.Query("SELECT * FROM Periferiche WHERE Nodo = ? ORDER BY ID_Periferiche", Nodo)
        End Function

        Public Overridable Function Get_Periferiche_Raggruppate_Tipo(ByVal Nodo As Object) As DatiDataSet.PerifericheDataTable
            ' Returns one row per Tipo of the node, carrying the lowest ID of that Tipo. The typed
            ' table's other columns stay empty. Example: IDs 4 and 7 of type X and ID 5 of type Y
            ' give (4, X) and (5, Y). Without ORDER BY the group order is not fixed.
            Return Me.Query("SELECT MIN(ID_Periferiche) AS ID_Periferiche, Tipo FROM Periferiche WHERE Nodo = ? GROUP BY Tipo", Nodo)
        End Function

        Public Overridable Function Get_Periferiche_Raggruppate_Tipo_Tutti() As DatiDataSet.PerifericheDataTable
            ' Uses the same grouping as Get_Periferiche_Raggruppate_Tipo, taken over all nodes.
            Return Me.Query("SELECT MIN(ID_Periferiche) AS ID_Periferiche, Tipo FROM Periferiche GROUP BY Tipo")
        End Function

        Public Overridable Function Periferiche_Sedi_GetDataBy(ByVal Sedi As Object) As DatiDataSet.PerifericheDataTable
            ' The inner join leaves out peripherals whose node row is missing. Rows are ordered by
            ' node Numero, then peripheral Numero.
            Return Me.Query("SELECT P.* FROM Periferiche P INNER JOIN Nodo N ON P.Nodo = N.ID_Nodo WHERE N.Sedi = ? ORDER BY N.Numero, P.Numero, P.ID_Periferiche", Sedi)
        End Function

        '''<summary>The alarm panels (SIC-ELMO-C) of a site, with the Numero of their node as N_Nodo.</summary>
        Public Overridable Function Centrali_SIC_GetDataBy(ByVal Sedi As Object) As Global.System.Data.DataTable
            ' The type must match the exact text 'SIC-ELMO-C'. The result is untyped because
            ' N_Nodo is not a Periferiche column.
            Return QueryTable("SELECT P.Tipo, P.Descrizione, P.Numero, N.Numero AS N_Nodo FROM Periferiche P INNER JOIN Nodo N ON P.Nodo = N.ID_Nodo " & _
                "WHERE N.Sedi = ? AND P.Tipo = 'SIC-ELMO-C' ORDER BY N.Numero, P.Numero", Sedi)
        End Function

        '''<summary>One row per action of each peripheral of the node (Azione_* NULL for a peripheral without actions).</summary>
        Public Overridable Function GetArchivio_Periferiche_Azioni(ByVal Nodo As Object) As Global.System.Data.DataTable
            ' The LEFT JOIN repeats the peripheral for each of its actions, so a peripheral with
            ' three actions gives three rows. Ordering by ID_Azione last keeps the rows of one
            ' peripheral adjacent.
            Return QueryTable("SELECT N.Numero AS Nodo_Numero, P.Numero AS Periferiche_Numero, P.Descrizione AS Periferiche_Descrizione, " & _
                "P.Tipo AS Periferiche_Tipo, P.Attuatore AS Periferiche_Attuatore, A.Nodo AS Azione_Nodo, A.Periferica AS Azione_Periferica, " & _
                "A.Dato_H AS Azione_Dato_H, A.Dato_L AS Azione_Dato_L FROM Periferiche P INNER JOIN Nodo N ON P.Nodo = N.ID_Nodo " & _
                "LEFT JOIN Azione A ON A.ID_Periferica = P.ID_Periferiche WHERE P.Nodo = ? ORDER BY P.Numero, P.ID_Periferiche, A.ID_Azione", Nodo)
        End Function

        Public Overridable Function Parametri_Nodo_Periferica_Tipo_Get(ByVal Numero As Object, ByVal NodoNumero As Object) As Global.System.Data.DataTable
            ' Can return several rows when peripherals of that node share the Numero, and returns
            ' an empty table when none exists.
            Return QueryTable("SELECT N.Descrizione AS Nodo_Descrizione, P.Descrizione, P.Tipo" & PerifericaDelNodo, Numero, NodoNumero)
        End Function

        Public Overridable Function EstraiDescrizionePeriferica(ByVal Numero As Object, ByVal NodoNumero As Object) As Object
            ' Returns the same lookup as a single value, or Nothing when the peripheral does not
            ' exist.
            Return Scalar("SELECT P.Descrizione" & PerifericaDelNodo, Numero, NodoNumero)
        End Function

        Public Overridable Function Estrai_Tipo(ByVal Numero As Object, ByVal NodoNumero As Object) As Object
            Return Scalar("SELECT P.Tipo" & PerifericaDelNodo, Numero, NodoNumero)
        End Function

        Public Overridable Function Periferiche_Presenti_Nodo_Numero(ByVal Nodo As Object, ByVal Numero As Object) As Object
            ' Nodo here is the node's ID_Nodo, unlike the Numero-based lookups above. Returns the
            ' peripheral's ID or Nothing.
            Return Scalar("SELECT ID_Periferiche FROM Periferiche WHERE Nodo = ? AND Numero = ?", Nodo, Numero)
        End Function

        '''<summary>How many peripherals of the node have a Numero from Numero1 to Numero2.</summary>
        Public Overridable Function Num_Libera_cambio_ID_Query(ByVal Nodo As Object, ByVal Numero1 As Object, ByVal Numero2 As Object) As Global.System.Nullable(Of Integer)
            ' BETWEEN includes both ends. Example: peripherals numbered 3, 5 and 9, with Numero1 =
            ' 4 and Numero2 = 9, count 2. A range with Numero1 above Numero2 counts 0. COUNT
            ' always returns a row, so CInt never gets Nothing and the Nullable always has a
            ' value.
            Return CInt(Scalar("SELECT COUNT(*) FROM Periferiche WHERE Nodo = ? AND Numero BETWEEN ? AND ?", Nodo, Numero1, Numero2))
        End Function

        '''<summary>The peripherals of one group (same Attuatore) of the node.</summary>
        Public Overridable Function Periferica_Gruppo_delete(ByVal Nodo As Object, ByVal Attuatore As Object) As DatiDataSet.PerifericheDataTable
            ' Only reads the group's rows. Elimina_Periferiche_Attuatore does the deleting.
            Return Me.Query("SELECT * FROM Periferiche WHERE Nodo = ? AND Attuatore = ? ORDER BY Numero, ID_Periferiche", Nodo, Attuatore)
        End Function

        '''<summary>Deletes one group of the node; the database deletes their actions with them.</summary>
        Public Overridable Function Elimina_Periferiche_Attuatore(ByVal Nodo As Object, ByVal Attuatore As Object) As Integer
            ' Returns the number of peripherals removed from that group.
            Return Execute("DELETE FROM Periferiche WHERE Nodo = ? AND Attuatore = ?", Nodo, Attuatore)
        End Function

        '''<summary>Deletes every peripheral of the node; the database deletes their actions with them.</summary>
        Public Overridable Function Elimina_Periferiche_Azioni(ByVal Nodo As Object) As Integer
            ' No number range applies, so peripherals 0, 251 and 252 of the node are removed too.
            Return Execute("DELETE FROM Periferiche WHERE Nodo = ?", Nodo)
        End Function

        Public Overridable Function PeriferichesulBusNodo(ByVal Nodo As Object) As DatiDataSet.PerifericheDataTable
            ' Returns the rows of Periferiche_Presenti_Nodo minus those numbered outside 1 to 250.
            Return Me.Query("SELECT *" & SulBus & " ORDER BY Numero, ID_Periferiche", Nodo)
        End Function

        Public Overridable Function PerifericaUltimoNumero(ByVal Nodo As Object) As Object
            ' Returns Nothing when the node has no bus peripheral. Example: numbers 0, 3, 7 and
            ' 251 give 7.
            Return Scalar("SELECT MAX(Numero)" & SulBus, Nodo)
        End Function

        Public Overridable Function Periferiche_Presenti_N_Totale(ByVal Nodo As Object) As Object
            ' The same example gives 2. A node with no bus peripherals gives 0, never Nothing.
            Return Scalar("SELECT COUNT(*)" & SulBus, Nodo)
        End Function

        Public Overridable Function Periferiche_Max_ID() As Object
            ' Returns the highest ID across all nodes, or Nothing when Periferiche is empty.
            Return Scalar("SELECT MAX(ID_Periferiche) FROM Periferiche")
        End Function
    End Class

    '''<summary>Interno_Gsm (text) holds the user's GSM slot number.</summary>
    Partial Public Class PersonaleTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.PersonaleDataTable)

        ''' <summary>
        ''' CAST sorts slots as numbers, so "10" follows "9", where a text sort would put it first.
        ''' Text that is not a number casts to 0 and sorts first. ID_Personale breaks ties.
        ''' </summary>
        Private Const PerInterno As String = " ORDER BY CAST(Interno_Gsm AS INTEGER), ID_Personale"

        Public Sub New()
            MyBase.New("SELECT * FROM Personale ORDER BY ID_Personale")
        End Sub

        '''<summary>The users with the label of their access profile (Etichetta) and the administrator number of the carrier set in Setup.</summary>
        Public Overridable Function Utenti_Gsm_GetDataBy() As DatiDataSet.PersonaleDataTable
            ' The subquery takes Gestore from the Setup row with the lowest ID_Setup, the first
            ' row SetupTableAdapter's GetData returns, so every user row carries the same
            ' Numero_Amministratore. That column is NULL when Setup is empty or no carrier
            ' matches. The LEFT JOINs never drop a user.
            Return Me.Query("SELECT P.*, O.Etichetta, G.Numero_Amministratore FROM Personale P " & _
                "LEFT JOIN Orario_Accessi O ON P.Orario_Accessi = O.ID_Orario_Accessi " & _
                "LEFT JOIN Gsm_Gestori G ON G.ID_Gestore = (SELECT Gestore FROM Setup ORDER BY ID_Setup LIMIT 1)" & PerInterno)
        End Function

        Public Overridable Function Utenti_AdminGetDataBy() As DatiDataSet.PersonaleDataTable
            ' Keeps only rows whose Amministratore equals 1. Other values and NULL are excluded.
            Return Me.Query("SELECT * FROM Personale WHERE Amministratore = 1" & PerInterno)
        End Function

        Public Overridable Function UtentiRotoloGsm_GetBy() As DatiDataSet.PersonaleDataTable
            ' Returns the same rows as GetData, ordered by slot number.
            Return Me.Query("SELECT * FROM Personale" & PerInterno)
        End Function

        '''<summary>The Telefono (as Cellulare) of every user whose number another user has too; the placeholder "Telefono" of a new user is no number.</summary>
        Public Overridable Function ElencoReplicatoGsmGet() As Global.System.Data.DataTable
            ' Example: two users with 3331 and one with 3332 give two rows, both 3331. A NULL
            ' Telefono fails the <> test and is never counted as a duplicate.
            Return QueryTable("SELECT Telefono AS Cellulare FROM Personale " & _
                "WHERE Telefono IN (SELECT Telefono FROM Personale WHERE Telefono <> ? GROUP BY Telefono HAVING COUNT(*) > 1) ORDER BY Telefono, ID_Personale", "Telefono")
        End Function

        Public Overridable Function Elimina_utenti_Query() As Integer
            ' Deletes every user and returns how many rows were removed.
            Return Execute("DELETE FROM Personale")
        End Function

        Public Overridable Function RestituisceMax_internoGSM() As Object
            ' Returns the highest slot as a number: slots "9" and "10" give 10, where a text MAX
            ' would give "9". Returns Nothing when there are no users.
            Return Scalar("SELECT MAX(CAST(Interno_Gsm AS INTEGER)) FROM Personale")
        End Function

        Public Overridable Function Restituisce_ID_Personale_da_Int_GSM(ByVal Interno_Gsm As String) As Object
            ' The slot is compared as text, so it must be written exactly as stored. If several
            ' users share the slot, only one ID is returned.
            Return Scalar("SELECT ID_Personale FROM Personale WHERE Interno_Gsm = ?", Interno_Gsm)
        End Function

        Public Overridable Function Restituisce_IntGSM_da_ID_Peronale(ByVal ID_Personale As Object) As Object
            Return Scalar("SELECT Interno_Gsm FROM Personale WHERE ID_Personale = ?", ID_Personale)
        End Function

        Public Overridable Function Restituisce_intestazione_GSM(ByVal Interno_Gsm As String) As Object
            Return Scalar("SELECT Intestazione FROM Personale WHERE Interno_Gsm = ?", Interno_Gsm)
        End Function

        Public Overridable Function Restituisce_intestazione_N_GSM(ByVal Telefono As String) As Object
            ' When several users share the number, only one of their names is returned.
            Return Scalar("SELECT Intestazione FROM Personale WHERE Telefono = ?", Telefono)
        End Function

        Public Overridable Function VerificaNumeroTel(ByVal Telefono As String) As Object
            ' Returns 0 when no user has the number, never Nothing.
            Return Scalar("SELECT COUNT(*) FROM Personale WHERE Telefono = ?", Telefono)
        End Function

        '''<summary>The ID of the user on this slot, if any.</summary>
        Public Overridable Function Verifica_interno_GSM(ByVal Interno_Gsm As String) As Global.System.Nullable(Of Integer)
            ' Example: slot "3" held by user 12 gives 12, and an empty slot gives a Nullable with
            ' no value.
            Dim returnValue As Object = Me.Restituisce_ID_Personale_da_Int_GSM(Interno_Gsm)
            Return If(returnValue Is Nothing, New Global.System.Nullable(Of Integer)(), CInt(returnValue))
        End Function
    End Class

    Partial Public Class ScenariTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.ScenariDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Scenari ORDER BY ID_Scenari")
        End Sub

        '''<summary>How many scenarios of the site with this Tipo are on the web.</summary>
        Public Overridable Function Max_Numero_Scenari_Web_Tipo(ByVal Tipo As String, ByVal Sede As Object) As Object
            ' The placeholders bind Tipo first, then Sede. Only rows with Web equal to 1 are
            ' counted.
            Return Scalar("SELECT COUNT(*) FROM Scenari WHERE Web = 1 AND Tipo = ? AND Sede = ?", Tipo, Sede)
        End Function

        '''<summary>How many scenarios of the site run at a set time.</summary>
        Public Overridable Function Max_Numero_Scenari_RunTime(ByVal Sede As Object) As Object
            ' The bracketed [Time] is read by SQLite as a quoted column name.
            Return Scalar("SELECT COUNT(*) FROM Scenari WHERE [Time] = 1 AND Sede = ?", Sede)
        End Function

        Public Overridable Function Restituisce_Id_scenario(ByVal Numero As Object) As Object
            ' Maps a scenario Numero to its ID, or to Nothing when it is absent.
            Return Scalar("SELECT ID_Scenari FROM Scenari WHERE Numero = ?", Numero)
        End Function

        '''<summary>The scenarios in use (the export writes one line for each).</summary>
        Public Overridable Function Scenari_in_UsoGetData() As DatiDataSet.ScenariDataTable
            ' A NULL Tipo also fails the <> test, so such scenarios are left out as well.
            Return Me.Query("SELECT * FROM Scenari WHERE Tipo <> 'Non in Uso' ORDER BY Numero")
        End Function
    End Class

    '''<summary>Site n is the row with ID_Sede n; a site without Com is not in use.</summary>
    Partial Public Class SediTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.SediDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Sedi ORDER BY ID_Sede")
        End Sub

        Public Overridable Function Sedi_AbilitateGetDataBy() As DatiDataSet.SediDataTable
            ' Ordered by ID_Sede, so the row order follows the site numbers.
            Return Me.Query("SELECT * FROM Sedi WHERE Com IS NOT NULL ORDER BY ID_Sede")
        End Function

        Public Overridable Function RestituisceSededa_ID_Sede(ByVal ID_Sede As Object) As Object
            ' Returns Nothing for an unknown site or a NULL name.
            Return Scalar("SELECT Sede FROM Sedi WHERE ID_Sede = ?", ID_Sede)
        End Function

        Public Overridable Function Parametri_Sede_GetDataBy(ByVal ID_Sede As Object) As DatiDataSet.SediDataTable
            Return Me.Query("SELECT * FROM Sedi WHERE ID_Sede = ?", ID_Sede)
        End Function
    End Class

    Partial Public Class SetupTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.SetupDataTable)

        Public Sub New()
            ' Ordered by ID, so the first row has the lowest ID_Setup, the row
            ' PersonaleTableAdapter's user query reads Gestore from.
            MyBase.New("SELECT * FROM Setup ORDER BY ID_Setup")
        End Sub
    End Class

    '''<summary>Periferica and Nodo are the Numero of an alarm panel and of its node; the GSM inputs 1 to 8 have them NULL.</summary>
    Partial Public Class Sicurezza_IngressiTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Sicurezza_IngressiDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Sicurezza_Ingressi ORDER BY ID_Ingressi")
        End Sub

        Public Overridable Function Esiste_Valore_Id_ingressoScalarQuery(ByVal Ingresso As Object, ByVal Periferica As Object, ByVal Nodo As Object) As Object
            ' GSM inputs store NULL in Periferica and Nodo, and "= ?" never matches NULL, so they
            ' are never found here. Restituisce_id_ingresso finds them with IS NULL.
            Return Scalar("SELECT ID_Ingressi FROM Sicurezza_Ingressi WHERE Ingresso = ? AND Periferica = ? AND Nodo = ?", Ingresso, Periferica, Nodo)
        End Function

        Public Overridable Function Restituisce_id_ingresso(ByVal Ingresso As Object) As Object
            ' IS NULL limits the search to GSM inputs, so panel inputs with the same number are
            ' ignored.
            Return Scalar("SELECT ID_Ingressi FROM Sicurezza_Ingressi WHERE Ingresso = ? AND Periferica IS NULL", Ingresso)
        End Function

        '''<summary>The description of GSM input n.</summary>
        Public Overridable Function Restituisce_ingresso_num(ByVal Ingresso As Object) As Object
            Return Scalar("SELECT Descrizione FROM Sicurezza_Ingressi WHERE Ingresso = ? AND Periferica IS NULL", Ingresso)
        End Function

        Public Overridable Function Tabella_ingressi_centrale_GetDataBy(ByVal Periferica As Object, ByVal Nodo As Object) As DatiDataSet.Sicurezza_IngressiDataTable
            ' Arguments bind Periferica first, then Nodo, both Numero values. Returns the panel's
            ' inputs in input order.
            Return Me.Query("SELECT * FROM Sicurezza_Ingressi WHERE Periferica = ? AND Nodo = ? ORDER BY Ingresso", Periferica, Nodo)
        End Function

        Public Overridable Function Ingressi_DeleteQuery() As Integer
            ' Deletes GSM inputs and panel inputs alike.
            Return Execute("DELETE FROM Sicurezza_Ingressi")
        End Function
    End Class

    '''<summary>Periferica and Nodo are the Numero of an alarm panel and of its node; the GSM sectors 1 to 4 have them NULL.</summary>
    Partial Public Class Sicurezza_SettoriTableAdapter
        Inherits TableAdapterBase(Of DatiDataSet.Sicurezza_SettoriDataTable)

        Public Sub New()
            MyBase.New("SELECT * FROM Sicurezza_Settori ORDER BY ID_Settori")
        End Sub

        '''<summary>The GSM sectors, with the label (Etichetta) of their profile.</summary>
        Public Overridable Function ListaSettoriAkitaGetDataBy() As DatiDataSet.Sicurezza_SettoriDataTable
            ' The LEFT JOIN keeps sectors without a profile, with Etichetta NULL. Periferica IS
            ' NULL keeps only GSM sectors. Form_Gsm addresses these columns by name when it sets
            ' up its sector grid.
            Return Me.Query("SELECT S.*, O.Etichetta FROM Sicurezza_Settori S LEFT JOIN Orario_Accessi O ON S.Profilo = O.ID_Orario_Accessi " & _
                "WHERE S.Periferica IS NULL ORDER BY S.Settore, S.ID_Settori")
        End Function

        Public Overridable Function Esiste_Valore_IdScalarQuery(ByVal Settore As Object, ByVal Periferica As Object, ByVal Nodo As Object) As Object
            ' Sectors with NULL Periferica or Nodo are never found here, because "= ?" never
            ' matches NULL.
            Return Scalar("SELECT ID_Settori FROM Sicurezza_Settori WHERE Settore = ? AND Periferica = ? AND Nodo = ?", Settore, Periferica, Nodo)
        End Function

        Public Overridable Function Restituisce_id_settore(ByVal Settore As Object) As Object
            ' IS NULL limits the search to GSM sectors, so a panel sector with the same number is
            ' ignored.
            Return Scalar("SELECT ID_Settori FROM Sicurezza_Settori WHERE Settore = ? AND Periferica IS NULL", Settore)
        End Function

        Public Overridable Function Tabella_settori_centrale_GetDataBy(ByVal Periferica As Object, ByVal Nodo As Object) As DatiDataSet.Sicurezza_SettoriDataTable
            ' Arguments bind Periferica first, then Nodo. Returns the panel's sectors in sector
            ' order.
            Return Me.Query("SELECT * FROM Sicurezza_Settori WHERE Periferica = ? AND Nodo = ? ORDER BY Settore", Periferica, Nodo)
        End Function

        Public Overridable Function Settori_DeleteQuery() As Integer
            ' Deletes GSM sectors and panel sectors alike and returns the count.
            Return Execute("DELETE FROM Sicurezza_Settori")
        End Function
    End Class
End Namespace
