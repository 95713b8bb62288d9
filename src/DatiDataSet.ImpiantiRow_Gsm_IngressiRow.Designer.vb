Option Strict Off
Option Explicit On

Partial Public Class DatiDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Azioni_SinotticoRow
        Inherits Global.System.Data.DataRow
        
        Private tableAzioni_Sinottico As Azioni_SinotticoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetN_Nodo_AppNull()
            Me(Me.tableAzioni_Sinottico.N_Nodo_AppColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class ImpiantiRow
        Inherits Global.System.Data.DataRow
        
        Private tableImpianti As ImpiantiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableImpianti = CType(Me.Table,ImpiantiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID_Impianti() As Integer
            Get
                Return CType(Me(Me.tableImpianti.ID_ImpiantiColumn),Integer)
            End Get
            Set
                Me(Me.tableImpianti.ID_ImpiantiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Impianto() As String
            Get
                Try 
                    Return CType(Me(Me.tableImpianti.ImpiantoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Impianto' nella tabella 'Impianti' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableImpianti.ImpiantoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Localita() As String
            Get
                Try 
                    Return CType(Me(Me.tableImpianti.LocalitaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Localita' nella tabella 'Impianti' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableImpianti.LocalitaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Codice() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableImpianti.CodiceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'Impianti' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableImpianti.CodiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Installatore() As String
            Get
                Try 
                    Return CType(Me(Me.tableImpianti.InstallatoreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Installatore' nella tabella 'Impianti' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableImpianti.InstallatoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsImpiantoNull() As Boolean
            Return Me.IsNull(Me.tableImpianti.ImpiantoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetImpiantoNull()
            Me(Me.tableImpianti.ImpiantoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLocalitaNull() As Boolean
            Return Me.IsNull(Me.tableImpianti.LocalitaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLocalitaNull()
            Me(Me.tableImpianti.LocalitaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableImpianti.CodiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCodiceNull()
            Me(Me.tableImpianti.CodiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInstallatoreNull() As Boolean
            Return Me.IsNull(Me.tableImpianti.InstallatoreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInstallatoreNull()
            Me(Me.tableImpianti.InstallatoreColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Gsm_IngressiRow
        Inherits Global.System.Data.DataRow
        
        Private tableGsm_Ingressi As Gsm_IngressiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGsm_Ingressi = CType(Me.Table,Gsm_IngressiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ingresso() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.IngressoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Ingresso' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.IngressoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Escluso() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.EsclusoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Escluso' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.EsclusoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Settore1() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Settore1Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Settore1' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Settore1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Settore2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Settore2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Settore2' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Settore2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Settore3() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Settore3Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Settore3' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Settore3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Settore4() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Settore4Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Settore4' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Settore4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Preallarme() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.PreallarmeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Preallarme' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.PreallarmeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mex_On() As String
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Mex_OnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mex_On' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Mex_OnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mex_Off() As String
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Mex_OffColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mex_Off' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Mex_OffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fonia_On() As String
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Fonia_OnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Fonia_On' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Fonia_OnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fonia_Off() As String
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Fonia_OffColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Fonia_Off' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Fonia_OffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Abilita_mex_on() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Abilita_mex_onColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Abilita_mex_on' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Abilita_mex_onColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Abilita_mex_off() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Abilita_mex_offColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Abilita_mex_off' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Abilita_mex_offColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ingresso_Tipo() As String
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Ingresso_TipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Ingresso_Tipo' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Ingresso_TipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Invio_fonia() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Invio_foniaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Invio_fonia' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Invio_foniaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Invio_Mex() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Invio_MexColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Invio_Mex' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Invio_MexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Invio_Out1() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Invio_Out1Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Invio_Out1' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Invio_Out1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Invio_Out2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Invio_Out2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Invio_Out2' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Invio_Out2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tel1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Tel1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel1' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Tel1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tel2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Tel2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel2' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Tel2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tel3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Tel3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel3' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Tel3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tel4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Tel4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel4' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Tel4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tel5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Tel5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel5' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Tel5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tel6() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Tel6Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel6' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Tel6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tel7() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Tel7Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel7' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Tel7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tel8() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Tel8Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tel8' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Tel8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sms1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Sms1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sms1' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Sms1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sms2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Sms2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sms2' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Sms2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sms3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Sms3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sms3' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Sms3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sms4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Sms4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sms4' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Sms4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sms5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Sms5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sms5' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Sms5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sms6() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Sms6Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sms6' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Sms6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sms7() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Sms7Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sms7' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Sms7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sms8() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGsm_Ingressi.Sms8Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Sms8' nella tabella 'Gsm_Ingressi' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGsm_Ingressi.Sms8Column) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SetupRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSetup = CType(Me.Table,SetupDataTable)
        End Sub
        
    End Class
    
End Class
