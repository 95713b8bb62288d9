' Holds the form's state flags and working data for the map and module sections, builds the
' designer components in the constructor, and releases them on disposal.
Imports System.ComponentModel


Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    'Mappa
    Dim isMouseDown As Boolean = False
    Dim Immag_Modifica_icona As Boolean = False
    Dim Mouse_Attivo As Boolean = False
    Dim Modifica_icona As Boolean = False
    Dim Mousemuove_icona As Boolean = False
    Dim Elenco_Icone_open As Boolean = False

    Dim Posizione As New BindingSource

    'Modulo
    Dim azione_sel As Integer = 0
    Dim azione_edit As String = "Load-Azioni"
    ''' <summary>
    ''' VB sizes arrays by upper bound, so this gives ten slots, indices 0 through 9.
    ''' </summary>
    Dim azioni_ID_temp(9) As Integer

    Dim Tasto_conn As String = ""

    Private table_periferiche_modulo As DataTable = New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally ensures the base form still disposes if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
