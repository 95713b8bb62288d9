Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Private isMouseDown As Boolean = False
    Private Valore_stop As Integer = 0
    ''' <summary>
    ''' VB array bounds are inclusive, so (7) gives eight slots, 0 to 7; Gestore_letto has nine.
    ''' </summary>
    Private modifica_mexaudio(7) As Boolean 'Usata per uscire senza conferma
    Private modifica_mexsms(7) As Boolean 'Usata per uscire senza conferma
    Private tasto_flash_ON(7) As Boolean
    Private tasto_flash_OFF(7) As Boolean
    Private UtentiSMS(7) As Boolean
    Private Gestore_letto(8) As String
    Private Tastiere_TIPO(7) As Byte
    Private Tastiere_ID(7) As Integer
    Private Utenti As New BindingSource
    Private recording As Boolean = False
    Private playfile As Boolean = False
    Dim MethodDelegateAddText As DelegateAddText = AddressOf Me.AddText
    Private StoricoGsm As New BindingSource

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped when called from a finalizer or when no container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
