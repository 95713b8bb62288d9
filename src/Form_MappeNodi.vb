' Holds the field declarations of a Windows Forms window: WithEvents references to its group
' boxes, panels, buttons, labels, text boxes, a masked text box, a data grid and MTGCComboBox
' controls, then private flags, strings and DataTable references, then two native Windows API
' entry points. No member here runs code or sets a starting value. Every Boolean therefore starts
' False, every Integer starts at 0, the Point starts at (0,0), and every String and DataTable
' starts as Nothing until other code assigns it.
Imports System.Math
Imports System.IO.Ports 'libreria per la comunicazione RS-232
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

Imports System.Text.RegularExpressions 'libreria che permette l'utilizzo delle funzioni wildcard per le stringhe

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses. Assigning a new
    ''' control to one of these fields detaches those handlers from the old instance and attaches
    ''' them to the new one.
    ''' </summary>
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_salva_set As System.Windows.Forms.Button
    Friend WithEvents Chek_Lan_allarmi As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Allarm_room As System.Windows.Forms.Panel
    Friend WithEvents Panel_Progetto As System.Windows.Forms.Panel
    Friend WithEvents Button_esci_proget As System.Windows.Forms.Button
    Friend WithEvents Button_File As System.Windows.Forms.Button
    Friend WithEvents Label290 As System.Windows.Forms.Label
    Friend WithEvents Label291 As System.Windows.Forms.Label
    Friend WithEvents Label292 As System.Windows.Forms.Label
    Friend WithEvents Data_proget As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Utente_proget As System.Windows.Forms.TextBox
    Friend WithEvents Applicazione_proget As System.Windows.Forms.TextBox
    Friend WithEvents Chek_Rele_Buzzer As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_set_master As System.Windows.Forms.Panel
    Friend WithEvents Label_set_master As System.Windows.Forms.Label
    Friend WithEvents Button_esci_panel_set_mast As System.Windows.Forms.Button
    ''' <summary>
    ''' Lista_Set_Master is a DataGridView, so the rows it shows come from its own Rows collection
    ''' or from whatever DataSource is assigned to it.
    ''' </summary>
    Friend WithEvents Lista_Set_Master As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Text_dato_L_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_H_1 As System.Windows.Forms.TextBox
    Friend WithEvents Nodo_edit1 As MTGCComboBox
    Friend WithEvents Dato_L_Edit1 As MTGCComboBox
    Friend WithEvents Text_nodo_1 As System.Windows.Forms.TextBox
    Friend WithEvents Dato_H_Edit1 As MTGCComboBox
    Friend WithEvents Text_perif_1 As System.Windows.Forms.TextBox
    Friend WithEvents Periferica_Edit1 As MTGCComboBox
    Friend WithEvents Button_el_par_all_master As System.Windows.Forms.Button
    ''' <summary>
    ''' The Master_sede_N buttons and Label_master_N labels pair up by their numeric suffix. The
    ''' series declared here holds 1 and 3 through 10. Any code that builds these names from a
    ''' counter must allow for that.
    ''' </summary>
    Friend WithEvents Master_sede_1 As System.Windows.Forms.Button
    Friend WithEvents Label_master_1 As System.Windows.Forms.Label
    Friend WithEvents Label_master_3 As System.Windows.Forms.Label
    Friend WithEvents Master_sede_3 As System.Windows.Forms.Button
    Friend WithEvents Label_master_4 As System.Windows.Forms.Label
    Friend WithEvents Master_sede_4 As System.Windows.Forms.Button
    Friend WithEvents Label_master_5 As System.Windows.Forms.Label
    Friend WithEvents Master_sede_5 As System.Windows.Forms.Button
    Friend WithEvents Label_master_6 As System.Windows.Forms.Label
    Friend WithEvents Master_sede_6 As System.Windows.Forms.Button
    Friend WithEvents Label_master_9 As System.Windows.Forms.Label
    Friend WithEvents Master_sede_9 As System.Windows.Forms.Button
    Friend WithEvents Label_master_10 As System.Windows.Forms.Label
    Friend WithEvents Master_sede_10 As System.Windows.Forms.Button
    Friend WithEvents Label_master_7 As System.Windows.Forms.Label
    Friend WithEvents Master_sede_7 As System.Windows.Forms.Button
    Friend WithEvents Label_master_8 As System.Windows.Forms.Label
    Friend WithEvents Master_sede_8 As System.Windows.Forms.Button
    Friend WithEvents TextBox_nem_sede As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Text_sede_master As System.Windows.Forms.TextBox
    Friend WithEvents Text_mod_sic As System.Windows.Forms.TextBox
    Friend WithEvents Ricerca_centrali_sede As MTGCComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text_centrale As System.Windows.Forms.TextBox
    Friend WithEvents Button_nuova_sede As System.Windows.Forms.Button
    Friend WithEvents Etichetta_nuova_sede As System.Windows.Forms.Label

    ''' <summary>
    ''' isMouseDown starts False and mouseOffset starts at (0,0). Both keep their values between
    ''' events because they are fields rather than locals.
    ''' </summary>
    Private isMouseDown As Boolean
    Private mouseOffset As Point
    ''' <summary>
    ''' Each of these DataTable fields is Nothing until a table is assigned, so reading Rows or
    ''' Columns before that raises a NullReferenceException.
    ''' </summary>
    Private tabella_nodi As DataTable 'dichiarazione tabella per il modulo senario
    Private tabella_sedi As DataTable 'dichiarazione tabella per il modulo senario
    Private Tab_Azioni_temporanee As DataTable 'dichiarazione tabella azioni temporanee
    Private Tab_Storico_temporanee As DataTable 'dichiarazione tabella storico temporanee
    Private Tab_DBase_Oraritemporanee As DataTable 'dichiarazione tabella Orario accessi temporanee
    Private Tab_Profili_orari_temporanee As DataTable 'dichiarazione tabella Orario accessi Day temporanee
    ''' <summary>
    ''' The four alarm flags are independent Booleans, all False at construction.
    ''' </summary>
    Private Allarme1 As Boolean
    Private Allarme2 As Boolean
    Private Allarme3 As Boolean
    Private Allarme4 As Boolean
    Private Tasto_conn As String 'stato pulsante connessione server
    ''' <summary>
    ''' ID_Perif_sel starts at 0 and remains 0 until a selection assigns it, so any code reading it
    ''' must treat 0 as a possible value.
    ''' </summary>
    Private ID_Perif_sel As Integer 'ID periferica selezionata
    Private SalvaDati_Sinottico As Boolean
    Private Salva_orari_prof As String ' identificativo unità
    Private Bloccoclik_nodi As Boolean
    Private Cambio_Immag As Integer
    Private modifica_etichette_Web As Boolean
    Private PollingStato As Boolean
    Private Scan_Porte_RS232 As String 'buffer

    ''' <summary>
    ''' mciSendString sends a text command to the Windows Media Control Interface. Any reply text is
    ''' written into buffer, up to buffersize characters, and hwndcallBack names the window that
    ''' receives notify messages. The call returns zero on success and an MCI error code otherwise.
    ''' It is Shared because a platform-invoke declaration has no instance.
    ''' </summary>
    <DllImport("winmm.dll", EntryPoint:="mciSendString")> _
    Private Shared Function mciSendString(ByVal comand As String, ByVal buffer As String, _
     ByVal buffersize As Integer, ByVal hwndcallBack As IntPtr) As Integer
    End Function

    'gestione dello scorrimento della form con il mouse (valido per le form che contengono oggetti)
    'azione sulla finesta tabella scenari
    Public Declare Auto Function SendMessage Lib "user32.dll" ( _
        ByVal hWnd As IntPtr, ByVal msg As Integer, _
        ByVal wParam As Integer, ByVal lParam As Integer) As Integer

End Class
