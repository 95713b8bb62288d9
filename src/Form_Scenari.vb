' Declares the scenario form's controls and its form-level state. The controls are WithEvents
' fields, so handlers that use Handles clauses can attach to them. The other fields are
' class-level variables that every method of the class shares. None of the fields is initialised
' here, so each starts at its type's default until other code assigns it.
Imports System.Data.SqlClient
Imports System.Text.Encoding
Imports System.Management
Imports System.IO.Ports
Imports System.Math
Imports System.Threading
Imports System.Drawing.Image
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Scenari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is Nothing until something assigns a container, so any code that disposes it has to
    ''' check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new TextBox to it moves every Handles-bound
    ''' handler onto the new instance. Friend lets other classes in the same assembly read and
    ''' replace it.
    ''' </summary>
    Friend WithEvents Text_nodo_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text_nodo_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text_nodo_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text_nodo_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text_nodo_1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_AZ5 As System.Windows.Forms.Button
    Friend WithEvents Button_AZ4 As System.Windows.Forms.Button
    Friend WithEvents Button_AZ3 As System.Windows.Forms.Button
    Friend WithEvents Button_AZ2 As System.Windows.Forms.Button
    Friend WithEvents Button_AZ1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Button fields follow the same rule: handlers bound with Handles fire only for the instance
    ''' currently stored in the field.
    ''' </summary>
    Friend WithEvents Chiudi_scenari As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields use the MTGCComboBox type rather than the standard ComboBox, so only members of
    ''' that type can be used on them.
    ''' </summary>
    Friend WithEvents Periferica_Edit1 As MTGCComboBox
    Friend WithEvents Nodo_edit1 As MTGCComboBox
    Friend WithEvents Dato_H_Edit1 As MTGCComboBox
    Friend WithEvents Dato_L_Edit1 As MTGCComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_tipo_scenario As System.Windows.Forms.ComboBox
    Friend WithEvents Imag_tipo_scen As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_allarmi As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Button_test_master As System.Windows.Forms.Button
    Friend WithEvents Button_test_nodo As System.Windows.Forms.Button
    Friend WithEvents Label_online As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonSalva_scenario As System.Windows.Forms.Button


    Friend WithEvents Button_delete_time As System.Windows.Forms.Button
    Friend WithEvents Modifica_Elim_Azione As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Etichetta_Numero_scenario As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents seriale_setup As System.Windows.Forms.ComboBox
    Friend WithEvents Button_com As System.Windows.Forms.Button
    Friend WithEvents Immagine_nodo As System.Windows.Forms.PictureBox
    Friend WithEvents Label_ID_nodo As System.Windows.Forms.Label
    Friend WithEvents Immag_messaggio As System.Windows.Forms.PictureBox
    Friend WithEvents Messaggio As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button_riduci As System.Windows.Forms.Button
    Friend WithEvents ParametriSW As System.Windows.Forms.Button
    Friend WithEvents Scegli_sedi As MTGCComboBox
    ''' <summary>
    ''' The BindingSource hands whatever list is set as its DataSource to the controls bound to it.
    ''' </summary>
    Friend WithEvents Sedi_BindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The adapter type comes from the TableAdapters namespace generated for the DatiDataSet typed
    ''' dataset, for its Sedi table.
    ''' </summary>
    Friend WithEvents SediTableAdapter As WelneRen.DatiDataSetTableAdapters.SediTableAdapter
    Friend WithEvents TextBox_sede As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Dim at class level makes this field Private. Point is a value type, so the field starts as
    ''' (0,0) rather than Nothing.
    ''' </summary>
    Dim mouseOffset As Point
    ''' <summary>
    ''' Booleans start as False, so until code sets this flag the form takes whichever branch the
    ''' False value selects.
    ''' </summary>
    Dim Modifica As Boolean                 ' variabile utilizzata per verificare se sono in modifica o inserimento per la tabella periferiche_moduli
    Dim Modifica_scen As Boolean            ' variabile utilizzata per verificare se sono in modifica o inserimento per la tabella scenari

    ''' <summary>
    ''' All three counters start at 0 and keep their values between method calls, because they live
    ''' at class level.
    ''' </summary>
    Dim Contatore_RUNTIME As Integer    'contatore che abilita i tasti sul menu d'azione
    Dim Contatore_WEB As Integer    'contatore che abilita i tasti sul menu d'azione
    Dim Contatore_scenario As Integer    'contatore che abilita i tasti sul menu d'azione


    ''' <summary>
    ''' These coordinates start at 0 until code assigns them.
    ''' </summary>
    Dim X_tasto_scen As Integer
    Dim Y_tasto_scen As Integer

    ''' <summary>
    ''' A class-level String starts as Nothing, and VB's = operator treats Nothing as equal to "",
    ''' although member calls on it would fail.
    ''' </summary>
    Dim Intestazione_Utente As String
    Dim Pass_scenario_utente As Integer

    ''' <summary>
    ''' All three flags start False and are shared by every method of the form.
    ''' </summary>
    Dim modifica_etichette_sic As Boolean
    Dim modifica_etichette_Web As Boolean
    Dim modifica_etichette_set As Boolean

    ''' <summary>
    ''' Both strings start as Nothing, so a check with = "" is True until code assigns a value.
    ''' </summary>
    Dim Tasto_conn As String                'questa variabile mi indica se dai settaggi personalizzati vado alla connessione diretta o tramite pulsante su scheda input/uscita
    Dim Scan_Porte_RS232 As String      'questa varibile mi definisce se quello che ho fatto è una scansione RS232 oppure un settaggio del parametro


End Class
