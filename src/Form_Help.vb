''' <summary>
''' Shows a fixed help text for one of two device modules, picking the title and body each time the
''' form becomes visible from the shared help_tipo value.
''' </summary>
Public Class Form_Help

    ''' <summary>
    ''' The default instance is shown again after closing, so the topic is set on every showing
    ''' from help_tipo ("ACCESS" or "AKITA").
    ''' </summary>
    Private Sub Form_Help_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged also fires when the form hides, so the text is rebuilt only when the form
        ' is about to appear.
        If Not Visible Then Exit Sub
        Text = "Help - GSM " & help_tipo
        ' Any other help_tipo value still changes the title but leaves Testo_help showing the text
        ' from the previous showing.
        Select Case help_tipo
            Case "ACCESS"
                ' The doubled vbCrLf leaves a blank line after the heading, then each feature goes
                ' on its own line.
                Testo_help.Text = "GSM ACCESS - modulo GSM per il controllo accessi" & vbCrLf & vbCrLf & _
                    "Utenti: fino a 1000 numeri di telefono, ognuno con un profilo orario." & vbCrLf & _
                    "Profili orari: 4 profili settimanali e Disabilitato." & vbCrLf & _
                    "Ingressi, uscite, messaggi SMS e vocali, messaggi di servizio." & vbCrLf & _
                    "Collegamento: USB (seriale) o TCP (App Remoto)." & vbCrLf & _
                    "Leggi/Scrivi configurazione dal modulo; progetti salvati in file .txt."
            Case "AKITA"
                Testo_help.Text = "GSM AKITA - centrale di sicurezza GSM" & vbCrLf & vbCrLf & _
                    "Utenti: fino a 8 numeri di telefono." & vbCrLf & _
                    "Settori 1-4 con profili orari, inserimento e verifica settori." & vbCrLf & _
                    "8 ingressi (commutato, bilanciato, analogico) con preallarme." & vbCrLf & _
                    "Periferiche su bus: tastiere e moduli uscita (Scanner-ID, Assegna-ID)." & vbCrLf & _
                    "Collegamento: USB (seriale) o TCP (App Remoto)." & vbCrLf & _
                    "Leggi/Scrivi configurazione dal modulo; progetti salvati in file .txt."
        End Select
    End Sub

End Class
