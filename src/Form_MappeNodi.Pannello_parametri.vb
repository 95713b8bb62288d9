' Runs the node-settings panel of the map form. It fills the receive and transmit node combos from
' the site's node table and swaps between two settings tabs depending on the selected node. Any
' edit to an alarm toggle, text field or combo shows Button_salva_set and hides Invia_Dati. It
' also builds short serial frames for a node: node number, a byte equal to the frame length, a
' fixed byte, data, then an XOR of all earlier bytes, written to porta_rs232 after its input
' buffer is cleared. The two write routines ask for confirmation, open the port if needed, check
' the node with presenza_rs232_nodo and close the port on every exit, errors included.
Imports WelneRen.Modulo
Imports System.IO


Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the tabs and both node combos, then shows Panel_Parametri centred on the form;
    ''' Button_Parametri_Click calls it. Errors are shown in a message box and not passed to the
    ''' caller.
    ''' </summary>
    Private Sub Pannello_Parametri()
       On Error GoTo lblerr
        Dim RowPadre As DataRow
        Dim TabellaNodi_master As New DataTable
        Dim TabellaNodi_abilitati As New DataTable

        ' Node 250 gets TabPage6 at index 5 with web parameters loaded and loses TabPage2; every
        ' other node gets TabPage2 at index 1 and loses TabPage6. Removing a page that is absent
        ' has no effect, so calling again yields the same tabs. Insert(5, ...) needs at least five
        ' pages present, otherwise the error handler reports it and the combos are not refilled.
        If Nodo_selezionato = 250 Then
            Aggiorna_parametri_Web()
            If Not TabControl_SET.TabPages.Contains(TabPage6) Then
                TabControl_SET.TabPages.Insert(5, TabPage6)
                TabControl_SET.TabPages.Remove(TabPage2)
            Else
                TabControl_SET.TabPages.Remove(TabPage2)
            End If
        Else
            Pannello_tecnico_nodo()
            If Not TabControl_SET.TabPages.Contains(TabPage2) Then
                TabControl_SET.TabPages.Insert(1, TabPage2)
                TabControl_SET.TabPages.Remove(TabPage6)
            Else
                TabControl_SET.TabPages.Remove(TabPage6)
            End If
        End If

        ' Two separate queries on the same site give each combo its own table, so rows added to
        ' one list never appear in the other.
        TabellaNodi_master = NodoTableAdapter.Nodi_appartine_sede_GetDataBy(Master_sede)
        TabellaNodi_abilitati = NodoTableAdapter.Nodi_appartine_sede_GetDataBy(Master_sede)

        ' The selection handlers are detached while the combos are reloaded, so clearing items and
        ' resetting SelectedIndex do not run the selection logic; they are attached again after
        ' both combos are filled.
        RemoveHandler Nodi_Abilitati_rx.SelectedIndexChanged, AddressOf Nodi_Abilitati_rx_SelectedIndexChanged
        RemoveHandler Nodi_Abilitati_tx.SelectedIndexChanged, AddressOf Nodi_Abilitati_tx_SelectedIndexChanged


        ' Both branches add the same two leading rows. The added rows set only Descrizione, so
        ' their Numero stays null. A site with three nodes gives a receive list of Master,
        ' WebServer and then the three nodes, five entries.
        If TabellaNodi_master.Rows.Count > 0 Then
            RowPadre = TabellaNodi_master.NewRow
            RowPadre("Descrizione") = "Master"
            TabellaNodi_master.Rows.InsertAt(RowPadre, 0)
            RowPadre = TabellaNodi_master.NewRow
            RowPadre("Descrizione") = "WebServer"
            TabellaNodi_master.Rows.InsertAt(RowPadre, 1)
            Nodi_Abilitati_rx.Text = ""
            Nodi_Abilitati_rx.Items.Clear()
            Nodi_Abilitati_rx.LoadingType = MTGCComboBox.CaricamentoCombo.StringaSQL
            ' The combo shows the Descrizione and Numero columns and uses Descrizione as its
            ' value, so the added rows are told apart by their text.
            Nodi_Abilitati_rx.SourceDataString = New String(1) {"Descrizione", "Numero"}
            Nodi_Abilitati_rx.SourceDataTable = TabellaNodi_master
            Nodi_Abilitati_rx.ValueMember = "Descrizione"
            Nodi_Abilitati_rx.SelectedIndex = -1

        Else
            RowPadre = TabellaNodi_master.NewRow
            RowPadre("Descrizione") = "Master"
            TabellaNodi_master.Rows.InsertAt(RowPadre, 0)
            RowPadre = TabellaNodi_master.NewRow
            RowPadre("Descrizione") = "WebServer"
            TabellaNodi_master.Rows.InsertAt(RowPadre, 1)
            Nodi_Abilitati_rx.Text = ""
            Nodi_Abilitati_rx.Items.Clear()
            Nodi_Abilitati_rx.LoadingType = MTGCComboBox.CaricamentoCombo.StringaSQL
            Nodi_Abilitati_rx.SourceDataString = New String(1) {"Descrizione", "Numero"}
            Nodi_Abilitati_rx.SourceDataTable = TabellaNodi_master
            Nodi_Abilitati_rx.ValueMember = "Descrizione"
            Nodi_Abilitati_rx.SelectedIndex = -1
        End If


        ' The transmit list gets a third row, Tutti i Nodi, at index 2 only when the site has at
        ' least one node; with no nodes it holds just Master and WebServer.
        If TabellaNodi_abilitati.Rows.Count > 0 Then
            RowPadre = TabellaNodi_abilitati.NewRow
            RowPadre("Descrizione") = "Master"
            TabellaNodi_abilitati.Rows.InsertAt(RowPadre, 0)
            RowPadre = TabellaNodi_abilitati.NewRow
            RowPadre("Descrizione") = "WebServer"
            TabellaNodi_abilitati.Rows.InsertAt(RowPadre, 1)
            RowPadre = TabellaNodi_abilitati.NewRow
            RowPadre("Descrizione") = "Tutti i Nodi"
            TabellaNodi_abilitati.Rows.InsertAt(RowPadre, 2)
            Nodi_Abilitati_tx.Text = ""
            Nodi_Abilitati_tx.Items.Clear()
            Nodi_Abilitati_tx.LoadingType = MTGCComboBox.CaricamentoCombo.StringaSQL
            Nodi_Abilitati_tx.SourceDataString = New String(1) {"Descrizione", "Numero"}
            Nodi_Abilitati_tx.SourceDataTable = TabellaNodi_abilitati
            Nodi_Abilitati_tx.ValueMember = "Descrizione"
            Nodi_Abilitati_tx.SelectedIndex = -1
        Else
            RowPadre = TabellaNodi_abilitati.NewRow
            RowPadre("Descrizione") = "Master"
            TabellaNodi_abilitati.Rows.InsertAt(RowPadre, 0)
            RowPadre = TabellaNodi_abilitati.NewRow
            RowPadre("Descrizione") = "WebServer"
            TabellaNodi_abilitati.Rows.InsertAt(RowPadre, 1)
            Nodi_Abilitati_tx.Text = ""
            Nodi_Abilitati_tx.Items.Clear()
            Nodi_Abilitati_tx.LoadingType = MTGCComboBox.CaricamentoCombo.StringaSQL
            Nodi_Abilitati_tx.SourceDataString = New String(1) {"Descrizione", "Numero"}
            Nodi_Abilitati_tx.SourceDataTable = TabellaNodi_abilitati
            Nodi_Abilitati_tx.ValueMember = "Descrizione"
            Nodi_Abilitati_tx.SelectedIndex = -1
        End If

        AddHandler Nodi_Abilitati_rx.SelectedIndexChanged, AddressOf Nodi_Abilitati_rx_SelectedIndexChanged
        AddHandler Nodi_Abilitati_tx.SelectedIndexChanged, AddressOf Nodi_Abilitati_tx_SelectedIndexChanged

        ' Centring uses the form's outer size, so borders and title bar count. A 1000 by 700 form
        ' and a 600 by 400 panel give (1000-600)/2 = 200 and (700-400)/2 = 150. The division gives
        ' a Double that is rounded when stored in an Integer.
        Dim x As Integer = (Me.Size.Width - Panel_Parametri.Size.Width) / 2
        Dim y As Integer = (Me.Size.Height - Panel_Parametri.Size.Height) / 2
        Panel_Parametri.Location = New System.Drawing.Point(x, y)

        ' Showing the panel hides both guide lines and the command panel.
        Panel_Parametri.Visible = True
        LineaOR.Visible = False
        LineaVER.Visible = False
        Panel_comandi.Visible = False


lbldouble:
        Exit Sub
' Any error above shows its description and resumes at the exit label.
lblerr:
        MsgBox(Err.Description)
        Resume lbldouble
    End Sub

    Private Sub Button_Clona_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Button_Clona.Click
        Elimina_Clona_Nodo("Clona")
    End Sub

    Private Sub Button_Elimina_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Button_Elimina.Click
        ' Node 250 passes the tag Disabilita-Sede instead of Elimina; Elimina_Clona_Nodo decides
        ' what each tag does.
        If Nodo_selezionato = 250 Then
            Elimina_Clona_Nodo("Disabilita-Sede")
        Else
            Elimina_Clona_Nodo("Elimina")
        End If
    End Sub

    ''' <summary>
    ''' The second column of the chosen item is handed to Clona_Nodo.
    ''' </summary>
    Private Sub Nodi_abilitati_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Nodi_abilitati.SelectedIndexChanged
        'Cambio Nodo
        Clona_Nodo(Nodi_abilitati.SelectedItem.Col2)

    End Sub
 
    Private Sub Button_test_nodi_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Button_test_nodi.Click
        ' The button caption holds the test state. With Test ON showing, a test on Master is
        ' started through Verifica_Connessione. Otherwise the caption is reset, Button_Parametri
        ' is enabled again and the port is closed through ProceduraChiudiSeriale.
        If Button_test_nodi.Text = "Test ON" Then
            Verifica_Connessione("Master", "NOCONN", 500)
        Else
            Button_test_nodi.Text = "Test ON"
            Button_Parametri.Enabled = True
            ProceduraChiudiSeriale()
        End If

    End Sub

    Private Sub Button_Parametri_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Button_Parametri.Click
        Pannello_Parametri()
    End Sub

    ''' <summary>
    ''' Each alarm button flips its Allarme flag and loads the matching image from Resources under
    ''' the process working directory, so the images are found only when that directory holds them.
    ''' Like every change handler below, it shows the save button and hides the send button.
    ''' </summary>
    Private Sub All_Button1_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles All_Button1.Click
        If Allarme1 = False Then
            Allarme1 = True
            All_Button1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
        Else
            Allarme1 = False
            All_Button1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
        End If
        Button_salva_set.Visible = True
        Invia_Dati.Visible = False
    End Sub
    Private Sub All_Button2_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles All_Button2.Click
        If Allarme2 = False Then
            Allarme2 = True
            All_Button2.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
        Else
            Allarme2 = False
            All_Button2.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
        End If
        Button_salva_set.Visible = True
        Invia_Dati.Visible = False
    End Sub
    Private Sub All_Button3_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles All_Button3.Click
        If Allarme3 = False Then
            Allarme3 = True
            All_Button3.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
        Else
            Allarme3 = False
            All_Button3.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
        End If
        Button_salva_set.Visible = True
        Invia_Dati.Visible = False
    End Sub
    Private Sub All_Button4_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles All_Button4.Click
        If Allarme4 = False Then
            Allarme4 = True
            All_Button4.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
        Else
            Allarme4 = False
            All_Button4.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
        End If
        Button_salva_set.Visible = True
        Invia_Dati.Visible = False
    End Sub

    ''' <summary>
    ''' IsHandleCreated skips text set before the control has a window handle, such as while the
    ''' form is being built, so loading values does not show the save button.
    ''' </summary>
    Private Sub All_Text1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles All_Text1.TextChanged
        If All_Text1.IsHandleCreated Then
            Button_salva_set.Visible = True
            Invia_Dati.Visible = False
        End If
    End Sub
    Private Sub All_Text2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles All_Text2.TextChanged
        If All_Text2.IsHandleCreated Then
            Button_salva_set.Visible = True
            Invia_Dati.Visible = False
        End If
    End Sub
    Private Sub All_Text3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles All_Text3.TextChanged
        If All_Text3.IsHandleCreated Then
            Button_salva_set.Visible = True
            Invia_Dati.Visible = False
        End If
    End Sub
    Private Sub All_Text4_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles All_Text4.TextChanged
        If All_Text4.IsHandleCreated Then
            Button_salva_set.Visible = True
            Invia_Dati.Visible = False
        End If
    End Sub

    Private Sub Usc_Text1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Usc_Text1.TextChanged
        If Usc_Text1.IsHandleCreated Then
            Button_salva_set.Visible = True
            Invia_Dati.Visible = False
        End If
    End Sub
    Private Sub Usc_Text2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Usc_Text2.TextChanged
        If Usc_Text2.IsHandleCreated Then
            Button_salva_set.Visible = True
            Invia_Dati.Visible = False
        End If
    End Sub

    Private Sub Nodo_etichetta_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Nodo_etichetta.TextChanged
        If All_Text1.IsHandleCreated Then
            Button_salva_set.Visible = True
            Invia_Dati.Visible = False
        End If
    End Sub


    Private Sub Classe_Nodo_Tipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Classe_Nodo_Tipo.SelectedIndexChanged
        If Classe_Nodo_Tipo.IsHandleCreated Then
            Button_salva_set.Visible = True
            Invia_Dati.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The handler detaches itself while it runs, so a selection change raised during its work
    ''' cannot re-enter it. An item whose Col2 is Non Use hides the save button and shows a warning.
    ''' Otherwise Col1 and Col3 fill the two site text boxes.
    ''' </summary>
    Private Sub Scegli_sedi_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Scegli_sedi.SelectedIndexChanged
        RemoveHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
        If Scegli_sedi.SelectedItem.Col2 = "Non Use" Then
            Button_salva_set.Visible = False
            MessaggioComunicazione("Indirizzo Sede non Abilitato !!", True, True)
        Else
            TextBox_sedi.Text = Scegli_sedi.SelectedItem.Col1
            TextBox_Id_sedi.Text = Scegli_sedi.SelectedItem.Col3
            Button_salva_set.Visible = True
            Invia_Dati.Visible = False
        End If
        AddHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
    End Sub

    Private Sub Button_scrivi_cardservice_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Button_scrivi_cardservice.Click
        On Error GoTo lblerr

        ' Only checks that something was typed; the rest is handed to Verifica_Connessione with
        ' the tag N/Nodo-Scrivi-CARDSER.
        If Len(Seriale_card.Text) > 0 Then
            Verifica_Connessione("Nodo", "N/Nodo-Scrivi-CARDSER", 0)

        Else
            MessaggioComunicazione("Nessun Numero inserito !!", True, True)
        End If


lbldouble:
        Exit Sub
lblerr:
        MsgBox(Err.Description)
        Resume lbldouble

    End Sub

    ''' <summary>
    ''' Sends the number typed in Seriale_card to the selected node as a 9-byte frame, after a
    ''' Yes/No prompt whose default button is No.
    ''' </summary>
    Private Sub Scrivi_cardservice()
        On Error GoTo lblerr
        Dim tx_buffer(15) As Byte
        Dim checksum As Byte
        Dim I As Integer
        Const Messaggio = "Vuoi Inserire il Seriale Card-Service ?"
        Const TITOLO = "Decidi"
        Dim RISPOSTA, stile
        Dim indir_scrittura As Integer

        checksum = 0
        stile = vbYesNo + vbQuestion + vbDefaultButton2
        RISPOSTA = MsgBox(Messaggio, stile, TITOLO)
        If RISPOSTA = vbNo Then
            MessaggioComunicazione("Operazione Annullata !!!! ", False, True)

        Else
            MessaggioComunicazione("Trasferimento Dati al NODO in corso !", False, True)
            ' The port is opened only when closed, and lbldouble closes it on every path, even
            ' when it was already open on entry.
            If Not porta_rs232.IsOpen Then
                porta_rs232.Open()
            End If

            If Not presenza_rs232_nodo(Nodo_selezionato) Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo lbldouble
            End If
            ' The first two bytes of Var_instring must be the selected node number and 4,
            ' otherwise nothing is sent.
            If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
                MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                GoTo lbldouble
            End If

            ' The address is split high byte first: 768 \ 256 = 3 and 768 Mod 256 = 0. The serial
            ' is split the same way, so 1000 gives 3 and 232. A value above 65535 gives a high
            ' byte over 255, raises an overflow and ends in the error handler. Byte 1, 9, equals
            ' the count written below.
            indir_scrittura = 768
            tx_buffer(0) = CByte(Nodo_selezionato)
            tx_buffer(1) = 9
            tx_buffer(2) = 130
            tx_buffer(3) = 2
            tx_buffer(4) = indir_scrittura \ 256  'High Scrittura
            tx_buffer(5) = indir_scrittura Mod 256 'Low Scrittura
            tx_buffer(6) = Val(Seriale_card.Text) \ 256
            tx_buffer(7) = Val(Seriale_card.Text) Mod 256

            ' Byte 8 is the XOR of bytes 0 to 7; a node 5 frame starts with 5 Xor 9 = 12 after two
            ' bytes.
            For I = 0 To 7
                checksum = checksum Xor tx_buffer(I)
            Next

            tx_buffer(8) = checksum
            ' Clearing the input buffer first means bytes received earlier are not read as the
            ' reply.
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(tx_buffer, 0, 9)
            If Not presenza_rs232(3, 5) Then
                MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
            End If

        End If

lbldouble:
        If porta_rs232.IsOpen Then
            porta_rs232.Close()
        End If
        ' Barra is hidden on every exit, including cancellation and errors.
        Barra.Visible = False
        Exit Sub
lblerr:
        MsgBox(Err.Description)
        Resume lbldouble
    End Sub

    Private Sub Button_ID_Nodo_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Button_ID_Nodo.Click
        On Error GoTo lblerr

        ' Same input check as the card-service button, handing off with the tag
        ' N/Nodo-Scrivi-IDNodo.
        If Len(TextBox_ID_Nodo.Text) > 0 Then
            Verifica_Connessione("Nodo", "N/Nodo-Scrivi-IDNodo", 0)

        Else
            MessaggioComunicazione("Nessun Numero inserito !!", True, True)
        End If

lbldouble:
        Exit Sub
lblerr:
        MsgBox(Err.Description)
        Resume lbldouble
    End Sub
    ''' <summary>
    ''' Sends a 5-byte frame: byte 0 is the number read back in Var_instring(0), not
    ''' Nodo_selezionato; byte 3 is the typed new ID; byte 4 is the XOR of bytes 0 to 3. Unlike the
    ''' card-service write, Var_instring(1) is not checked. The typed ID is stored in a Byte, so
    ''' values outside 0 to 255 raise an error that the handler reports.
    ''' </summary>
    Private Sub ID_Nodo()
        On Error GoTo lblerr
        Dim tx_buffer(15) As Byte
        Dim checksum As Byte
        Dim I As Integer
        Const Messaggio = "Vuoi Modificare il numero ID NODO ?"
        Const TITOLO = "Decidi"
        Dim RISPOSTA, stile

        stile = vbYesNo + vbQuestion + vbDefaultButton2
        RISPOSTA = MsgBox(Messaggio, stile, TITOLO)
        If RISPOSTA = vbNo Then
            MessaggioComunicazione("Operazione Annullata !!!! ", False, True)

        Else
            MessaggioComunicazione("Trasferimento Dati al NODO in corso !", False, True)
            If Not porta_rs232.IsOpen Then
                porta_rs232.Open()
            End If

            If Not presenza_rs232_nodo(Nodo_selezionato) Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo lbldouble
            End If
            ' Str$ adds a leading space before non-negative numbers, so node 5 reads as "ID Nodo
            ' n. 5".
            MessaggioComunicazione("ID Nodo n." & Str$(Var_instring(0)) & " cambia in ID Nodo n. " & TextBox_ID_Nodo.Text, True, True)
            checksum = 0
            tx_buffer(0) = Var_instring(0)
            tx_buffer(1) = 5
            tx_buffer(2) = 150
            tx_buffer(3) = Val(TextBox_ID_Nodo.Text)
            For I = 0 To 3
                checksum = checksum Xor tx_buffer(I)
            Next
            tx_buffer(4) = checksum
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(tx_buffer, 0, 5)
            If Not presenza_rs232(3, 5) Then
                MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
            End If

        End If

lbldouble:
        If porta_rs232.IsOpen Then
            porta_rs232.Close()
        End If
        Barra.Visible = False
        Exit Sub
lblerr:
        MsgBox(Err.Description)
        Resume lbldouble
    End Sub
    ''' <summary>
    ''' Builds a 5-byte frame with the checksum folded in byte by byte. For node 3 and device 1: 3
    ''' Xor 5 = 6, 6 Xor 40 = 46, 46 Xor 1 = 47. It returns the result of presenza_rs232(67, 2),
    ''' turned to False when Var_instring(58) is 255. It neither opens nor closes the port and has
    ''' no error handler, so writing on a closed port or passing numbers above 255 raises to the
    ''' caller.
    ''' </summary>
    Public Function setup_periferica(ByVal N_Nodo As Integer, ByVal N_Periferica As Integer) As Boolean

        Dim setup_pe As Boolean
        Dim tx_buffer(100) As Byte
        Dim checksum As Byte

        checksum = 0
        tx_buffer(0) = N_Nodo
        checksum = checksum Xor tx_buffer(0)
        tx_buffer(1) = 5
        checksum = checksum Xor tx_buffer(1)
        tx_buffer(2) = 40
        checksum = checksum Xor tx_buffer(2)
        tx_buffer(3) = N_Periferica
        checksum = checksum Xor tx_buffer(3)
        tx_buffer(4) = checksum

        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(tx_buffer, 0, 5)
        setup_pe = presenza_rs232(67, 2)
        If setup_pe Then
            If Var_instring(58) = 255 Then
                setup_pe = False
            End If
        End If
        Return setup_pe

    End Function
    ''' <summary>
    ''' Sends the shortest frame, 4 bytes: node, 4, 20 and their XOR; node 1 gives 1 Xor 4 Xor 20 =
    ''' 17. It returns presenza_rs232(19, 2) unchanged and, like setup_periferica, leaves the port
    ''' state to the caller.
    ''' </summary>
    Public Function descrizione_nodo(ByVal N_Nodo As Integer) As Boolean

        Dim tx_buffer(100) As Byte
        Dim I As Integer
        Dim checksum As Byte
        checksum = 0
        tx_buffer(0) = N_Nodo
        tx_buffer(1) = 4
        tx_buffer(2) = 20
        For I = 0 To 2
            checksum = checksum Xor tx_buffer(I)
        Next
        tx_buffer(3) = checksum
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(tx_buffer, 0, 4)
        Return presenza_rs232(19, 2)

    End Function

End Class
