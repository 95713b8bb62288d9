<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls. WithEvents means that
    ''' assigning a new control to one of these fields moves every Handles-clause handler from the
    ''' old control to the new one.
    ''' </summary>
    Friend WithEvents Ins_Tot As System.Windows.Forms.PictureBox
    Friend WithEvents Modifica_Elim_Azione As System.Windows.Forms.Button
    ''' <summary>
    ''' The numbered text boxes and buttons, 6 to 10, are separate fields rather than an array, so
    ''' code that handles them by number has to name each one in turn.
    ''' </summary>
    Friend WithEvents Text_dato_L_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_L_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_L_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_L_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_L_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_H_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_H_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_H_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_H_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text_dato_H_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text_perif_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text_perif_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text_perif_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text_perif_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text_perif_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text_nodo_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text_nodo_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text_nodo_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text_nodo_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text_nodo_6 As System.Windows.Forms.TextBox
    Friend WithEvents Button_AZ10 As System.Windows.Forms.Button
    Friend WithEvents Button_AZ9 As System.Windows.Forms.Button
    Friend WithEvents Button_AZ8 As System.Windows.Forms.Button
    Friend WithEvents Button_AZ7 As System.Windows.Forms.Button
    Friend WithEvents Button_AZ6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox_area_2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_area_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_invio_sms As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Sms As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Compila_Etichette As System.Windows.Forms.Button
    Friend WithEvents Button_invio_sms As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel_tecnico_sic As System.Windows.Forms.Panel

    ''' <summary>
    ''' Point is a structure, so this starts at (0, 0) instead of Nothing. Assigning it copies the
    ''' coordinates rather than sharing them.
    ''' </summary>
    Private mouseOffset As Point
    ''' <summary>
    ''' Nothing until a row is assigned. Reading a column through it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private Periferiche_row As DatiDataSet.PerifericheRow
    ''' <summary>
    ''' Integer fields start at 0, so code that reads this before any assignment gets 0 rather than
    ''' an error.
    ''' </summary>
    Private ID_NODO As Integer
    Private cod_mex_error As Integer
    '***********************************
    'variabili uso azioni
    Private Button_controll_sel As Control

    ''' <summary>
    ''' Also starts at 0. A For loop running from 1 up to this value would make no passes while it
    ''' is still 0.
    ''' </summary>
    Private azione_max As Integer

    ''' <summary>
    ''' Boolean fields start False, so this reads False until some code sets it.
    ''' </summary>
    Private stop_scansione_periferiche As Boolean

    Private valore As Integer

    ''' <summary>
    ''' Strings start as Nothing, not an empty string. The = operator treats the two as equal, but
    ''' calling a member such as Length on it before assignment throws NullReferenceException.
    ''' </summary>
    Private Intestazione_passa As String

    ''' <summary>
    ''' Has the same default as the field above: Nothing until assigned.
    ''' </summary>
    Private Scan_Porte_RS232 As String

    ''' <summary>
    ''' Both flags start False and are independent fields, so setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Private modifica_etichette As Boolean
    Private modifica_etichette_sicurezza As Boolean

    '**********************************
    'tabella temporanea per verficare le periferiche dei moduli col ricevi periferiche

End Class
