Option Strict Off
Option Explicit On

Partial Public Class DatiDataSet
    Inherits Global.System.Data.DataSet

    Partial Public Class PersonaleRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function IsMenu_LavoroNull() As Boolean
            Return Me.IsNull(Me.tablePersonale.Menu_LavoroColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub SetMenu_LavoroNull()
            Me(Me.tablePersonale.Menu_LavoroColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function IsAmministratoreNull() As Boolean
            Return Me.IsNull(Me.tablePersonale.AmministratoreColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub SetAmministratoreNull()
            Me(Me.tablePersonale.AmministratoreColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function IsInterno_GsmNull() As Boolean
            Return Me.IsNull(Me.tablePersonale.Interno_GsmColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub SetInterno_GsmNull()
            Me(Me.tablePersonale.Interno_GsmColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function IsInterno_CentralinoNull() As Boolean
            Return Me.IsNull(Me.tablePersonale.Interno_CentralinoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub SetInterno_CentralinoNull()
            Me(Me.tablePersonale.Interno_CentralinoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function IsNumero_richiamataNull() As Boolean
            Return Me.IsNull(Me.tablePersonale.Numero_richiamataColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub SetNumero_richiamataNull()
            Me(Me.tablePersonale.Numero_richiamataColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function IsDisplay_CitotelNull() As Boolean
            Return Me.IsNull(Me.tablePersonale.Display_CitotelColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub SetDisplay_CitotelNull()
            Me(Me.tablePersonale.Display_CitotelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function IsImprontaNull() As Boolean
            Return Me.IsNull(Me.tablePersonale.ImprontaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub SetImprontaNull()
            Me(Me.tablePersonale.ImprontaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Orario_AccessiRow
        Inherits Global.System.Data.DataRow

        Private tableOrario_Accessi As Orario_AccessiDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOrario_Accessi = CType(Me.Table, Orario_AccessiDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Etichetta() As String
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.EtichettaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Etichetta' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOrario_Accessi.EtichettaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Lunedi_entrata() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Lunedi_entrataColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Lunedi_entrata' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Lunedi_entrataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Lunedi_pausa() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Lunedi_pausaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Lunedi_pausa' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Lunedi_pausaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Lunedi_rientro() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Lunedi_rientroColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Lunedi_rientro' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Lunedi_rientroColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Lunedi_uscita() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Lunedi_uscitaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Lunedi_uscita' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Lunedi_uscitaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Martedi_entrata() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Martedi_entrataColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Martedi_entrata' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Martedi_entrataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Martedi_pausa() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Martedi_pausaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Martedi_pausa' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Martedi_pausaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Martedi_rientro() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Martedi_rientroColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Martedi_rientro' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Martedi_rientroColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Martedi_uscita() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Martedi_uscitaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Martedi_uscita' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Martedi_uscitaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Mercoledi_entrata() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Mercoledi_entrataColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mercoledi_entrata' nella tabella 'Orario_Accessi' è DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Mercoledi_entrataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Mercoledi_pausa() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Mercoledi_pausaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mercoledi_pausa' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Mercoledi_pausaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Mercoledi_rientro() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Mercoledi_rientroColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mercoledi_rientro' nella tabella 'Orario_Accessi' è DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Mercoledi_rientroColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Mercoledi_uscita() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Mercoledi_uscitaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mercoledi_uscita' nella tabella 'Orario_Accessi' è DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Mercoledi_uscitaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Giovedi_entrata() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Giovedi_entrataColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Giovedi_entrata' nella tabella 'Orario_Accessi' è DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Giovedi_entrataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Giovedi_pausa() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Giovedi_pausaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Giovedi_pausa' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Giovedi_pausaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Giovedi_rientro() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Giovedi_rientroColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Giovedi_rientro' nella tabella 'Orario_Accessi' è DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Giovedi_rientroColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Giovedi_uscita() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Giovedi_uscitaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Giovedi_uscita' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Giovedi_uscitaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Venerdi_entrata() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Venerdi_entrataColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Venerdi_entrata' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Venerdi_entrataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Venerdi_pausa() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Venerdi_pausaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Venerdi_pausa' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Venerdi_pausaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Venerdi_rientro() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Venerdi_rientroColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Venerdi_rientro' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Venerdi_rientroColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Venerdi_uscita() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Venerdi_uscitaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Venerdi_uscita' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Venerdi_uscitaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Sabato_entrata() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Sabato_entrataColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sabato_entrata' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Sabato_entrataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Sabato_pausa() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Sabato_pausaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sabato_pausa' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Sabato_pausaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Sabato_rientro() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Sabato_rientroColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sabato_rientro' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Sabato_rientroColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Sabato_uscita() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Sabato_uscitaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sabato_uscita' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Sabato_uscitaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Domenica_entrata() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Domenica_entrataColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Domenica_entrata' nella tabella 'Orario_Accessi' è DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Domenica_entrataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Domenica_pausa() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Domenica_pausaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Domenica_pausa' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Domenica_pausaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Domenica_rientro() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Domenica_rientroColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Domenica_rientro' nella tabella 'Orario_Accessi' è DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Domenica_rientroColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Domenica_uscita() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrario_Accessi.Domenica_uscitaColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Domenica_uscita' nella tabella 'Orario_Accessi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrario_Accessi.Domenica_uscitaColumn) = value
            End Set
        End Property

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Sicurezza_IngressiRow
        Inherits Global.System.Data.DataRow

        Private tableSicurezza_Ingressi As Sicurezza_IngressiDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSicurezza_Ingressi = CType(Me.Table, Sicurezza_IngressiDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property Descrizione() As String
            Get
                Try
                    Return CType(Me(Me.tableSicurezza_Ingressi.DescrizioneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Descrizione' nella tabella 'Sicurezza_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSicurezza_Ingressi.DescrizioneColumn) = value
            End Set
        End Property

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Sicurezza_SettoriRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSicurezza_Settori = CType(Me.Table, Sicurezza_SettoriDataTable)
        End Sub

    End Class

End Class
