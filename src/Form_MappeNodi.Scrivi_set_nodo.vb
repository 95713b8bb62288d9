' Sends a selected node's stored parameters to the device over the serial port and manages the
' parameter panel around it. Scrivi_set_nodo reads one parameter row for Nodo_selezionato and
' checks that the node answers. It then writes a fixed sequence of XOR-checksummed frames
' (description, input/type flags, six 16-character label blocks, a closing frame) and stops at the
' first missing reply. The port combo box is refilled with its change handler detached, and a
' user's pick is split into port name and description before a connection check. Closing the panel
' offers to save pending label and synoptic changes, and grid cell formatting turns stored values
' into icon images.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    Private Sub Scrivi_set_nodo()
        ' Any runtime error jumps to errore, which shows the message and resumes at fine, so the
        ' port is still closed and the progress bar hidden.
        On Error GoTo errore
        Dim riga As Integer, colonna As Integer, stringa As String
        ' Only rows 0 to 5 are used, one per label frame, each holding a 23-byte frame: node,
        ' length, command, 16, register high and low bytes, 16 text bytes and the checksum.
        Dim setnodo(249, 68) As Byte
        Dim Datiperifrica(100) As Byte
        Dim Parametri As System.Data.DataTable
        Dim Checksum As Byte, tipo As Byte
        Dim Registro As Integer
        ' Only row 0 of the returned table is read; an empty result raises an error at the first
        ' Rows(0) access and ends in the error handler.
        Parametri = NodoTableAdapter.EstraiParametroNodo(Nodo_selezionato)
        If porta_rs232.IsOpen = False Then porta_rs232.Open()

        If presenza_rs232_nodo(Nodo_selezionato) = False Then
            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
            GoTo fine
        End If

        ' The reply from the presence check must echo the selected node in byte 0 and carry 4 in
        ' byte 1, otherwise nothing is sent.
        If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
            MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
            GoTo fine
        Else
            tipo = Var_instring(2)
        End If
        Barra_par.Value = 0
        Barra_par.Visible = True
        ' A null description is sent as "---", which, since dashes are skipped below, leaves all
        ' 16 text bytes at 255.
        stringa = "---"
        If IsDBNull(Parametri.Rows(0).Item("Descrizione")) = False Then
            stringa = Parametri.Rows(0).Item("Descrizione")
        End If
        For colonna = 0 To 15
            Datiperifrica(3 + colonna) = 255   ' imposto ricevti tx
        Next
        ' Characters are copied from byte 3 onward and dashes keep their slot at 255, e.g.
        ' "Sala-1" gives S, a, l, a, 255, 1. Only the first 16 characters go out, since byte 19 is
        ' overwritten by the checksum and later bytes are not written.
        For colonna = 1 To Len(stringa)
            If Asc(Mid(stringa, colonna, 1)) <> Asc("-") Then Datiperifrica(3 + colonna - 1) = Asc(Mid(stringa, colonna, 1))

        Next

        ' Header of the description frame: node number, a second byte equal to the 20 bytes
        ' written, and command 25.
        Datiperifrica(0) = Val(Nodo_selezionato)
        Datiperifrica(1) = 20
        Datiperifrica(2) = 25

        ' The checksum is the XOR of every preceding byte of the frame and sits in its last byte;
        ' every later frame is closed the same way.
        Checksum = 0
        For riga = 0 To 18
            Checksum = Checksum Xor Datiperifrica(riga)
        Next

        Datiperifrica(19) = Checksum
        ' Pending input is discarded before each write so that the reply check reads only bytes
        ' arriving after this frame.
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Datiperifrica, 0, 20)
        If presenza_rs232(4, 2) = False Then
            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
            GoTo fine
        End If
        Aggiorna_Barra(Barra, 0, 5, 100, 100)

        ' Five-byte frame with command 27: byte 3 packs A_In1..A_In4 into bits 0-3 and adds 240
        ' (the upper four bits) for a Tecnico node, e.g. A_In1 and A_In3 on a Tecnico node give 1
        ' + 4 + 240 = 245.
        Datiperifrica(0) = CDbl(Val(Nodo_selezionato))
        Datiperifrica(1) = 5
        Datiperifrica(2) = 27
        Datiperifrica(3) = 0
        If Parametri.Rows(0).Item("A_In1") = True Then Datiperifrica(3) = Datiperifrica(3) + 1

        If Parametri.Rows(0).Item("A_In2") = True Then Datiperifrica(3) = Datiperifrica(3) + 2
        If Parametri.Rows(0).Item("A_In3") = True Then Datiperifrica(3) = Datiperifrica(3) + 4
        If Parametri.Rows(0).Item("A_In4") = True Then Datiperifrica(3) = Datiperifrica(3) + 8

        If Parametri.Rows(0).Item("Tipo_Nodo") = "Tecnico" Then Datiperifrica(3) = Datiperifrica(3) + 240
        Checksum = 0
        For riga = 0 To 3
            Checksum = Checksum Xor Datiperifrica(riga)
        Next

        Datiperifrica(4) = Checksum
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Datiperifrica, 0, 5)
        If presenza_rs232(4, 2) = False Then
            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
            GoTo fine
        End If
        Aggiorna_Barra(Barra_par, 0, 10, 100, 100)

        ' Columns 6 to 21 of each row are the text area and default to 255; columns 0-5 and 22 are
        ' filled in the send loop.
        For riga = 0 To 5
            For colonna = 0 To 25
                setnodo(riga, colonna) = 255  ' imposto ricezione
            Next
        Next

        ' Rows 0-3 take the four alarm labels and rows 4-5 the two output labels; character n
        ' lands in column n + 5, with dashes again left at 255.
        If IsDBNull(Parametri.Rows(0).Item("Allarme_1")) = False Then
            stringa = Parametri.Rows(0).Item("Allarme_1")
            For riga = 1 To Len(stringa)
                If Asc(Mid(stringa, riga, 1)) <> Asc("-") Then
                    setnodo(0, riga + 5) = Asc(Mid(stringa, riga, 1))
                End If
            Next
        End If

        If IsDBNull(Parametri.Rows(0).Item("Allarme_2")) = False Then
            stringa = Parametri.Rows(0).Item("Allarme_2")
            For riga = 1 To Len(stringa)
                If Asc(Mid(stringa, riga, 1)) <> Asc("-") Then setnodo(1, riga + 5) = Asc(Mid(stringa, riga, 1))
            Next
        End If

        If IsDBNull(Parametri.Rows(0).Item("Allarme_3")) = False Then
            stringa = Parametri.Rows(0).Item("Allarme_3")
            For riga = 1 To Len(stringa)
                If Asc(Mid(stringa, riga, 1)) <> Asc("-") Then setnodo(2, riga + 5) = Asc(Mid(stringa, riga, 1))
            Next
        End If

        If IsDBNull(Parametri.Rows(0).Item("Allarme_4")) = False Then
            stringa = Parametri.Rows(0).Item("Allarme_4")
            For riga = 1 To Len(stringa)
                If Asc(Mid(stringa, riga, 1)) <> Asc("-") Then setnodo(3, riga + 5) = Asc(Mid(stringa, riga, 1))
            Next
        End If

        If IsDBNull(Parametri.Rows(0).Item("Out_1")) = False Then
            stringa = Parametri.Rows(0).Item("Out_1")
            For riga = 1 To Len(stringa)
                If Asc(Mid(stringa, riga, 1)) <> Asc("-") Then setnodo(4, riga + 5) = Asc(Mid(stringa, riga, 1))
            Next
        End If

        If IsDBNull(Parametri.Rows(0).Item("Out_2")) = False Then
            stringa = Parametri.Rows(0).Item("Out_2")
            For riga = 1 To Len(stringa)
                If Asc(Mid(stringa, riga, 1)) <> Asc("-") Then setnodo(5, riga + 5) = Asc(Mid(stringa, riga, 1))
            Next
        End If

        ' Register addresses start at 640 (bytes 2 and 128) and advance by 16 per row, so the six
        ' frames target 640, 656, 672, 688, 704 and 720.
        Registro = 16 * 40
        For riga = 0 To 5
            Checksum = 0

            setnodo(riga, 0) = Nodo_selezionato
            setnodo(riga, 1) = 23
            setnodo(riga, 2) = 130
            setnodo(riga, 3) = 16

            setnodo(riga, 4) = Registro \ 256
            setnodo(riga, 5) = Registro Mod 256

            ' The checksum covers columns 0-21; a label character past column 21 is either
            ' overwritten by the checksum or never copied, so at most 16 characters per label are
            ' sent.
            For colonna = 0 To 21
                Checksum = Checksum Xor setnodo(riga, colonna)
            Next
            setnodo(riga, 22) = Checksum
            For colonna = 0 To 22
                Datiperifrica(colonna) = setnodo(riga, colonna)

            Next
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(Datiperifrica, 0, 23)
            ' Each label frame must be answered before the next register is written; a missing
            ' reply stops the sequence with the remaining rows unsent.
            If presenza_rs232(3, 2) = False Then
                MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                GoTo fine
            End If
            Registro = Registro + 16
        Next

        Checksum = 0

        ' Closing five-byte frame with command 170, repeating the node number in byte 3; only
        ' after it is answered is the node marked as saved.
        Datiperifrica(0) = Nodo_selezionato
        Datiperifrica(1) = 5
        Datiperifrica(2) = 170
        Datiperifrica(3) = (Nodo_selezionato)

        For riga = 0 To 3
            Checksum = Checksum Xor Datiperifrica(riga)
        Next

        Datiperifrica(4) = Checksum
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Datiperifrica, 0, 5)
        If presenza_rs232(3, 2) = False Then
            MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
            GoTo fine
        End If
        ' Clears the pending-change flag and refreshes the node's label and icon, found by control
        ' names built from the node number; the icon depends on Tipo_Nodo being Utente or Tecnico.
        modifica_nodi_set = False
        Controls.Item("Etichetta_nodo" & Format(Nodo_selezionato, "")).Text = Parametri.Rows(0).Item("Descrizione")
        If Parametri.Rows(0).Item("Tipo_Nodo") = "Utente" Then Controls.Item("Pictur_nodo" & Format(Nodo_selezionato, "")).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/Nodo_grigio.jpg")
        If Parametri.Rows(0).Item("Tipo_Nodo") = "Tecnico" Then Controls.Item("Pictur_nodo" & Format(Nodo_selezionato, "")).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/Tecnico_grigio.jpg")
        MessaggioComunicazione("Parametri Inviati !!! OK ", False, True)
fine:
        ' Reached on success, on every failed check and after an error, so the port is closed on
        ' every path.
        If porta_rs232.IsOpen Then porta_rs232.Close()

        Barra_par.Visible = False
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    Private Sub Button_com_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_com.Click
        ' The handler is detached while the list is refilled so that index changes made by the
        ' program do not start a port scan, then reattached.
        RemoveHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged
        Prepara_Rotolo_Seriali(seriale_setup, True)
        AddHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged
    End Sub

    Private Sub seriale_setup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seriale_setup.SelectedIndexChanged
        On Error GoTo errore
        RemoveHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged '  si esclude l'evento quando il programma  modifica l'index
        ' Scan_Porte_RS232 decides whether the chosen port is tested as master or as node; any
        ' other value only reattaches the handler.
        Select Case Scan_Porte_RS232

            Case "Scan porta Master"

                If seriale_setup.SelectedIndex = -1 Then GoTo fine
                ' Items are split around the first dash: for "COM3 - Nodo" the dash is at position
                ' 6, giving port "COM3" and description "Nodo". An item without a dash makes the
                ' length negative, which raises an error handled at errore.
                Serial_temp(0) = Mid(seriale_setup.SelectedItem, 1, InStr(seriale_setup.SelectedItem, "-") - 2)
                Serial_temp(1) = Mid(seriale_setup.SelectedItem, InStr(seriale_setup.SelectedItem, "-") + 2, Len(seriale_setup.SelectedItem))
                If Scan_Porte_RS232 = "Scan porta Master" And Serial_temp(1) = "" Then Serial_temp(1) = "Master Generico"
                Verifica_Connessione("Scanner", "Master", Nodo_selezionato)

            Case "Scan porta Nodo"
                If seriale_setup.SelectedIndex = -1 Then GoTo fine
                Serial_temp(0) = Mid(seriale_setup.SelectedItem, 1, InStr(seriale_setup.SelectedItem, "-") - 2)
                Serial_temp(1) = Mid(seriale_setup.SelectedItem, InStr(seriale_setup.SelectedItem, "-") + 2, Len(seriale_setup.SelectedItem))
                If Scan_Porte_RS232 = "Scan porta Nodo" And Serial_temp(1) = "" Then Serial_temp(1) = "Nodo Generico"
                Verifica_Connessione("Scanner", "Nodo", Nodo_selezionato)
        End Select
fine:
        AddHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged '  si ripristina l'evento 
uscita:
        Exit Sub
' Resuming at fine rather than uscita keeps the handler reattached after an error.
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    Private Sub Button_esci_parameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_esci_parameter.Click
        Panel_comandi.Visible = False
        LineaOR.Visible = False
        LineaVER.Visible = False
        Button_com.Visible = False
        seriale_setup.Visible = False
    End Sub

    Private Sub Button_esci_parametri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_esci_parametri.Click
        On Error GoTo errore
        Dim testo As String, tipo As Integer

        ' Each pending change gets its own prompt with No as the default button; No only shows a
        ' cancel message, and the flag is not cleared here.
        If modifica_etichette_Web Then
            testo = "ATTENZIONE !!!! Hai modificato Set Master vuoi salvare ?"
            tipo = vbYesNo + vbQuestion + vbDefaultButton2
            Select Case MsgBox(testo, tipo, "Decidi")
                Case vbNo
                    MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
                Case vbYes
                    MessaggioComunicazione("Aggiorna DataBase in corso !", False, True)
                    If modifica_etichette_Web Then Salva_Database_etichette("Parametri")
            End Select
        End If

        If SalvaDati_Sinottico Then
            testo = "ATTENZIONE !!!! Hai modificato la lista sinottico vuoi salvare ?"
            tipo = vbYesNo + vbQuestion + vbDefaultButton2
            Select Case MsgBox(testo, tipo, "Decidi")
                Case vbNo
                    MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
                Case vbYes
                    MessaggioComunicazione("Aggiorna DataBase in corso !", False, True)
                    Salva_dati_sinottico()
            End Select
        End If

        ' Detaching the data sources empties both grids; Bloccoclik_nodi is cleared and the exit
        ' button re-enabled before the panel is hidden.
        Lista_Scenario.DataSource = Nothing
        Lista_Periferiche_Sinottico.DataSource = Nothing
        Label_letti_scenari.Text = "Lista Scenari"
        Bloccoclik_nodi = False
        Panel_Parametri.Visible = False

        Esci.Enabled = True
        Nodi_Abilitati_tx.Visible = False
        Nodi_Abilitati_rx.Visible = False
        Label_app_tx_rx.Visible = False
        Button_com.Visible = False
        seriale_setup.Visible = False
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    Private Sub Lista_Periferiche_Sinottico_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Lista_Periferiche_Sinottico.CellFormatting
        On Error GoTo errore
        Dim Indice As Object

        ' Image columns are filled at display time from sibling cells: Classe picks one of five
        ' category icons, and any other or null value shows the generic synoptic icon.
        If (Lista_Periferiche_Sinottico.Columns(e.ColumnIndex).Name = "Classe_imag") Then
            If Not IsDBNull(Lista_Periferiche_Sinottico.Rows(e.RowIndex).Cells("Classe").Value) Then
                Indice = Lista_Periferiche_Sinottico.Rows(e.RowIndex).Cells("Classe").Value
                Select Case Indice
                    ' Each call loads the image from Resources under the process's current working
                    ' directory, not the executable's folder, every time the cell is formatted.
                    Case "Luce" : e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-LUCE.png")
                    Case "Clima" : e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-CLIMA.png")
                    Case "Automazione" : e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-AUTOMAZIONE.png")
                    Case "Tecnologico" : e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-INGRANAGGI.png")
                    Case "Sicurezza" : e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-SICUREZZA.png")
                    Case Else : e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/icona sinottico.png")
                End Select
            Else
                e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/icona sinottico.png")
            End If
        End If
        If (Lista_Periferiche_Sinottico.Columns(e.ColumnIndex).Name = "Abilita_pass_imag") Then
            ' Password and Abilita_Badge are compared with True: True shows the on icon, otherwise
            ' the off icon.
            If Lista_Periferiche_Sinottico.Rows(e.RowIndex).Cells("Password").Value = True Then
                e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/KeyAccedi.png")
            Else
                e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/KeyAccedioff.png")
            End If
        End If
        If (Lista_Periferiche_Sinottico.Columns(e.ColumnIndex).Name = "Abilita_badge_imag") Then
            If Lista_Periferiche_Sinottico.Rows(e.RowIndex).Cells("Abilita_Badge").Value = True Then
                e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-BADGE-ON.png")
            Else
                e.Value = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-BADGE-OFF.png")
            End If
        End If
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

End Class
