' Saves edits from this form back to the database through typed DataSet rows and table adapters,
' and rebuilds the list of outputs shown in the Sms_Periferiche combo. Each save routine finds the
' row to change by a key read from a cached table (tabella_mex_service, tabella_IN or
' tabella_setup). It copies values into that row from text boxes, check boxes or the cached table,
' then runs Validate, EndEdit, Update and Fill in that order and sets modifica_database. The first
' two routines then reload their cached table with GetData, so later lookups by position see the
' stored rows. Compila_Lista_SMS_Azioni reads Tastiere_TIPO and Tastiere_ID, so the "Tastiere"
' save reruns it. In every routine a runtime error is shown in a message box and ends the routine.
Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one message text and its eight Tel flags into the Azioni_Gsm row for Canale. Canale
    ''' is 1-based: the code uses Canale - 1 both as a row position in tabella_mex_service and as an
    ''' index into the control arrays, so it must run from 1 to 20.
    ''' </summary>
    Private Sub Salva_Database_MexService(ByVal Canale As Integer)
        On Error GoTo errore
        Dim Rw_Azioni As DatiDataSet.Azioni_GsmRow
        Dim T_Mex(19) As TextBox
        Dim Ch_Mex(159) As CheckBox
        ' The position in this array is what matters, not the control name. Each channel owns a
        ' block of eight consecutive boxes, so 160 boxes cover the 20 text boxes below. CheckB_105
        ' to CheckB_112 sit at indices 104 to 111, which is the block for channel 14.
        Ch_Mex = New CheckBox() {CheckB1, CheckB2, CheckB3, CheckB4, CheckB5, CheckB6, CheckB7, CheckB8, _
                                 CheckB9, CheckB10, CheckB11, CheckB12, CheckB13, CheckB14, CheckB15, CheckB16, _
                                 CheckB17, CheckB18, CheckB19, CheckB20, CheckB21, CheckB22, CheckB23, CheckB24, _
                                 CheckB25, CheckB26, CheckB27, CheckB28, CheckB29, CheckB30, CheckB31, CheckB32, _
                                 CheckB33, CheckB34, CheckB35, CheckB36, CheckB37, CheckB38, CheckB39, CheckB40, _
                                 CheckB41, CheckB42, CheckB43, CheckB44, CheckB45, CheckB46, CheckB47, CheckB48, _
                                 CheckB49, CheckB50, CheckB51, CheckB52, CheckB53, CheckB54, CheckB55, CheckB56, _
                                 CheckB57, CheckB58, CheckB59, CheckB60, CheckB61, CheckB62, CheckB63, CheckB64, _
                                 CheckB65, CheckB66, CheckB67, CheckB68, CheckB69, CheckB70, CheckB71, CheckB72, _
                                 CheckB73, CheckB74, CheckB75, CheckB76, CheckB77, CheckB78, CheckB79, CheckB80, _
                                 CheckB81, CheckB82, CheckB83, CheckB84, CheckB85, CheckB86, CheckB87, CheckB88, _
                                 CheckB89, CheckB90, CheckB91, CheckB92, CheckB93, CheckB94, CheckB95, CheckB96, _
                                 CheckB97, CheckB98, CheckB99, CheckB100, CheckB101, CheckB102, CheckB103, CheckB104, _
                                 CheckB_105, CheckB_106, CheckB_107, CheckB_108, CheckB_109, CheckB_110, CheckB_111, CheckB_112, _
                                 CheckB113, CheckB114, CheckB115, CheckB116, CheckB117, CheckB118, CheckB119, CheckB120, _
                                 CheckB121, CheckB122, CheckB123, CheckB124, CheckB125, CheckB126, CheckB127, CheckB128, _
                                 CheckB129, CheckB130, CheckB131, CheckB132, CheckB133, CheckB134, CheckB135, CheckB136, _
                                 CheckB137, CheckB138, CheckB139, CheckB140, CheckB141, CheckB142, CheckB143, CheckB144, _
                                 CheckB145, CheckB146, CheckB147, CheckB148, CheckB149, CheckB150, CheckB151, CheckB152, _
                                 CheckB153, CheckB154, CheckB155, CheckB156, CheckB157, CheckB158, CheckB159, CheckB160}


        ' Index k holds the message box for channel k + 1, in the same order as the rows of
        ' tabella_mex_service.
        T_Mex = New TextBox() {Text_mexser1, Text_mexser2, Text_mexser3, Text_mexser4, Text_mexser5, Text_mexser6, Text_mexser7, Text_mexser8, _
                              Text_mexser9, Text_mexser10, Text_mexser11, Text_mexser12, Text_mexser13, Text_mexser_14, Text_mexser15, Text_mexser16, _
                              Text_mexser17, Text_mexser18, Text_mexser19, Text_mexser20}
        'cerca
        Rw_Azioni = DatiDataSet.Azioni_Gsm.FindByID_Azione_gsm_service(tabella_mex_service.Rows(Canale - 1)("ID_Azione_gsm_service"))
        ' An empty box is stored as DBNull rather than as an empty string, so a cleared message
        ' becomes a null column.
        If Len(T_Mex(Canale - 1).Text) > 0 Then
            Rw_Azioni("Messaggio") = T_Mex(Canale - 1).Text
        Else
            Rw_Azioni("Messaggio") = System.DBNull.Value
        End If
        'carica check----------------------------
        For t = 1 To 8
            ' Maps the channel's block of eight check boxes onto columns Tel1 to Tel8. For
            ' example, Canale = 3 with t = 1 to 8 reads indices 16 to 23, so CheckB17 sets Tel1
            ' and CheckB24 sets Tel8.
            Rw_Azioni("Tel" & Format(t)) = Ch_Mex((Canale - 1) * 8 + (t - 1)).Checked
        Next
        'posiziona
        Me.Validate()
        ' Validate and EndEdit commit any pending edit in the bound controls to the DataSet before
        ' Update sends the changes, so that edit is not left out of the write.
        Me.Azioni_Gsm_BindingSource.EndEdit()
        'aggiorna database
        Me.Azioni_GsmTableAdapter.Update(Me.DatiDataSet.Azioni_Gsm)
        ' Fill reloads the DataSet table after the write. GetData then rebuilds
        ' tabella_mex_service, so the next lookup through Rows(Canale - 1) uses the stored data.
        Me.Azioni_GsmTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm)
        tabella_mex_service = Azioni_GsmTableAdapter.GetData()
        ' Marks that the database was changed during this session of the form.
        modifica_database = True
        MessaggioComunicazione("Modifica MexService salavata !", False, True, 3000)
fine:   Exit Sub
' Any failure above, including a missing row or an index out of range, shows the error text and
' jumps to fine. The remaining steps, such as the confirmation message, are skipped.
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Saves the four texts for one input channel (audio on/off and SMS on/off) into its
    ''' Gsm_Ingressi row. Canale is 1-based and indexes both tabella_IN and the eight-element text
    ''' box arrays, so it runs from 1 to 8.
    ''' </summary>
    Private Sub Salva_Database_Messaggi(ByVal Canale As Integer)
        On Error GoTo errore
        Dim Rw_In As DatiDataSet.Gsm_IngressiRow
        ' In each array, index k is the control for channel k + 1. The _1 boxes feed the On
        ' columns and the _2 boxes feed the Off columns.
        Dim T_Mexsms_Acc() As TextBox = New TextBox() {SmsText1_1, SmsText2_1, SmsText3_1, SmsText4_1, SmsText5_1, SmsText6_1, SmsText7_1, SmsText8_1}
        Dim T_Mexsms_Disa() As TextBox = New TextBox() {SmsText1_2, SmsText2_2, SmsText3_2, SmsText4_2, SmsText5_2, SmsText6_2, SmsText7_2, SmsText8_2}
        Dim T_Mexaudio_Acc() As TextBox = New TextBox() {FoniaText1_1, FoniaText2_1, FoniaText3_1, FoniaText4_1, FoniaText5_1, FoniaText6_1, FoniaText7_1, FoniaText8_1}
        Dim T_Mexaudio_Disa() As TextBox = New TextBox() {FoniaText1_2, FoniaText2_2, FoniaText3_2, FoniaText4_2, FoniaText5_2, FoniaText6_2, FoniaText7_2, FoniaText8_2}
        ' The row is written only when the audio or SMS text for this channel was marked as
        ' changed. Otherwise the routine does nothing and shows no message.
        If modifica_mexaudio(Canale - 1) Or modifica_mexsms(Canale - 1) Then
            'cerca
            Rw_In = DatiDataSet.Gsm_Ingressi.FindByID_Ingressi(tabella_IN.Rows(Canale - 1)("ID_Ingressi"))
            'carica------------------------------------------
            If Not IsDBNull(T_Mexaudio_Disa(Canale - 1).Text) Then
                ' All four columns are rewritten together from the current box contents, even when
                ' only one of the two change flags is set.
                Rw_In.Fonia_Off = T_Mexaudio_Disa(Canale - 1).Text
            End If
            'carica------------------------------------------
            If Not IsDBNull(T_Mexaudio_Acc(Canale - 1).Text) Then
                Rw_In.Fonia_On = T_Mexaudio_Acc(Canale - 1).Text
            End If
            'carica------------------------------------------
            If Not IsDBNull(T_Mexsms_Acc(Canale - 1).Text) Then
                Rw_In.Mex_On = T_Mexsms_Acc(Canale - 1).Text
            End If
            'carica------------------------------------------
            If Not IsDBNull(T_Mexsms_Disa(Canale - 1).Text) Then
                Rw_In.Mex_Off = T_Mexsms_Disa(Canale - 1).Text
            End If
            'posiziona
            Me.Validate()
            Me.Gsm_Ingressi_BindingSource.EndEdit()


            'aggiorna database
            Me.Gsm_IngressiTableAdapter.Update(Me.DatiDataSet.Gsm_Ingressi)
            ' Reloads the DataSet table and the cached tabella_IN after the write, so position
            ' Canale - 1 keeps pointing at stored rows.
            Me.Gsm_IngressiTableAdapter.Fill(Me.DatiDataSet.Gsm_Ingressi)
            tabella_IN = Gsm_IngressiTableAdapter.GetData()
            modifica_database = True
            MessaggioComunicazione("Modifica Mex salvata !", False, True, 3000)
            ' The change flags are cleared only after a successful save. If Update fails, the
            ' error handler skips these lines and the channel stays marked as changed for a later
            ' attempt.
            modifica_mexaudio(Canale - 1) = False
            modifica_mexsms(Canale - 1) = False
        End If
fine:   Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Builds a four-column table (Periferica, Tipo, Uscita, ID) and loads it into the
    ''' Sms_Periferiche combo. The table holds one row per output found on the keyboard slots 4 to 7
    ''' of Tastiere_TIPO.
    ''' </summary>
    Private Sub Compila_Lista_SMS_Azioni()
        On Error GoTo errore
        Dim RW As DataRow
        Dim dt_Perif As DataTable = New DataTable
        Dim Dc_Perif As DataColumn = New DataColumn   'colonna
        'inizializza colonna
        Dc_Perif.DataType = System.Type.GetType("System.String")
        Dc_Perif.ColumnName = "Periferica"
        'inizializzata datacollum aggiunta alla datatable
        dt_Perif.Columns.Add(Dc_Perif) 'aggiunge colonna

        Dc_Perif = New DataColumn   'colonna
        'inizializza colonna
        Dc_Perif.DataType = System.Type.GetType("System.String")
        Dc_Perif.ColumnName = "Tipo"
        'inizializzata datacollum aggiunta alla datatable
        dt_Perif.Columns.Add(Dc_Perif) 'aggiunge colonna

        Dc_Perif = New DataColumn   'colonna
        'inizializza colonna
        Dc_Perif.DataType = System.Type.GetType("System.Int32")
        Dc_Perif.ColumnName = "Uscita"
        'inizializzata datacollum aggiunta alla datatable
        dt_Perif.Columns.Add(Dc_Perif) 'aggiunge colonna

        Dc_Perif = New DataColumn   'colonna
        'inizializza colonna
        Dc_Perif.DataType = System.Type.GetType("System.Int32")
        Dc_Perif.ColumnName = "ID"
        'inizializzata datacollum aggiunta alla datatable
        dt_Perif.Columns.Add(Dc_Perif) 'aggiunge colonna


        ' The row created here is replaced by the next NewRow before it is used, so only rows
        ' passed to Rows.Add reach the table.
        RW = dt_Perif.NewRow() 'aggiunge una riga
        'popola le righe-----------------------------------------------------
        RW = dt_Perif.NewRow()
        ' The first entry is a "Nessuno" choice whose Uscita and ID are DBNull, so the combo
        ' always offers a no-output option even when no slot has outputs.
        RW("Periferica") = "Nessuno"
        RW("Tipo") = "----"
        RW("Uscita") = System.DBNull.Value
        RW("ID") = System.DBNull.Value
        dt_Perif.Rows.Add(RW)
        'datatable riepr caricata----------------------------------------------------- 
        For t = 4 To 7
            Select Case Tastiere_TIPO(t)
                Case 1                                  '  REL-02 
                    For n = 0 To 1
                        RW = dt_Perif.NewRow()
                        If t = 4 Then RW("Periferica") = "1 Out"
                        If t = 5 Then RW("Periferica") = "2 Out"
                        If t = 6 Then RW("Periferica") = "3 Out"
                        If t = 7 Then RW("Periferica") = "4 Out"
                        RW("Tipo") = "REL-02"
                        RW("Uscita") = n + 1
                        ' Each output of a multi-output device gets a consecutive ID counted from
                        ' the slot's base ID. For example, a REL-02 in slot 4 with Tastiere_ID(4)
                        ' = 10 yields rows with Uscita 1 and 2 and IDs 10 and 11.
                        RW("ID") = Tastiere_ID(t) + n
                        dt_Perif.Rows.Add(RW)
                    Next

                Case 2                                  '  REL-04
                    For n = 0 To 3
                        RW = dt_Perif.NewRow()
                        If t = 4 Then RW("Periferica") = "1 Out"
                        If t = 5 Then RW("Periferica") = "2 Out"
                        If t = 6 Then RW("Periferica") = "3 Out"
                        If t = 7 Then RW("Periferica") = "4 Out"
                        RW("Tipo") = "REL-04"
                        RW("Uscita") = n + 1
                        RW("ID") = Tastiere_ID(t) + n
                        dt_Perif.Rows.Add(RW)
                    Next

                Case 7                                  '  AUT-TAP 
                   
                    RW = dt_Perif.NewRow()
                    If t = 4 Then RW("Periferica") = "1 Out"
                    If t = 5 Then RW("Periferica") = "2 Out"
                    If t = 6 Then RW("Periferica") = "3 Out"
                    If t = 7 Then RW("Periferica") = "4 Out"
                    RW("Tipo") = "AUT-TAP"
                    RW("Uscita") = 1
                    ' Single-output types use the slot's base ID unchanged, with Uscita fixed at
                    ' 1.
                    RW("ID") = Tastiere_ID(t)
                    dt_Perif.Rows.Add(RW)



                Case 8                                  '  CLIMA-03
                    RW = dt_Perif.NewRow()
                    If t = 4 Then RW("Periferica") = "1 Out"
                    If t = 5 Then RW("Periferica") = "2 Out"
                    If t = 6 Then RW("Periferica") = "3 Out"
                    If t = 7 Then RW("Periferica") = "4 Out"
                    RW("Tipo") = "CLIMA-03"
                    RW("Uscita") = 1
                    RW("ID") = Tastiere_ID(t)
                    dt_Perif.Rows.Add(RW)

                Case 9                                  '  GRADO
                    RW = dt_Perif.NewRow()
                    If t = 4 Then RW("Periferica") = "1 Out"
                    If t = 5 Then RW("Periferica") = "2 Out"
                    If t = 6 Then RW("Periferica") = "3 Out"
                    If t = 7 Then RW("Periferica") = "4 Out"
                    RW("Tipo") = "GRADO"
                    RW("Uscita") = 1
                    RW("ID") = Tastiere_ID(t)
                    dt_Perif.Rows.Add(RW)
            End Select
        Next
        RemoveHandler Sms_Periferiche.SelectedIndexChanged, AddressOf Sms_Periferiche_SelectedIndexChanged
        Sms_Periferiche.Text = ""
        Sms_Periferiche.Items.Clear()
        Sms_Periferiche.LoadingType = MTGCComboBox.CaricamentoCombo.DaAggiungere
        ' These column names tell the combo which columns of dt_Perif to show, in the same order
        ' the table defines them.
        Sms_Periferiche.SourceDataString = New String(3) {"Periferica", "Tipo", "Uscita", "ID"}
        Sms_Periferiche.SourceDataTable = dt_Perif
        AddHandler Sms_Periferiche.SelectedIndexChanged, AddressOf Sms_Periferiche_SelectedIndexChanged
fine:   Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Saves one group of setup fields chosen by Tipo. Most groups copy values from row 0 of
    ''' tabella_setup into the DataSet row with the same ID_Setup, while "Amministratore" and "Pin"
    ''' update the Gsm_Gestori row instead. A Tipo that matches no case writes nothing, but it still
    ''' sets modifica_database and shows the "salvata" message.
    ''' </summary>
    Private Sub Salva_Database_setup(ByVal Tipo As String)
        On Error GoTo errore
        Dim rw_setup As DatiDataSet.SetupRow
        Dim Rw_gestore As DatiDataSet.Gsm_GestoriRow

        Select Case Tipo
            Case "Gestore"  'cerca
                rw_setup = DatiDataSet.Setup.FindByID_Setup(tabella_setup.Rows(0)("ID_Setup"))
                rw_setup.Gestore = tabella_setup.Rows(0)("Gestore")
                ' After a new Gestore is chosen, tabella_gestori is reloaded for that value, so
                ' the "Amministratore" and "Pin" cases read the matching row.
                tabella_gestori = Gsm_GestoriTableAdapter.Gestori_SelGetDataBy(tabella_setup.Rows(0)("Gestore"))
                Me.Validate()
                Me.SetUpBindingSource.EndEdit()
                '------------------------------aggiorna database
                Me.SetupTableAdapter.Update(Me.DatiDataSet.Setup)
                Me.SetupTableAdapter.Fill(Me.DatiDataSet.Setup)

            Case "Audio"  'cerca
                rw_setup = DatiDataSet.Setup.FindByID_Setup(tabella_setup.Rows(0)("ID_Setup"))
                rw_setup.Gsm_cicli_chiamata_audio = tabella_setup.Rows(0)("Gsm_cicli_chiamata_audio")
                rw_setup.Gsm_durata_mex_audio = tabella_setup.Rows(0)("Gsm_durata_mex_audio")
                rw_setup.Tempo_uscita_settori = tabella_setup.Rows(0)("Tempo_uscita_settori")
                Me.Validate()
                Me.SetUpBindingSource.EndEdit()
                '------------------------------aggiorna database
                Me.SetupTableAdapter.Update(Me.DatiDataSet.Setup)
                Me.SetupTableAdapter.Fill(Me.DatiDataSet.Setup)

            Case "Tastiere"  'cerca
                rw_setup = DatiDataSet.Setup.FindByID_Setup(tabella_setup.Rows(0)("ID_Setup"))
                rw_setup.TipoTastiera1 = Tastiere_TIPO(0)
                rw_setup.TipoTastiera2 = Tastiere_TIPO(1)
                rw_setup.TipoTastiera3 = Tastiere_TIPO(2)
                rw_setup.TipoTastiera4 = Tastiere_TIPO(3)
                rw_setup.TipoTastiera5 = Tastiere_TIPO(4)
                rw_setup.TipoTastiera6 = Tastiere_TIPO(5)
                rw_setup.TipoTastiera7 = Tastiere_TIPO(6)
                rw_setup.TipoTastiera8 = Tastiere_TIPO(7)

                Me.Validate()
                Me.SetUpBindingSource.EndEdit()
                '------------------------------aggiorna database
                Me.SetupTableAdapter.Update(Me.DatiDataSet.Setup)
                Me.SetupTableAdapter.Fill(Me.DatiDataSet.Setup)
                Compila_Lista_SMS_Azioni()

            Case "Azioni"  'cerca
                rw_setup = DatiDataSet.Setup.FindByID_Setup(tabella_setup.Rows(0)("ID_Setup"))
                rw_setup.Azione_CodPass1 = tabella_setup.Rows(0)("Azione_CodPass1")
                rw_setup.Azione_CodPass2 = tabella_setup.Rows(0)("Azione_CodPass2")
                rw_setup.Azione_CodPass3 = tabella_setup.Rows(0)("Azione_CodPass3")
                rw_setup.Azione_CodPass4 = tabella_setup.Rows(0)("Azione_CodPass4")
                Me.Validate()
                Me.SetUpBindingSource.EndEdit()
                '------------------------------aggiorna database
                Me.SetupTableAdapter.Update(Me.DatiDataSet.Setup)
                Me.SetupTableAdapter.Fill(Me.DatiDataSet.Setup)

            Case "Password"    'cerca
                rw_setup = DatiDataSet.Setup.FindByID_Setup(tabella_setup.Rows(0)("ID_Setup"))
                ' Each password box left empty clears its column to DBNull instead of keeping the
                ' old value.
                If Len(Password_1.Text) > 0 Then
                    rw_setup("Password1") = Password_1.Text
                Else
                    rw_setup("Password1") = System.DBNull.Value
                End If

                If Len(Password_2.Text) > 0 Then
                    rw_setup("Password2") = Password_2.Text
                Else
                    rw_setup("Password2") = System.DBNull.Value
                End If

                If Len(Password_3.Text) > 0 Then
                    rw_setup("Password3") = Password_3.Text
                Else
                    rw_setup("Password3") = System.DBNull.Value
                End If
                If Len(Password_4.Text) > 0 Then
                    rw_setup("Password4") = Password_4.Text
                Else
                    rw_setup("Password4") = System.DBNull.Value
                End If
                Me.Validate()
                Me.SetUpBindingSource.EndEdit()
                '------------------------------aggiorna database
                Me.SetupTableAdapter.Update(Me.DatiDataSet.Setup)
                Me.SetupTableAdapter.Fill(Me.DatiDataSet.Setup)
            ' This variant always clears Password1, Password2 and Password4, and sets only
            ' Password3 from Password_3_BT.
            Case "Password-BT"  'cerca
                rw_setup = DatiDataSet.Setup.FindByID_Setup(tabella_setup.Rows(0)("ID_Setup"))
                rw_setup("Password1") = System.DBNull.Value
                rw_setup("Password2") = System.DBNull.Value
                If Len(Password_3_BT.Text) > 0 Then
                    rw_setup("Password3") = Password_3_BT.Text
                Else
                    rw_setup("Password3") = System.DBNull.Value
                End If
                rw_setup("Password4") = System.DBNull.Value
                Me.Validate()
                Me.SetUpBindingSource.EndEdit()

                '------------------------------aggiorna database
                Me.SetupTableAdapter.Update(Me.DatiDataSet.Setup)
                Me.SetupTableAdapter.Fill(Me.DatiDataSet.Setup)


            Case "Rete"  'cerca
                rw_setup = DatiDataSet.Setup.FindByID_Setup(tabella_setup.Rows(0)("ID_Setup"))
                ' Port and name are overwritten only when their boxes are not empty, so an empty
                ' box keeps the stored value.
                If Len(IP_Port.Text) > 0 Then
                    rw_setup.Porta_lan = Format(IP_Port.Text, "")
                End If

                If Len(Pin_blutooth.Text) > 0 Then
                    rw_setup.Nome_Blutooth = Pin_blutooth.Text
                End If
                Me.Validate()
                Me.SetUpBindingSource.EndEdit()

                '------------------------------aggiorna database
                Me.SetupTableAdapter.Update(Me.DatiDataSet.Setup)
                Me.SetupTableAdapter.Fill(Me.DatiDataSet.Setup)
                ' Hides the network save button once the save has run. After an error it stays
                ' visible, because the handler skips this line.
                Button_salva_rete.Visible = False

            Case "Amministratore"  'cerca
                ' The Gsm_Gestori row is looked up with the Gestore value from setup as its key.
                ' The administrator number is copied only when the cached value is not null, so a
                ' null keeps the stored number.
                Rw_gestore = DatiDataSet.Gsm_Gestori.FindByID_Gestore(tabella_setup.Rows(0)("Gestore"))
                If Not IsDBNull(tabella_gestori.Rows(0)("Numero_Amministratore")) Then
                    Rw_gestore.Numero_Amministratore = tabella_gestori.Rows(0)("Numero_Amministratore")
                End If
                'posiziona
                Me.Validate()
                Me.Gestori_BindingSource.EndEdit()
                '------------------------------aggiorna database
                Me.Gsm_GestoriTableAdapter.Update(Me.DatiDataSet.Gsm_Gestori)
                Me.Gsm_GestoriTableAdapter.Fill(Me.DatiDataSet.Gsm_Gestori)


            Case "Pin"  'cerca
                Rw_gestore = DatiDataSet.Gsm_Gestori.FindByID_Gestore(tabella_setup.Rows(0)("Gestore"))
                Rw_gestore.Numero_pin = tabella_gestori.Rows(0)("Numero_Pin")
                'posiziona
                Me.Validate()
                Me.Gestori_BindingSource.EndEdit()
                '------------------------------aggiorna database
                Me.Gsm_GestoriTableAdapter.Update(Me.DatiDataSet.Gsm_Gestori)
                Me.Gsm_GestoriTableAdapter.Fill(Me.DatiDataSet.Gsm_Gestori)
        End Select
        ' Both flag and message run for every Tipo once the Select finishes without error. The
        ' message names the Tipo that was passed in.
        modifica_database = True
        MessaggioComunicazione("Procedura " & Tipo & " salvata !", False, True, 3000)

fine:   Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

End Class
