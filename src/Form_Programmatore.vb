Imports System.Runtime.InteropServices ' autorizza per inserire chiamata al dll
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Programmatore
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Setting Value outside the range from Minimum to Maximum throws ArgumentOutOfRangeException,
    ''' so a step count derived from data must be clamped before it is assigned.
    ''' </summary>
    Friend WithEvents Barra_parameter As ProgressBar
    Friend WithEvents Label_pwt As Label
    Friend WithEvents Panel_Progetto As Panel
    Friend WithEvents Button_File As Button
    Friend WithEvents Label386 As Label
    Friend WithEvents Label388 As Label
    Friend WithEvents Data_proget As MaskedTextBox
    Friend WithEvents Open_File As OpenFileDialog
    Friend WithEvents Save_File As SaveFileDialog
    Friend WithEvents Label2 As Label
    Friend WithEvents Button_riduci As Button
    Friend WithEvents ParametriSW As Button
    Friend WithEvents Button_nuovo As Button

#Region "Funzioni per muovere la finestra "

    '--------------------------------------------------------------------------
    '		FUNZIONI PER COMANDARE LO SPOSTAMENTO DELLE FINESTRE VB.NET
    '--------------------------------------------------------------------------
    Private isMouseDown As Boolean
    ''' <summary>
    ''' Drag state for moving the window. Both fields keep their values between mouse events and
    ''' start as False and (0, 0) until a press sets them.
    ''' </summary>
    Private mouseOffset As Point

#End Region

#Region "Funzioni e variabili per la gestione degli applicativi da programmare "

    ''' <summary>
    ''' With no CharSet given, DllImport defaults to Ansi, so the runtime binds to mciSendStringA
    ''' and converts the command to the system code page. The result is zero on success and an MCI
    ''' error code otherwise. hwndcallBack is only used when the command carries the notify flag.
    ''' </summary>
    <DllImport("winmm.dll", EntryPoint:="mciSendString")> _
    Private Shared Function mciSendString(ByVal comand As String, ByVal buffer As String, ByVal buffersize As Integer, ByVal hwndcallBack As IntPtr) As Integer

    End Function

    ''' <summary>
    ''' CharSet.Auto resolves to SendMessageW on current Windows. The call blocks until the target
    ''' window's procedure has handled the message. SetLastError makes Marshal.GetLastWin32Error
    ''' valid right after the call, so read it before any other interop call overwrites it.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    End Function

    Dim Salvataggio As String

    ''' <summary>
    ''' Five badge fields, numbered 1 to 5. Integer fields start at 0, so a slot reads as 0 until a
    ''' value is stored in it.
    ''' </summary>
    Dim ApplicazioneB_1 As Integer                          'variabile che contiene 'applicativo relativo al badge1 per la lettura delle })impostazione 
    Dim ApplicazioneB_2 As Integer                          'variabile che contiene 'applicativo relativo al badge2 per la lettura delle }impostazione 
    Dim ApplicazioneB_3 As Integer                          'variabile che contiene 'applicativo relativo al badge3 per la lettura delle }impostazione 
    Dim ApplicazioneB_4 As Integer                          'variabile che contiene 'applicativo relativo al badge4 per la lettura delle }impostazione 
    Dim ApplicazioneB_5 As Integer                          'variabile che contiene 'applicativo relativo al badge5 per la lettura delle }impostazione

    ''' <summary>
    ''' Six remote-control fields, one more than the badge set. Like the badge fields, each reads as
    ''' 0 until a value is stored in it.
    ''' </summary>
    Dim ApplicazioneT_1 As Integer                          'variabile che contiene 'applicativo relativo al mini telecomando1 per la lettura delle }impostazione 
    Dim ApplicazioneT_2 As Integer                          'variabile che contiene 'applicativo relativo al mini telecomando2 per la lettura delle }impostazione 
    Dim ApplicazioneT_3 As Integer                          'variabile che contiene 'applicativo relativo al mini telecomando3 per la lettura delle }impostazione 
    Dim ApplicazioneT_4 As Integer                          'variabile che contiene 'applicativo relativo al mini telecomando4 per la lettura delle }impostazione 
    Dim ApplicazioneT_5 As Integer                          'variabile che contiene 'applicativo relativo al mini telecomando5 per la lettura delle }impostazione
    Dim ApplicazioneT_6 As Integer                          'variabile che contiene 'applicativo relativo al mini telecomando6 per la lettura delle }impostazione

#End Region


#Region "Funzioni dichiaratorie "

    ''' <summary>
    ''' These Boolean flags start as False, so at form start no read is pending, no multi-write is
    ''' in progress and the programmer is not marked active.
    ''' </summary>
    Dim Tasto_leggi_telec As Boolean                        'variabile che pemette di eseguire la lettura dopo la pemuta del dato del telecomando ad un apparccio
    Dim Tasto_Scrivi_telec_app As Boolean                   'variabile che permette di eseguire la scrittura di più dati su un telecomando
    Dim Programmatore_Attivo As Boolean                     'variabile che indica se il programmatore è attivo e non c'è più la necessita di usare la porta COM

    ' Variabili per memorizzare i vari tipi di telecomandi compatibili che possono ricevere la stessa impostazione
    Dim telecomando_compatibile_HHH As Byte               'tipo di telecomando TW-HHH
    ''' <summary>
    ''' Byte fields hold 0 to 255 and start at 0. Assigning a value outside that range from an
    ''' Integer raises OverflowException under the default checked conversion.
    ''' </summary>
    Dim telecomando_compatibile_HH As Byte                  'tipo di telecomando TW-HH
    Dim telecomando_compatibile_H As Byte                   'tipo di telecomando TW-H
    Dim telecomando_compatibile_L As Byte                   'tipo di telecomando TW-L
    Dim tipo_telecomando_compatibile As Byte                'tipo di telecomando compatibile che può ricevere impostazione diversa
    ''' <summary>
    ''' Starts at 0 until a licence number is assigned.
    ''' </summary>
    Dim numero_licenza As Integer                           'variabile che contiene il numero della licenza
    ''' <summary>
    ''' Starts as False until a read sets it.
    ''' </summary>
    Dim read_abilita_tag As Boolean                         'variabile che contiene un valore che indica che l'impostazione è abilitata oppure no

#End Region

End Class
