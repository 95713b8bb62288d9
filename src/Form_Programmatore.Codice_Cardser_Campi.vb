' Keeps the programmer form's Codice box to digits and resets the form's fields. The KeyPress
' handler screens each key before the TextBox takes it: it turns away non-digits and a leading
' zero, and warns while the code is shorter than four digits. Eleven click handlers each call
' Verifica_Connessione with "Programmatore", "Applicativi" and a fixed index from "1" to "11".
' Programmatore_campi("Pulisci") puts every text, label, colour and button back to its empty
' state. Each sub shows any runtime error in a message box and then exits.
Imports WelneRen.Const_module
Imports WelneRen.Variabili_globali
Imports WelneRen.Utility
Partial Public Class Form_Programmatore
    Inherits System.Windows.Forms.Form

#Region "SUB"
    ''' <summary>
    ''' Runs before the typed character reaches Testo_Codice, so every check here has to count the
    ''' key that is about to be inserted.
    ''' </summary>
    Private Sub Testo_Codice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Testo_Codice.KeyPress
        On Error GoTo L1 ' Controllo errori
        ' This working copy is set to 0 to mark a rejected key, and it is written back into
        ' e.KeyChar at the end.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Controllo per consentire l'inserimento dei numeri
        If KeyAscii < Asc("0") Or KeyAscii > Asc("9") Then
            ' Escape (27) and Backspace (8) are the only non-digit keys let through, so editing
            ' still works.
            If KeyAscii <> System.Windows.Forms.Keys.Escape And KeyAscii <> System.Windows.Forms.Keys.Back Then
                KeyAscii = 0
                MessaggioComunicazione("Inserire solo carattari numerici!", True, True)
            End If
        End If
        ' Controllo per non consentire il primo 0 
        If e.KeyChar = "0" And Testo_Codice.TextLength = 0 Then
            ' The first check lets "0" through because it is a digit, so a leading zero is caught
            ' here while the box is still empty.
            MessaggioComunicazione("Non puoi inserire il primo carattere 0 !!!", True, True)
            KeyAscii = 0
        End If
        ' Controlli su lunghezza: the key is not in the text yet, so an accepted digit counts one
        ' more and Backspace one less.
        Dim cifre As Integer = Len(Testo_Codice.Text)
        ' A rejected key now has KeyAscii 0 and adds nothing. For example, typing "3" into "12"
        ' gives 3 digits and a warning, and typing "4" into "123" gives 4 with no warning.
        If KeyAscii >= Asc("0") And KeyAscii <= Asc("9") Then cifre = cifre + 1
        ' Backspace on "1234" counts 3, so the warning comes back. The check for more than zero
        ' stops an empty box going negative.
        If KeyAscii = System.Windows.Forms.Keys.Back And cifre > 0 Then cifre = cifre - 1
        ' This warning does not block the key. A leading zero that was rejected on an empty box
        ' also lands here, with 0 digits.
        If cifre < 4 Then
            MessaggioComunicazione("Attenzione inserisci nel campo Codice almeno 4 cifre!", False, True)
        End If
        ' Rejected keys reach the TextBox as character 0 rather than the character that was typed.
        e.KeyChar = Chr(KeyAscii)
L0:
        Exit Sub
L1:     ' Describe the error and try to resume.
        MsgBox(Err().Description)
        ' Resume L0 clears the error and leaves through Exit Sub, so the error never reaches the
        ' caller.
        Resume L0

    End Sub
    ''' <summary>
    ''' The receiver buttons (the "c" set) pass indices "1" to "5" in order. Only the index string
    ''' differs between the handlers.
    ''' </summary>
    Private Sub Button_cardser_app1c_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app1c.Click

        Call Verifica_Connessione("Programmatore", "Applicativi", "1")
    End Sub
    Private Sub Button_cardser_app2c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app2c.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "2")
    End Sub
    Private Sub Button_cardser_app3c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app3c.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "3")
    End Sub
    Private Sub Button_cardser_app4c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app4c.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "4")
    End Sub
    Private Sub Button_cardser_app5c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app5c.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "5")
    End Sub
    ''' <summary>
    ''' The transmitter buttons (the "t" set) go on from "6" to "11", so app1t maps to "6", not "1".
    ''' </summary>
    Private Sub Button_cardser_app1t_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app1t.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "6")
    End Sub
    Private Sub Button_cardser_app2t_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app2t.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "7")
    End Sub
    Private Sub Button_cardser_app3t_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app3t.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "8")
    End Sub
    Private Sub Button_cardser_app4t_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app4t.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "9")
    End Sub
    Private Sub Button_cardser_app5t_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app5t.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "10")
    End Sub
    Private Sub Button_cardser_app6t_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cardser_app6t.Click
        Call Verifica_Connessione("Programmatore", "Applicativi", "11")
    End Sub
    ''' <summary>
    ''' Only "Pulisci" is handled; any other value of Supporto, including an empty string, leaves
    ''' the form untouched.
    ''' </summary>
    Private Sub Programmatore_campi(ByVal Supporto As String)
        On Error GoTo L1 ' Controllo errori
        Select Case Supporto
            Case "Pulisci"
                'Azzera campi testo
                Testo_Impianto.Text = ""
                Testo_Localita.Text = ""
                Testo_Installatore.Text = ""
                Testo_Codice.Text = ""
                'Azzera combo-box
                RemoveHandler Ricerca_impianti.SelectedIndexChanged, AddressOf Ricerca_impianti_SelectedIndexChanged
                ' The handler is taken off around this line, so clearing the selection does not
                ' run Ricerca_impianti_SelectedIndexChanged. It is put back straight afterwards.
                Ricerca_impianti.SelectedIndex = -1
                AddHandler Ricerca_impianti.SelectedIndexChanged, AddressOf Ricerca_impianti_SelectedIndexChanged
                ' Undoes any highlight colour on the code box.
                Testo_Codice.BackColor = Color.White
                'Azzera campi leggi
                Stop_prog.Visible = False
                ' The read fields get dash placeholders instead of blanks, so the read area shows
                ' empty values.
                Data_ritiro.Text = "--/--/----"
                NumeroTEL.Text = "-----"
                Label_Tasto.Text = "-"
                NumeroChiave.Text = "-----"
                Battute.Text = "-----"
                Tele_serial.Text = "-----"
                Badge_serial.Text = "-----"
                'Applicativi trasmittenti
                Label_pwb.Visible = False
                ' The two password boxes are hidden and emptied together with their labels.
                TextBox_pwb.Visible = False
                TextBox_pwb.Text = ""
                Label_pwt.Visible = False
                TextBox_pwt.Visible = False
                TextBox_pwt.Text = ""
                App_1t_leggi.Text = "" : App_2t_leggi.Text = "" : App_3t_leggi.Text = "" : App_4t_leggi.Text = "" : App_5t_leggi.Text = "" : App_6t_leggi.Text = ""
                App_1t_leggi_testo.Text = "" : App_2t_leggi_testo.Text = "" : App_3t_leggi_testo.Text = "" : App_4t_leggi_testo.Text = "" : App_5t_leggi_testo.Text = "" : App_6t_leggi_testo.Text = ""
                ' The six transmitter rows go back to LightSkyBlue, while the receiver rows below
                ' use LightBlue.
                App_1t_leggi.BackColor = Color.LightSkyBlue : App_2t_leggi.BackColor = Color.LightSkyBlue : App_3t_leggi.BackColor = Color.LightSkyBlue : App_4t_leggi.BackColor = Color.LightSkyBlue : App_5t_leggi.BackColor = Color.LightSkyBlue : App_6t_leggi.BackColor = Color.LightSkyBlue
                'Applicativi ricevitori
                App_1c_leggi.Text = "" : App_2c_leggi.Text = "" : App_3c_leggi.Text = "" : App_4c_leggi.Text = "" : App_5c_leggi.Text = ""
                App_1c_leggi_testo.Text = "" : App_2c_leggi_testo.Text = "" : App_3c_leggi_testo.Text = "" : App_4c_leggi_testo.Text = "" : App_5c_leggi_testo.Text = ""
                App_1c_leggi.BackColor = Color.LightBlue : App_2c_leggi.BackColor = Color.LightBlue : App_3c_leggi.BackColor = Color.LightBlue : App_4c_leggi.BackColor = Color.LightBlue : App_5c_leggi.BackColor = Color.LightBlue
                'Azzera Calendario
                Calendario.Visible = False
                'Bottoni
                Button_Azzera_card_nel1.Enabled = False
                Button_Azzera_card_nel2.Enabled = False
                Button_Azzera_card_nel3.Enabled = False
                Button_Azzera_card_nel4.Enabled = False
                Button_Azzera_card_nel5.Enabled = False

                ' There are five receiver reset buttons and six transmitter ones, matching the
                ' App_Nc and App_Nt rows, and after a clear they are all disabled.
                Button_Azzera_cardtel_nel1.Enabled = False
                Button_Azzera_cardtel_nel2.Enabled = False
                Button_Azzera_cardtel_nel3.Enabled = False
                Button_Azzera_cardtel_nel4.Enabled = False
                Button_Azzera_cardtel_nel5.Enabled = False
                Button_Azzera_cardtel_nel6.Enabled = False
        End Select
L0:
        Exit Sub
L1:     ' Describe the error and try to resume.
        MsgBox(Err().Description)
        Resume L0
    End Sub
#End Region
End Class
