' Keeps a map of alarm nodes in step with the database and with frames arriving on a serial port.
' Nuovo_Nodo saves a node row and its six peripheral rows, then places a named button and label on
' a 21-per-row grid. Timer_RS_232_Tick reads a 12-byte frame and stores the status byte in
' Stato_Nodi. It then calls Nodi_allarm to redraw that node's icon and updates the per-input flags
' in Allarme_Nodi. Through allerta_nodo and reset_allerta_nodo it sets or clears the node's bit in
' the Nodi_allarmati bitmap; numero_allarmi and visualizza_allarmi then walk that bitmap to count
' and show alarms. Those two helpers read the node number from Var_instring(3), so they only work
' while the current frame is still in the buffer.
Option Explicit On

Imports System.IO
Imports System.IO.Path
Imports System.Security.AccessControl
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.Threading
Imports System.Threading.Thread

Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates node number Nodo_selezionato with default labels, then its peripherals, then its map
    ''' controls. The node must be saved and reloaded before the peripherals are built, because they
    ''' need its database ID. Any runtime error jumps to Errore and is shown in a MsgBox.
    ''' </summary>
    Private Sub Nuovo_Nodo(ByVal Tipo As String, ByVal Sede As Integer)
        On Error GoTo Errore
        Dim ISERT_ROW_nodo As DataRow
        Dim ISERT_ROW_Peri As DataRow
        Dim S_indice, S_riga As Integer
        ' Starting position of the first output peripheral; the second one is placed 98 pixels
        ' further right (1304, 640). Both variables are reused later for the grid position.
        Dim S_x As Integer = 1206
        Dim S_y As Integer = 640
        Dim ID_NODO As Integer
        ' Local arrays indexed by node number (0..201); only the new node's slot is filled. The
        ' controls stay reachable afterwards through Me.Controls by their names.
        Dim pannel(201) As Button
        Dim etichetta(201) As Label

        tabella_nodi = NodoTableAdapter.GetData
        ' More than 200 existing rows blocks creation; the message uses the error icon and hides
        ' itself on the timer.
        If tabella_nodi.Rows.Count > 200 Then
            MessaggioComunicazione("Hai superato il numero nodi Consentiti di 200 Unita ! Riprovare", True, True) 'errore max nodi
        Else
            If tabella_nodi.Rows.Count > 0 Then
                ' The new number is the highest existing number plus one, so numbers freed by
                ' deleted nodes are not reused; an empty table starts at 1.
                Nodo_selezionato = Format(NodoTableAdapter.Nodo_Max_Num, "") + 1
            Else
                Nodo_selezionato = 1
            End If

            ISERT_ROW_nodo = DatiDataSet.Nodo.NewRow
            ISERT_ROW_nodo.Item("Numero") = Nodo_selezionato
            ISERT_ROW_nodo.Item("Descrizione") = "Nodo - " & Format(Nodo_selezionato, "")
            ISERT_ROW_nodo.Item("Tipo_Nodo") = Tipo
            ISERT_ROW_nodo.Item("Sedi") = Sede
            ISERT_ROW_nodo.Item("A_In1") = False
            ISERT_ROW_nodo.Item("A_In2") = False
            ISERT_ROW_nodo.Item("A_In3") = False
            ISERT_ROW_nodo.Item("A_In4") = False
            ISERT_ROW_nodo.Item("Allarme_1") = "Allarme 1"
            ISERT_ROW_nodo.Item("Allarme_2") = "Allarme 2"
            ISERT_ROW_nodo.Item("Allarme_3") = "Allarme 3"
            ISERT_ROW_nodo.Item("Allarme_4") = "Allarme 4"
            ISERT_ROW_nodo.Item("Out_1") = "Out 1"
            ISERT_ROW_nodo.Item("Out_2") = "Out 2"
            DatiDataSet.Nodo.Rows.Add(ISERT_ROW_nodo)
            Me.Validate()
            ' Update writes the new row and Fill reloads the table, so RestituisceID_NODO can then
            ' find the database ID for this number.
            NodoTableAdapter.Update(DatiDataSet.Nodo)
            NodoTableAdapter.Fill(DatiDataSet.Nodo)
            ID_NODO = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)

            ' Four alarm peripherals, each with Numero 0, spaced 25 pixels apart at x 88, 113, 138
            ' and 163, y 2.
            ISERT_ROW_Peri = DatiDataSet.Periferiche.NewRow
            ISERT_ROW_Peri.Item("Tipo") = "AL1NODO"
            ISERT_ROW_Peri.Item("Numero") = 0
            ISERT_ROW_Peri.Item("Classe") = "Allarme"
            ISERT_ROW_Peri.Item("Descrizione") = "Allarme 1"
            ISERT_ROW_Peri.Item("Nodo") = ID_NODO
            ISERT_ROW_Peri.Item("Posizione_X") = 88
            ISERT_ROW_Peri.Item("Posizione_y") = 2
            DatiDataSet.Periferiche.Rows.Add(ISERT_ROW_Peri)

            ISERT_ROW_Peri = DatiDataSet.Periferiche.NewRow
            ISERT_ROW_Peri.Item("Tipo") = "AL2NODO"
            ISERT_ROW_Peri.Item("Numero") = 0
            ISERT_ROW_Peri.Item("Classe") = "Allarme"
            ISERT_ROW_Peri.Item("Descrizione") = "Allarme 2"
            ISERT_ROW_Peri.Item("Nodo") = ID_NODO
            ISERT_ROW_Peri.Item("Posizione_X") = 113
            ISERT_ROW_Peri.Item("Posizione_y") = 2
            DatiDataSet.Periferiche.Rows.Add(ISERT_ROW_Peri)

            ISERT_ROW_Peri = DatiDataSet.Periferiche.NewRow
            ISERT_ROW_Peri.Item("Tipo") = "AL3NODO"
            ISERT_ROW_Peri.Item("Numero") = 0
            ISERT_ROW_Peri.Item("Classe") = "Allarme"
            ISERT_ROW_Peri.Item("Descrizione") = "Allarme 3"
            ISERT_ROW_Peri.Item("Nodo") = ID_NODO
            ISERT_ROW_Peri.Item("Posizione_X") = 138
            ISERT_ROW_Peri.Item("Posizione_y") = 2
            DatiDataSet.Periferiche.Rows.Add(ISERT_ROW_Peri)

            ISERT_ROW_Peri = DatiDataSet.Periferiche.NewRow
            ISERT_ROW_Peri.Item("Tipo") = "AL4NODO"
            ISERT_ROW_Peri.Item("Numero") = 0
            ISERT_ROW_Peri.Item("Classe") = "Allarme"
            ISERT_ROW_Peri.Item("Descrizione") = "Allarme 4"
            ISERT_ROW_Peri.Item("Nodo") = ID_NODO
            ISERT_ROW_Peri.Item("Posizione_X") = 163
            ISERT_ROW_Peri.Item("Posizione_y") = 2
            DatiDataSet.Periferiche.Rows.Add(ISERT_ROW_Peri)

            ' Two output peripherals of class Contattore, numbered 251 and 252.
            ISERT_ROW_Peri = DatiDataSet.Periferiche.NewRow
            ISERT_ROW_Peri.Item("Tipo") = "REL1NODO"
            ISERT_ROW_Peri.Item("Numero") = 251
            ISERT_ROW_Peri.Item("Classe") = "Contattore"
            ISERT_ROW_Peri.Item("Descrizione") = "Out 1"
            ISERT_ROW_Peri.Item("Nodo") = ID_NODO
            ISERT_ROW_Peri.Item("Posizione_X") = S_x
            ISERT_ROW_Peri.Item("Posizione_y") = S_y
            DatiDataSet.Periferiche.Rows.Add(ISERT_ROW_Peri)
            S_x = S_x + 98

            ISERT_ROW_Peri = DatiDataSet.Periferiche.NewRow
            ISERT_ROW_Peri.Item("Tipo") = "REL2NODO"
            ISERT_ROW_Peri.Item("Numero") = 252
            ISERT_ROW_Peri.Item("Classe") = "Contattore"
            ISERT_ROW_Peri.Item("Descrizione") = "Out 2"
            ISERT_ROW_Peri.Item("Nodo") = ID_NODO
            ISERT_ROW_Peri.Item("Posizione_X") = S_x
            ISERT_ROW_Peri.Item("Posizione_y") = S_y
            DatiDataSet.Periferiche.Rows.Add(ISERT_ROW_Peri)

            Me.Validate()
            PerifericheTableAdapter.Update(DatiDataSet.Periferiche)
            PerifericheTableAdapter.Fill(DatiDataSet.Periferiche)

            ' Reload so that tabella_nodi includes the new node; Nodi_allarm and
            ' visualizza_allarmi read node n from row n - 1.
            tabella_nodi = NodoTableAdapter.GetData


            ' Grid of 21 nodes per row. A remainder of 0 means the last column of the previous
            ' row: node 21 gives row 0, column 21, and node 22 gives row 1, column 1.
            S_riga = Nodo_selezionato \ 21
            S_indice = Nodo_selezionato - (21 * S_riga)
            If S_indice = 0 Then
                S_riga = S_riga - 1
                S_indice = Nodo_selezionato - (21 * S_riga)
            End If
            ' Columns are 63 pixels apart (column 1 at x 23, column 2 at x 86). Rows are 65 pixels
            ' apart (row 0 at y 40, row 1 at y 105).
            S_x = (23 * S_indice) + (40 * (S_indice - 1))
            S_y = (10 + (35 * S_riga) + (30 * (S_riga + 1)))

            'modifica pannello
            pannel(Nodo_selezionato) = New Button
            With pannel(Nodo_selezionato)
                ' Nodi_allarm finds the button by this exact name, "Pictur_nodo" followed by the
                ' node number.
                .Name = "Pictur_nodo" & Format(Nodo_selezionato, "")
                .Size = New Size(40, 40)
                .Location = New Point(S_x, S_y)
                .BackgroundImageLayout = ImageLayout.Stretch
                .BackColor = Color.Transparent
                ' Only the types Utente and Tecnico get an image, loaded from the current working
                ' directory.
                If Tipo = "Utente" Then .BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/Nodo_grigio.jpg")
                If Tipo = "Tecnico" Then .BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/Tecnico_grigio.jpg")
            End With
            AddHandler pannel(Nodo_selezionato).Click, AddressOf Pictur_nodo_Click 'gestisce il click dei pulsanti
            Me.Controls.Add(pannel(Nodo_selezionato))

            etichetta(Nodo_selezionato) = New Label
            With etichetta(Nodo_selezionato)
                .Name = "Etichetta_nodo" & Format(Nodo_selezionato, "")
                .Size = New Size(70, 20)
                .TextAlign = ContentAlignment.BottomCenter
                .Font = New Font("Century Gothic", 7, FontStyle.Regular)
                .ForeColor = Color.DarkSlateBlue
                .Text = "Nodo " & Format(Nodo_selezionato, "")
                .BackColor = Color.Transparent
                ' Centres the 70-pixel label under the 40-pixel button: the label sits 15 pixels
                ' left of it and 40 pixels lower.
                .Location = New Point(S_x - ((etichetta(Nodo_selezionato).Width - pannel(Nodo_selezionato).Width) / 2), S_y + 40)
            End With
            Me.Controls.Add(etichetta(Nodo_selezionato))

            '  ripulisce precedenti nodi
            RemoveHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
            ' The handler is detached first so that clearing and refilling the combo does not fire
            ' SelectedIndexChanged. The list is refilled with the nodes of Master_sede.
            Nodo_edit1.Text = ""
            Nodo_edit1.Items.Clear()
            Nodo_edit1.LoadingType = MTGCComboBox.CaricamentoCombo.DataTable
            Nodo_edit1.SourceDataString = {"Numero", "Descrizione", "Tipo_Nodo", "ID_Nodo"}
            Nodo_edit1.SourceDataTable = NodoTableAdapter.Nodi_appartine_sede_GetDataBy(Master_sede)
            Nodo_edit1.SelectedIndex = -1
            AddHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged

            Panel_comandi.Visible = False
            LineaOR.Visible = False
            LineaVER.Visible = False
            ' Flags unsaved changes, so Esci_Click will offer to save.
            modifica_database = True

        End If

        Exit Sub
Errore:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Shows the text with an error or info icon. When timer is True, Timer_messaggio hides it on
    ''' its next tick; when False, the timer is stopped and the message stays shown.
    ''' </summary>
    Public Sub MessaggioComunicazione(ByVal Testo As String, ByVal Errore As Boolean, ByVal timer As Boolean)
        On Error GoTo Errore
        If Errore Then
            Immag_messaggio.Image = My.Resources._Error
        Else
            Immag_messaggio.Image = My.Resources.Messaggio
        End If
        Messaggio.Text = Testo
        Immag_messaggio.Visible = True
        Messaggio.Visible = True
        Timer_messaggio.Enabled = timer

Exit Sub
Errore:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Redraws the buttons for node numbers nodo_inizio to nodo_fine inclusive, using each node's
    ''' last status byte in Stato_Nodi.
    ''' </summary>
    Private Sub Nodi_allarm(ByVal nodo_inizio As Integer, ByVal nodo_fine As Integer)
        On Error GoTo Errore
        Dim Y As Integer
        Dim val2 As Integer
        Dim Allarme_1 As Boolean
        Dim Allarme_2 As Boolean
        Dim Allarme_3 As Boolean
        Dim Allarme_4 As Boolean
        Dim Allarme_5 As Boolean
        Dim Allarme_6 As Boolean
        Dim in_Serv As Boolean
        Dim val1 As Integer


        For i = nodo_inizio To nodo_fine
            ' When the ID lookup returns Nothing, the node is reported as not in the project and
            ' no button is touched.
            If IsNothing(NodoTableAdapter.RestituisceID_NODO(i)) = False Then 'controllo prendo id =0 se non esite

                Allarme_1 = False
                Allarme_2 = False
                Allarme_3 = False
                Allarme_4 = False
                Allarme_5 = False
                Allarme_6 = False
                in_Serv = False

                'gestire le entrate
                val1 = Stato_Nodi(i)
                'traduzione del valore in binario
                For Y = 0 To 5
                    ' Bit Y of the status goes to Allarme_(Y+1). After six halvings val1 holds
                    ' status >> 6: for 197 (11000101b) this gives Allarme_1 and Allarme_3, and
                    ' val1 = 3.
                    If val1 Mod 2 = 0 Then
                        val2 = 0
                    Else
                        val2 = 1
                    End If
                    val1 = Int(val1 / 2)
                    Select Case Y
                        Case 0
                            If val2 = 1 Then Allarme_1 = True
                        Case 1
                            If val2 = 1 Then Allarme_2 = True
                        Case 2
                            If val2 = 1 Then Allarme_3 = True
                        Case 3
                            If val2 = 1 Then Allarme_4 = True
                        Case 4
                            If val2 = 1 Then Allarme_5 = True
                        Case 5
                            If val2 = 1 Then Allarme_6 = True
                    End Select
                Next

                ' The node counts as in service unless the top bits equal 3.
                If val1 <> 3 Then in_Serv = True

                'gestione del colore non previsto sono on line ma non ricevo niente 

                If IsDBNull(tabella_nodi.Rows(i - 1).Item("Tipo_Nodo")) = True OrElse tabella_nodi.Rows(i - 1).Item("Tipo_Nodo") = "Non in Uso" Or stati_off_line = True Then
                    Me.Controls.Item("Pictur_nodo" & Format(i, "")).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/Nodo_grigio.jpg")
                    Me.Controls.Item("Pictur_nodo" & Format(i, "")).Enabled = True

                Else
                    ' Elabora_Simboli gets the type, the service flag and Allarme_3 to Allarme_6
                    ' only, and returns a path that is added to the working directory.
                    Me.Controls.Item("Pictur_nodo" & Format(i, "")).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & Elabora_Simboli(tabella_nodi.Rows(i - 1).Item("Tipo_Nodo"), in_Serv, Allarme_3, Allarme_4, Allarme_5, Allarme_6))
                    Me.Controls.Item("Pictur_nodo" & Format(i, "")).Enabled = True
                End If
                'ELENCO A IN 
                If in_Serv = False Then
                    ' A node out of service is disabled whichever icon it was given.
                    Me.Controls.Item("Pictur_nodo" & Format(i, "")).Enabled = False
                End If
            Else
                MessaggioComunicazione("Nodo " & Format(i, "") & "  Non presente nel Progetto !!", True, True) 'errore nodo non presente progetto
            End If

        Next
Exit Sub
Errore:
        MsgBox(Err.Description)
    End Sub
    Private Sub Timer_RS_232_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_RS_232.Tick
        Dim elenco_allarmi As Int32
        Dim ingressi_nodo As Byte
        Dim mask_input_nodi As Byte
        Dim i As Int32

        Try
            time_out_rs232 = False
            ' Reads exactly 12 bytes per frame. Each ReadByte waits for a byte until the port's
            ' read timeout raises TimeoutException, which ends the tick through the empty Catch.
            ' A frame starts only at an &HFA byte, so bytes before it are dropped and a lost byte
            ' does not shift every later frame.
            Do Until time_out_rs232 = True
                value_rs232 = porta_rs232.ReadByte() 'value_rs232 è di tipo integer di appoggio
                Var_instring(n_read_com) = value_rs232
                ' Until &HFA arrives the counter stays 0, so each byte before it overwrites slot
                ' 0.
                If n_read_com > 0 Or value_rs232 = &HFA Then n_read_com = n_read_com + 1
                If n_read_com >= 12 Then time_out_rs232 = True

            Loop
            ' When a TimeoutException ends the tick, control skips this reset, so a partly read
            ' frame keeps its count and the next tick continues filling it.
            n_read_com = 0
            ' Frame layout used here: byte 0 is &HFA, byte 1 is &HC, byte 2 is the status, byte 3
            ' is the node number, and byte 10 is the input mask.
            If Var_instring(0) = &HFA And Var_instring(1) = &HC AndAlso Nodo_in_intervallo(Var_instring(3)) Then

                'verifica i mesaggi
                Stato_Nodi(Var_instring(3)) = Var_instring(2)
                ' The stored status is the one Nodi_allarm decodes, so it has to be written first.
                Nodi_allarm(Var_instring(3), Var_instring(3))


                '********** allarmi **************
                'CCCCCC X N INGRESSI 0 NON IN ALLARME 1 ALLARME
                mask_input_nodi = Var_instring(10) 'definisce la lunghezza della maschera degli ingressi tra nodi composti da 2 o 4 o 6 ingressi
                ' Bits 2..5 of the status become input bits 0..3, and the mask keeps only the
                ' inputs the node has. Example: status &H14 gives 5, and with mask &H0F inputs 0
                ' and 2 go into alarm.
                ingressi_nodo = Var_instring(2) >> 2
                mask_input_nodi = (ingressi_nodo) And mask_input_nodi
                If mask_input_nodi <> 0 Then 'contiene la giusta maschera in uso
                    ' Inputs are handled from bit 0 upward. The node's bitmap bit is cleared only
                    ' when all four entries are 0; entries not yet reached still hold last frame's
                    ' values.
                    For i = 0 To 3
                        If mask_input_nodi Mod 2 <> 0 Then
                            Allarme_Nodi(Var_instring(3), i) = 1
                            allerta_nodo()
                            'scrive negli array globali i singoli allarmi
                        Else
                            Allarme_Nodi(Var_instring(3), i) = 0

                            'controllo nodo senza allarmi
                            If Allarme_Nodi(Var_instring(3), 0) = 0 And Allarme_Nodi(Var_instring(3), 1) = 0 And _
                                    Allarme_Nodi(Var_instring(3), 2) = 0 And Allarme_Nodi(Var_instring(3), 3) = 0 Then reset_allerta_nodo()
                        End If
                        mask_input_nodi = mask_input_nodi \ 2
                    Next
                Else ' resetta gli input nodo 
                    ' No masked input is active, so all four inputs and the node's bitmap bit are
                    ' cleared.
                    Allarme_Nodi(Var_instring(3), 0) = 0
                    Allarme_Nodi(Var_instring(3), 1) = 0
                    Allarme_Nodi(Var_instring(3), 2) = 0
                    Allarme_Nodi(Var_instring(3), 3) = 0
                    reset_allerta_nodo()
                End If


                ' When any alarm is active, the first one is shown. With none, the panel goes back
                ' to Gainsboro and the room panel is hidden.
                elenco_allarmi = numero_allarmi()
                If elenco_allarmi > 0 Then
                    visualizza_allarmi(1)
                    If elenco_allarmi > 1 Then
                        Panel_Allarm_room.Visible = True
                    End If
                Else
                    Panel_allarmi.BackColor = Color.Gainsboro
                    Panel_Allarm_room.Visible = False
                End If
            End If

        Catch ex As TimeoutException
        End Try

    End Sub
    ''' <summary>
    ''' Allows only node numbers that index Stato_Nodi, the first dimension of Allarme_Nodi, and a
    ''' Nodi_allarmati byte (node &gt;&gt; 3); the tick checks this before writing to those arrays.
    ''' </summary>
    Private Function Nodo_in_intervallo(ByVal nodo As Integer) As Boolean
        Return nodo >= 0 AndAlso nodo <= Stato_Nodi.GetUpperBound(0) AndAlso _
            nodo <= Allarme_Nodi.GetUpperBound(0) AndAlso (nodo >> 3) <= Nodi_allarmati.GetUpperBound(0)
    End Function
    ''' <summary>
    ''' Clears the node's bit, counted from the top of the byte: byte = node &gt;&gt; 3, bit = node
    ''' And 7, and the mask is &amp;H80 shifted right by bit. Node 10 gives byte 1, mask &amp;H20.
    ''' </summary>
    Private Sub reset_allerta_nodo()
        On Error GoTo Errore
        Dim word_alz As Integer
        Dim bit_alz As Integer
        Dim i As Byte
        Dim mask As Byte
        'modifica variabili di allarme in elenco in ambito di allarmi
        word_alz = Var_instring(3) >> 3
        bit_alz = Var_instring(3) And &H7


        mask = &H80
        For i = 0 To bit_alz
            If i = 0 Then Else mask = mask >> 1
        Next
        Nodi_allarmati(word_alz) = Nodi_allarmati(word_alz) And (Not mask)

Exit Sub
Errore:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Sets the node's bit using the same byte and bit mapping as reset_allerta_nodo, which
    ''' numero_allarmi and visualizza_allarmi read back with &amp;H80 halved.
    ''' </summary>
    Private Sub allerta_nodo()
        On Error GoTo Errore
        Dim word_alz As Integer
        Dim bit_alz As Integer
        Dim i As Byte
        Dim mask As Byte
        'modifica variabili di allarme in elenco in ambito di allarmi
        word_alz = Var_instring(3) >> 3
        bit_alz = Var_instring(3) And &H7


        mask = &H80
        For i = 0 To bit_alz
            If i = 0 Then Else mask = mask >> 1
        Next
        Nodi_allarmati(word_alz) = Nodi_allarmati(word_alz) Or mask

Exit Sub
Errore:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Scans 32 bytes (nodes 0..255). Each set bit maps back to node jx*8 + bit and adds that
    ''' node's non-zero input entries; node 10 with inputs 0 and 3 active counts 2.
    ''' </summary>
    Function numero_allarmi() As Int32  'restituisce il numero degli allarmi
        Dim byte_alz As Byte
        Dim mask_alz As Byte
        Dim num_alz As Int32
        Dim nodo_alz As Int32
        Dim jx As Int32
        Dim alarm_num_nodo As Int32

        num_alz = 0
        For jx = 0 To 31
            byte_alz = Nodi_allarmati(jx)
            If byte_alz <> 0 Then
                mask_alz = &H80
                For nodo_alz = 0 To 7
                    If byte_alz And mask_alz Then
                        alarm_num_nodo = jx * 8 + nodo_alz
                        If Allarme_Nodi(alarm_num_nodo, 0) <> 0 Then num_alz = num_alz + 1
                        If Allarme_Nodi(alarm_num_nodo, 1) <> 0 Then num_alz = num_alz + 1
                        If Allarme_Nodi(alarm_num_nodo, 2) <> 0 Then num_alz = num_alz + 1
                        If Allarme_Nodi(alarm_num_nodo, 3) <> 0 Then num_alz = num_alz + 1
                    End If
                    mask_alz = mask_alz \ 2
                Next
            End If
        Next

        Return num_alz
    End Function

    ''' <summary>
    ''' Walks alarms in the same order as numero_allarmi (ascending node, then input 0..3) and shows
    ''' the n_allarme-th one. Each active input passed on the way sets the panel colour for its
    ''' input (Green, Blue, Gold, Red), so the colour on exit is that of the alarm shown.
    ''' </summary>
    Private Sub visualizza_allarmi(ByVal n_allarme As Integer)
        On Error GoTo Errore
        Dim num_alarm As Integer
        Dim byte_alz, bit_alz, mask_alz As Byte
        Dim alarm_num_nodo As Int32

        Panel_Allarm_room.Visible = True
        'tutto a 0
        num_alarm = 0
        For byte_alz = 0 To 31
            bit_alz = Nodi_allarmati(byte_alz)
            If bit_alz <> 0 Then
                mask_alz = &H80
                For nodo_alz = 0 To 7
                    If bit_alz And mask_alz Then
                        alarm_num_nodo = byte_alz * 8 + nodo_alz
                        If Allarme_Nodi(alarm_num_nodo, 0) <> 0 Then
                            Panel_allarmi.BackColor = Color.Green
                            Panel_Allarm_room.BackColor = Color.Green

                            num_alarm = num_alarm + 1
                            If num_alarm = n_allarme Then
                                ' A null or empty label for the input falls back to "Allarme
                                ' generico CH-k".
                                Testo_allarme_nodo.Text = tabella_nodi.Rows(alarm_num_nodo - 1).Item("Descrizione").ToString
                                If IsDBNull(tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_1")) = True Or tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_1").ToString = "" Then
                                    Testo_allarme_tipo.Text = "Allarme generico CH-1"
                                Else
                                    Testo_allarme_tipo.Text = tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_1").ToString
                                End If
                                Exit Sub
                            End If
                        End If

                        If Allarme_Nodi(alarm_num_nodo, 1) <> 0 Then
                            Panel_allarmi.BackColor = Color.Blue
                            Panel_Allarm_room.BackColor = Color.Blue


                            num_alarm = num_alarm + 1
                            If num_alarm = n_allarme Then
                                Testo_allarme_nodo.Text = tabella_nodi.Rows(alarm_num_nodo - 1).Item("Descrizione").ToString
                                If IsDBNull(tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_2")) = True Or tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_2").ToString = "" Then
                                    Testo_allarme_tipo.Text = "Allarme generico CH-2"
                                Else
                                    Testo_allarme_tipo.Text = tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_2").ToString
                                End If
                                Exit Sub
                            End If
                        End If

                        If Allarme_Nodi(alarm_num_nodo, 2) <> 0 Then
                            Panel_allarmi.BackColor = Color.Gold
                            Panel_Allarm_room.BackColor = Color.Gold

                            num_alarm = num_alarm + 1
                            If num_alarm = n_allarme Then
                                Testo_allarme_nodo.Text = tabella_nodi.Rows(alarm_num_nodo - 1).Item("Descrizione").ToString
                                If IsDBNull(tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_3")) = True Or tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_3").ToString = "" Then
                                    Testo_allarme_tipo.Text = "Allarme generico CH-3"
                                Else
                                    Testo_allarme_tipo.Text = tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_3").ToString
                                End If
                                Exit Sub
                            End If
                        End If

                        If Allarme_Nodi(alarm_num_nodo, 3) <> 0 Then
                            Panel_allarmi.BackColor = Color.Red
                            Panel_Allarm_room.BackColor = Color.Red

                            num_alarm = num_alarm + 1
                            If num_alarm = n_allarme Then
                                Testo_allarme_nodo.Text = tabella_nodi.Rows(alarm_num_nodo - 1).Item("Descrizione").ToString
                                If IsDBNull(tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_4")) = True Or tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_4").ToString = "" Then
                                    Testo_allarme_tipo.Text = "Allarme generico CH-4"
                                Else
                                    Testo_allarme_tipo.Text = tabella_nodi.Rows(alarm_num_nodo - 1).Item("Allarme_4").ToString
                                End If
                                Exit Sub
                            End If
                        End If


                    End If
                    mask_alz = mask_alz \ 2
                Next
            End If
        Next
' When n_allarme is greater than the count, the texts stay unchanged and the colour is that of the
' last alarm found.
Exit Sub
Errore:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Hides the message and stops the timer, so each message disappears after a single interval.
    ''' </summary>
    Private Sub Timer_messaggio_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_messaggio.Tick
        On Error GoTo Errore
        Immag_messaggio.Visible = False
        Messaggio.Visible = False
        Timer_messaggio.Enabled = False
Exit Sub
Errore:
        MsgBox(Err.Description)
    End Sub

    Private Sub Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esci.Click
        On Error GoTo fine
        Dim S_messaggio As String
        Dim style As Integer
        Dim response As Integer


        ' The warning text depends on Bloccoclik_nodi. Both questions use vbDefaultButton2, so No
        ' is preselected.
        If Bloccoclik_nodi = False Then
            S_messaggio = "Vuoi Chiusere l'Applicazione?"
        Else
            S_messaggio = "Dati Modificati mai aggiornati !! Vuoi uscire ?"
        End If
        style = vbYesNo + vbQuestion + vbDefaultButton2
        response = MsgBox(S_messaggio, style, "Decidi")
        If response = vbNo Then
            Exit Sub
        End If
        If response = vbYes Then
            ' Once exit is confirmed, the serial port is closed and the gsm.wav message file is
            ' deleted before any save question.
            ProceduraChiudiSeriale()

            If File.Exists("C:/SwCyvirix/Domotecnico/Messaggi/gsm.wav") = True Then
                File.Delete("C:/SwCyvirix/Domotecnico/Messaggi/gsm.wav")
            End If


            If modifica_database = True Then
                S_messaggio = "Vuoi salvare ? "
                style = vbYesNo + vbQuestion + vbDefaultButton2
                response = MsgBox(S_messaggio, style, "Decidi")
                If response = vbNo Then
                    CHIUDI()

                ElseIf response = vbYes Then
                    ' Choosing to save centres Panel_Progetto on the form and leaves the form
                    ' open.
                    Panel_Progetto.Location = New System.Drawing.Point((Me.Width - Panel_Progetto.Width) / 2, (Me.Height - Panel_Progetto.Height) / 2)
                    Panel_Progetto.Visible = True
                End If
            Else
                CHIUDI()
            End If
        End If

Exit Sub
fine:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Disposing the form closes it.
    ''' </summary>
    Private Sub CHIUDI()
        Me.Dispose()
    End Sub


End Class
