Imports System.Net.Sockets
Imports System.Net
Imports System.IO
Imports WelneRen.DataSet_Programmazione
Imports WelneRen.DataSet_ProgrammazioneTableAdapters

Partial Public Class Form_Gsm
    Inherits Form


    ''' <summary>
    ''' Fills every control on the settings form from the programming DataSet: sectors, inputs,
    ''' outputs, bus slots, passwords, carrier, administrators, service messages and bus actions.
    ''' Rows are read by fixed position, so each table must hold its full set: 8 inputs, 4 outputs,
    ''' 4 sectors, 20 service messages, 10 bus actions, and setup row 0.
    ''' </summary>
    Private Sub Load_IN_OUT()
        ' Any runtime error below jumps to chiudi, shows the message and stops the load. This
        ' covers a missing row, a null read without a check, a bad combo index or a missing image
        ' file. Controls not yet reached keep their previous content.
        On Error GoTo chiudi

        ' Buttons that show each input's exclusion state. The input loop gives them the text
        ' "Escluso" in goldenrod or "Attivo" in green, from the Escluso column of that input's
        ' row.
        Dim creatori_in() As Button
        ' Label lists are filled with Add, in slot order, rather than from an initializer. The
        ' position of each Add is the index the loops use, so any label added or moved shifts
        ' every later index.
        Dim Label_start As New List(Of Label)
        Dim Label_gruppo_A As New List(Of Label)
        Dim Label_gruppo_B As New List(Of Label)
        Dim Label_caso As New List(Of Label)
        ' Holds only the two labels for outputs 1 and 2. The output section therefore writes it
        ' only for rows 0 and 1.
        Dim Label_out As New List(Of Label)
        Dim Text_etichetta() As TextBox
        Dim text_sms_ON() As TextBox
        Dim Box_utenti_intestazione() As TextBox
        Dim Box_utenti_SMS_fonia() As TextBox
        Dim text_mex_service() As TextBox
        Dim text_mex_OFF() As TextBox
        Dim text_fonia_ON() As TextBox
        Dim text_fonia_OFF() As TextBox
        Dim BUT_mex_ON() As Button
        Dim BUT_mex_OFF() As Button
        ' The bounds in these declarations are not what the loops rely on. Each array is replaced
        ' below by an initializer list of controls, so only the indexes of that list exist. The
        ' checkbox arrays for inputs, for example, end up with eight entries, 0..7.
        Dim Checkout_vivavoce(7) As CheckBox
        Dim Checkout_set1(3) As CheckBox
        Dim Checkout_set2(3) As CheckBox
        Dim Checkout_set3(3) As CheckBox
        Dim Checkout_set4(3) As CheckBox
        Dim Checkout_sms(7) As CheckBox
        Dim Checkout_commutato(8) As CheckBox
        Dim Checkout_bilanciato(8) As CheckBox
        Dim Checkout_analogico(8) As CheckBox
        Dim Checkout_out1(8) As CheckBox
        Dim Checkout_out2(8) As CheckBox
        ' 160 entries, filled below from the CheckB controls. The service message loop addresses
        ' them as message index times 8 plus phone minus 1.
        Dim CheckTelefono(159) As CheckBox
        Dim Box_preallarme(7) As ComboBox
        ' 64 phone combos, eight per input. Input cont1 owns entries 8 * cont1 to 8 * cont1 + 7,
        ' one for each of the Sms1..Sms8 columns of its row.
        Dim btelefono(63) As MTGCComboBox
        ' One counter shared by every loop in the method: sectors, icons, inputs, bus slots,
        ' users, outputs, service messages, administrators and bus actions. Each loop sets its own
        ' range, so no loop depends on the value left by the one before.
        Dim cont1 As Integer
        Dim x As Integer
        Dim utenti As Integer
        Dim ButTel(7) As Button
        Dim ButSms(7) As Button
        Dim Box_testo_OUT(3) As TextBox
        Dim Box_sms_OUT(3) As TextBox
        Dim Box_timer_OUT(1) As ComboBox
        Dim CheckONOFF_OUT(1) As CheckBox
        Dim Checktempori_OUT(1) As CheckBox
        Dim CheckImpulsivo_OUT(1) As CheckBox
        Dim CheckSquillo_OUT(1) As CheckBox
        Dim TextValoreingresso() As TextBox
        Dim TastoSPIA_ON() As Button
        Dim tabella_tipo_ingressi() As TextBox
        ' Reused to build two different placeholder rows: one for each input's phone list, and one
        ' for the administrator search list. Each time it comes from NewRow of the table it is
        ' then inserted into.
        Dim contatore_IN_OUT As DataRow
        ' Replaced by a fresh query result for every input, so each input's eight combos get their
        ' own table with its own placeholder row at index 0.
        Dim tabella_testo_utenti_rotolo As New DataTable
        Dim tabella_ricerca_numero As New DataTable
        Dim tabella_settori As New DataTable
        Dim tabella_utenti_IN As New DataTable


        '###########################################################
        '#------------------Picture box  e textbox-----------------------#
        Dim PicTastiere(7) As PictureBox
        Dim Pic_profilo(3) As PictureBox
        Dim Pic_periferiche(3) As PictureBox
        Dim BUT_settori(3) As Button
        ' Carries the result of the sector's time-profile test to the colour choice a few lines
        ' later. When tabella_settori has no rows the test is skipped and the variable is not set
        ' in that pass.
        Dim Tipo_per As Boolean
        Dim PicMemin(7) As PictureBox
        Dim PicMemout1(3) As PictureBox
        Dim PicMemout2(3) As PictureBox
        Dim PicMemout3(3) As PictureBox
        Dim PicMemout4(3) As PictureBox
        ' Sixteen memory labels, four per bus slot 5..8. Their ForeColor is set green or
        ' WhiteSmoke by the device type found in that slot.
        Dim PicMemList As New List(Of Label)
        Dim box_Bus_IN_OUT(9) As PictureBox
        Dim box_Bus_nome(9) As TextBox
        Dim box_Bus_messaggio(9) As TextBox
        Dim box_Bus_periferica(9) As TextBox
        Dim box_Bus_comandi(9) As TextBox
        ' Built up piece by piece for each bus action row: an OUT prefix from Periferica, a device
        ' name from Tipo, a U suffix, then the ID. It is reset to empty at the start of every row.
        Dim Testo_alim_periferica As String
        Dim Lista_out_in_comando As New List(Of Label)
        Dim Box_utenti_nome(7) As TextBox

        ' Eight GSM user name boxes; box cont1 is filled further down with user number cont1 + 1.
        Box_utenti_nome = New TextBox() {TextUt1, TextUt2, TextUt3, TextUt4, TextUt5, TextUt6, TextUt7, TextUt8}

        ' Indexed by bus slot. Entries 0..3 are the keypad labels for slots 1..4, entries 4..7 the
        ' output labels for slots 5..8. The order must match PicTastiere.
        Lista_out_in_comando.Add(Label_tast1)
        Lista_out_in_comando.Add(Label_tast2)
        Lista_out_in_comando.Add(Label_tast3)
        Lista_out_in_comando.Add(Label_tast4)

        Lista_out_in_comando.Add(Label_out1)
        Lista_out_in_comando.Add(Label_out2)
        Lista_out_in_comando.Add(Label_out3)
        Lista_out_in_comando.Add(Label_out4)


        ' The five bus arrays are parallel. Entry cont1 of each belongs to row cont1 of
        ' tabella_mex_azioni_interne, and all five must keep the same order.
        box_Bus_IN_OUT = New PictureBox() {PictureOUT_Bus1, PictureOUT_Bus2, PictureOUT_Bus3, PictureOUT_Bus4, PictureOUT_Bus5, PictureOUT_Bus6, PictureOUT_Bus7, PictureOUT_Bus8, PictureOUT_Bus9, PictureOUT_Bus10}
        box_Bus_nome = New TextBox() {Text_mexser21, Text_mexser22, Text_mexser23, Text_mexser24, Text_mexser25, Text_mexser26, Text_mexser27, Text_mexser28, Text_mexser29, Text_mexser30}
        box_Bus_messaggio = New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10}
        box_Bus_periferica = New TextBox() {TextPerif1, TextPerif2, TextPerif3, TextPerif4, TextPerif5, TextPerif6, TextPerif7, TextPerif8, TextPerif9, TextPerif10}
        box_Bus_comandi = New TextBox() {Text_DatoH1, Text_DatoH2, Text_DatoH3, Text_DatoH4, Text_DatoH5, Text_DatoH6, Text_DatoH7, Text_DatoH8, Text_DatoH9, Text_DatoH10}


        ' Four labels per slot, for slots 5..8 in slot order. Slot index cont1 (4..7) owns labels
        ' (cont1 - 4) * 4 to (cont1 - 4) * 4 + 3. For example, cont1 = 6 uses labels 8..11, which
        ' are Label_out_7_1 to Label_out_7_4.
        PicMemList.Add(Label_out_5_1)
        PicMemList.Add(Label_out_5_2)
        PicMemList.Add(Label_out_5_3)
        PicMemList.Add(Label_out_5_4)

        PicMemList.Add(Label_out_6_1)
        PicMemList.Add(Label_out_6_2)
        PicMemList.Add(Label_out_6_3)
        PicMemList.Add(Label_out_6_4)

        PicMemList.Add(Label_out_7_1)
        PicMemList.Add(Label_out_7_2)
        PicMemList.Add(Label_out_7_3)
        PicMemList.Add(Label_out_7_4)

        PicMemList.Add(Label_out_8_1)
        PicMemList.Add(Label_out_8_2)
        PicMemList.Add(Label_out_8_3)
        PicMemList.Add(Label_out_8_4)


        ' Covers only slots 5..8, so it is always indexed with cont1 - 4.
        Pic_periferiche = New PictureBox() {PictureBox5_A, PictureBox6_A, PictureBox7_A, PictureBox8_A}


        ' One image per bus slot, indexed like Tastiere_TIPO and Tastiere_ID. Entries 4..7 are the
        ' slots that also use Pic_periferiche and PicMemList.
        PicTastiere = New PictureBox() {PictureBox_1, PictureBox_2, PictureBox_3, PictureBox_4, PictureBox_5, PictureBox_6, PictureBox_7, PictureBox_8}

        ' Per-input state icons. The input loop clears their colour and resets each one to the
        ' alarm-off image on every load.
        PicMemin = New PictureBox() {PictureMeming1, PictureMeming2, PictureMeming3, PictureMeming4, PictureMeming5, PictureMeming6, PictureMeming7, PictureMeming8}
        ' Each PicMemoutN array is indexed by column (0..3). The loop below gives every array the
        ' same icon at a given column.
        PicMemout1 = New PictureBox() {PictureMemout1_1, PictureMemout2_1, PictureMemout3_1, PictureMemout4_1}
        PicMemout2 = New PictureBox() {PictureMemout1_2, PictureMemout2_2, PictureMemout3_2, PictureMemout4_2}
        PicMemout3 = New PictureBox() {PictureMemout1_3, PictureMemout2_3, PictureMemout3_3, PictureMemout4_3}
        PicMemout4 = New PictureBox() {PictureMemout1_4, PictureMemout2_4, PictureMemout3_4, PictureMemout4_4}
        ' Sector buttons, coloured by the sector loop: red when Settori_inseriti is set, otherwise
        ' green or orange from the time-profile test.
        BUT_settori = New Button() {Button_settore_1, Button_settore_2, Button_settore_3, Button_settore_4}
        Pic_profilo = New PictureBox() {Picture_profilo_S1, Picture_profilo_S2, Picture_profilo_S3, Picture_profilo_S4}
        ' The per-input "A" button. Its text, colour and Enabled state come only from the
        ' Ingresso_tipo branch of the input loop.
        TastoSPIA_ON = New Button() {Spia_1_on, Spia_2_on, Spia_3_on, Spia_4_on, Spia_5_on, Spia_6_on, Spia_7_on, Spia_8_on}
        TextValoreingresso = New TextBox() {Text_valore_1, Text_valore_2, Text_valore_3, Text_valore_4, Text_valore_5, Text_valore_6, Text_valore_7, Text_valore_8}
        tabella_tipo_ingressi = New TextBox() {Text_tipo_1, Text_tipo_2, Text_tipo_3, Text_tipo_4, Text_tipo_5, Text_tipo_6, Text_tipo_7, Text_tipo_8}

        ' Per-input phone and SMS buttons. The input loop gives them fixed images, whatever the
        ' stored data.
        ButTel = New Button() {ButtonTEL_1, ButtonTEL_2, ButtonTEL_3, ButtonTEL_4, ButtonTEL_5, ButtonTEL_6, ButtonTEL_7, ButtonTEL_8}
        ButSms = New Button() {ButtonSMS_1, ButtonSMS_2, ButtonSMS_3, ButtonSMS_4, ButtonSMS_5, ButtonSMS_6, ButtonSMS_7, ButtonSMS_8}
        BUT_settori = New Button() {Button_settore_1, Button_settore_2, Button_settore_3, Button_settore_4}
        ' Text_etichetta and Label_gruppo_B both receive the same Descrizione from
        ' tabella_utenti_IN, one as editable text and one as a label.
        Text_etichetta = New TextBox() {TextBox_Et_1, TextBox_Et_2, TextBox_Et_3, TextBox_Et_4, TextBox_Et_5, TextBox_Et_6, TextBox_Et_7, TextBox_Et_8}

        '----label dello stato IN---------------
        Label_start.Add(SetPar_1)
        ' Per-input caption for the pre-alarm combo. It reads "Pr/All" for switched and balanced
        ' inputs and "Set/P" for analogue ones, and turns grey when the input's controls are
        ' disabled.
        Label_start.Add(SetPar_2)
        Label_start.Add(SetPar_3)
        Label_start.Add(SetPar_4)
        Label_start.Add(SetPar_5)
        Label_start.Add(SetPar_6)
        Label_start.Add(SetPar_7)
        Label_start.Add(SetPar_8)
        '-------------------------
        '-----Etichete nome IN--------------
        Label_gruppo_A.Add(Set1)
        ' Per-input labels whose visibility and colour follow the input's state: DarkMagenta when
        ' its messages are enabled, grey when excluded or when both message flags are off.
        Label_gruppo_A.Add(Set2)
        Label_gruppo_A.Add(Set3)
        Label_gruppo_A.Add(Set4)
        Label_gruppo_A.Add(Set5)
        Label_gruppo_A.Add(Set6)
        Label_gruppo_A.Add(Set7)
        Label_gruppo_A.Add(Set8)
        '-------------------------
        '-----Etichete nome IN assegnato--------------
        Label_gruppo_B.Add(Test_I1)
        Label_gruppo_B.Add(Test_I2)
        Label_gruppo_B.Add(Test_I3)
        Label_gruppo_B.Add(Test_I4)
        Label_gruppo_B.Add(Test_I5)
        Label_gruppo_B.Add(Test_I6)
        Label_gruppo_B.Add(Test_I7)
        Label_gruppo_B.Add(Test_I8)
        '-------------------------
        '-----Etichete nome SET assegnato--------------
        Label_caso.Add(Test_S1)
        Label_caso.Add(Test_S2)
        Label_caso.Add(Test_S3)
        Label_caso.Add(Test_S4)
        '-------------------------
        '-----Etichete nome OUT assegnato--------------
        Label_out.Add(Test_OUT1)
        Label_out.Add(Test_OUT2)
        '-------------------------
        '----- messagio sms IN e IN SET e escluzione----------
        text_sms_ON = New TextBox() {SmsText1_1, SmsText2_1, SmsText3_1, SmsText4_1, SmsText5_1, SmsText6_1, SmsText7_1, SmsText8_1}
        text_mex_OFF = New TextBox() {SmsText1_2, SmsText2_2, SmsText3_2, SmsText4_2, SmsText5_2, SmsText6_2, SmsText7_2, SmsText8_2}
        '----- messagio fonia IN e IN SET e escluzione----------
        text_fonia_ON = New TextBox() {FoniaText1_1, FoniaText2_1, FoniaText3_1, FoniaText4_1, FoniaText5_1, FoniaText6_1, FoniaText7_1, FoniaText8_1}
        text_fonia_OFF = New TextBox() {FoniaText1_2, FoniaText2_2, FoniaText3_2, FoniaText4_2, FoniaText5_2, FoniaText6_2, FoniaText7_2, FoniaText8_2}
        '----bottoni per scrostamento e abilitazione mex e trasmittich e spie------------
        creatori_in = New Button() {BAbil_MEX_ESCL_1, BAbil_MEX_ESCL_2, BAbil_MEX_ESCL_3, BAbil_MEX_ESCL_4, BAbil_MEX_ESCL_5, BAbil_MEX_ESCL_6, BAbil_MEX_ESCL_7, BAbil_MEX_ESCL_8}
        BUT_mex_ON = New Button() {BAbil_MEXON_1, BAbil_MEXON_2, BAbil_MEXON_3, BAbil_MEXON_4, BAbil_MEXON_5, BAbil_MEXON_6, BAbil_MEXON_7, BAbil_MEXON_8}
        BUT_mex_OFF = New Button() {BAbil_MEXOFF_1, BAbil_MEXOFF_2, BAbil_MEXOFF_3, BAbil_MEXOFF_4, BAbil_MEXOFF_5, BAbil_MEXOFF_6, BAbil_MEXOFF_7, BAbil_MEXOFF_8}
        '-------------------------
        '----- CheckOut_Abilita vivavoce e trasmittich e spie------------
        Checkout_vivavoce = New CheckBox() {Fonia_1, Fonia_2, Fonia_3, Fonia_4, Fonia_5, Fonia_6, Fonia_7, Fonia_8}
        ' These arrays are indexed by input (0..7). The number in the array name is the sector,
        ' matching the Settore1..Settore4 columns of that input's row.
        Checkout_set1 = New CheckBox() {Settore1_1, Settore2_1, Settore3_1, Settore4_1, Settore5_1, Settore6_1, Settore7_1, Settore8_1}
        Checkout_set2 = New CheckBox() {Settore1_2, Settore2_2, Settore3_2, Settore4_2, Settore5_2, Settore6_2, Settore7_2, Settore8_2}
        Checkout_set3 = New CheckBox() {Settore1_3, Settore2_3, Settore3_3, Settore4_3, Settore5_3, Settore6_3, Settore7_3, Settore8_3}
        Checkout_set4 = New CheckBox() {Settore1_4, Settore2_4, Settore3_4, Settore4_4, Settore5_4, Settore6_4, Settore7_4, Settore8_4}
        ' SMS flag per input, from Invio_Mex. Its colour follows the same green/grey rule as the
        ' voice flag.
        Checkout_sms = New CheckBox() {Sms_1, Sms_2, Sms_3, Sms_4, Sms_5, Sms_6, Sms_7, Sms_8}
        ' The three type checkboxes of an input are set so that exactly one is checked, chosen by
        ' the Ingresso_tipo string. An excluded input or a null type leaves them as they were.
        Checkout_commutato = New CheckBox() {Commutato_1, Commutato_2, Commutato_3, Commutato_4, Commutato_5, Commutato_6, Commutato_7, Commutato_8}
        Checkout_bilanciato = New CheckBox() {Bilanciato_1, Bilanciato_2, Bilanciato_3, Bilanciato_4, Bilanciato_5, Bilanciato_6, Bilanciato_7, Bilanciato_8}
        Checkout_analogico = New CheckBox() {Analogico_1, Analogico_2, Analogico_3, Analogico_4, Analogico_5, Analogico_6, Analogico_7, Analogico_8}
        ' Indexed by input, not by output. Checkout_out1(n) is input n's link to output 1, named
        ' after tabella_OUT row 0, and Checkout_out2(n) its link to output 2, named after row 1.
        Checkout_out1 = New CheckBox() {Uscita1_1, Uscita1_2, Uscita1_3, Uscita1_4, Uscita1_5, Uscita1_6, Uscita1_7, Uscita1_8}
        Checkout_out2 = New CheckBox() {Uscita2_1, Uscita2_2, Uscita2_3, Uscita2_4, Uscita2_5, Uscita2_6, Uscita2_7, Uscita2_8}

        '-------------------------
        '------------combo preallarmi e timer-------------------------
        Box_preallarme = New ComboBox() {Preall_1, Preall_2, Preall_3, Preall_4, Preall_5, Preall_6, Preall_7, Preall_8}

        '------------bottoni telefono-----------

        btelefono = New MTGCComboBox() {Telefono1IN_1, Telefono2IN_1, Telefono3IN_1, Telefono4IN_1, Telefono5IN_1, Telefono6IN_1, Telefono7IN_1, Telefono8IN_1,
                                   Telefono1IN_2, Telefono2IN_2, Telefono3IN_2, Telefono4IN_2, Telefono5IN_2, Telefono6IN_2, Telefono7IN_2, Telefono8IN_2,
                                   Telefono1IN_3, Telefono2IN_3, Telefono3IN_3, Telefono4IN_3, Telefono5IN_3, Telefono6IN_3, Telefono7IN_3, Telefono8IN_3,
                                   Telefono1IN_4, Telefono2IN_4, Telefono3IN_4, Telefono4IN_4, Telefono5IN_4, Telefono6IN_4, Telefono7IN_4, Telefono8IN_4,
                                   Telefono1IN_5, Telefono2IN_5, Telefono3IN_5, Telefono4IN_5, Telefono5IN_5, Telefono6IN_5, Telefono7IN_5, Telefono8IN_5,
                                   Telefono1IN_6, Telefono2IN_6, Telefono3IN_6, Telefono4IN_6, Telefono5IN_6, Telefono6IN_6, Telefono7IN_6, Telefono8IN_6,
                                   Telefono1IN_7, Telefono2IN_7, Telefono3IN_7, Telefono4IN_7, Telefono5IN_7, Telefono6IN_7, Telefono7IN_7, Telefono8IN_7,
                                   Telefono1IN_8, Telefono2IN_8, Telefono3IN_8, Telefono4IN_8, Telefono5IN_8, Telefono6IN_8, Telefono7IN_8, Telefono8IN_8}

        '-------------------------
        '--------Tastiera testo Out  e attivi sms---------------------------
        Box_testo_OUT = New TextBox() {Testo_OUT_1, Testo_OUT_2, Testo_OUT_3, Testo_Out_4}
        Box_sms_OUT = New TextBox() {Attiva_Sms1, Attiva_Sms2, Attiva_Sms3, Attiva_Sms4}
        Box_timer_OUT = New ComboBox() {Timer1, Timer2}

        '-------------------------
        '--------CheckOut_tipo d'usctia---------------------------
        CheckONOFF_OUT = New CheckBox() {ONOF_1, ONOF_2}
        Checktempori_OUT = New CheckBox() {Temp_1, Temp_2}
        CheckImpulsivo_OUT = New CheckBox() {Impuls_1, Impuls_2}
        CheckSquillo_OUT = New CheckBox() {Squillo_1, Squillo_2}


        ' 160 checkboxes: 20 service messages times 8 phones, laid out message by message (entry =
        ' message index * 8 + phone - 1).
        CheckTelefono = New CheckBox() {CheckB1, CheckB2, CheckB3, CheckB4, CheckB5, CheckB6, CheckB7, CheckB8, CheckB9, CheckB10, CheckB11, CheckB12, CheckB13, CheckB14, CheckB15, CheckB16, CheckB17, CheckB18, CheckB19, CheckB20, CheckB21, CheckB22, CheckB23, CheckB24, CheckB25, CheckB26, CheckB27, CheckB28, CheckB29, CheckB30, CheckB31,
            CheckB32, CheckB33, CheckB34, CheckB35, CheckB36, CheckB37, CheckB38, CheckB39, CheckB40, CheckB41, CheckB42, CheckB43, CheckB44, CheckB45, CheckB46, CheckB47, CheckB48, CheckB49, CheckB50, CheckB51, CheckB52, CheckB53, CheckB54,
            CheckB55, CheckB56, CheckB57, CheckB58, CheckB59, CheckB60, CheckB61, CheckB62, CheckB63, CheckB64, CheckB65, CheckB66, CheckB67, CheckB68, CheckB69, CheckB70, CheckB71, CheckB72, CheckB73, CheckB74, CheckB75, CheckB76, CheckB77,
            CheckB78, CheckB79, CheckB80, CheckB81, CheckB82, CheckB83, CheckB84, CheckB85, CheckB86, CheckB87, CheckB88, CheckB89, CheckB90, CheckB91, CheckB92, CheckB93, CheckB94, CheckB95, CheckB96, CheckB97, CheckB98, CheckB99, CheckB100,
            CheckB101, CheckB102, CheckB103, CheckB104, CheckB_105, CheckB_106, CheckB_107, CheckB_108, CheckB_109, CheckB_110, CheckB_111, CheckB_112, CheckB113, CheckB114, CheckB115, CheckB116, CheckB117, CheckB118, CheckB119, CheckB120, CheckB121,
            CheckB122, CheckB123, CheckB124, CheckB125, CheckB126, CheckB127, CheckB128, CheckB129, CheckB130, CheckB131, CheckB132, CheckB133, CheckB134, CheckB135, CheckB136, CheckB137, CheckB138, CheckB139, CheckB140, CheckB141, CheckB142,
            CheckB143, CheckB144, CheckB145, CheckB146, CheckB147, CheckB148, CheckB149, CheckB150, CheckB151, CheckB152, CheckB153, CheckB154, CheckB155, CheckB156, CheckB157, CheckB158, CheckB159, CheckB160}


        '-------------------------------------------------------------
        '----TEXT BOX TESTO email sms-----------------------------------
        text_mex_service = New TextBox() {Text_mexser1, Text_mexser2, Text_mexser3, Text_mexser4, Text_mexser5, Text_mexser6, Text_mexser7, Text_mexser8, Text_mexser9, Text_mexser10, Text_mexser11, Text_mexser12, Text_mexser13, Text_mexser_14, Text_mexser15, Text_mexser16, Text_mexser17, Text_mexser18, Text_mexser19, Text_mexser20}
        ' Eight administrator slots. They are filled in row order from tabella_admin, and any slot
        ' past the last row stays empty.
        Box_utenti_intestazione = New TextBox() {Textnomeam1, Textnomeam2, Textnomeam3, Textnomeam4, Textnomeam5, Textnomeam6, Textnomeam7, Textnomeam8}
        Box_utenti_SMS_fonia = New TextBox() {Texttelam1, Texttelam2, Texttelam3, Texttelam4, Texttelam5, Texttelam6, Texttelam7, Texttelam8}

        '-------------------------
        ''------------init collegmenti ingressi e uscite setup-------------------------
        tabella_IN = Gsm_IngressiTableAdapter.GetData
        tabella_OUT = Gsm_UsciteTableAdapter.GetData
        tabella_mex_service = Azioni_GsmTableAdapter.GetData
        tabella_admin = PersonaleTableAdapter.Utenti_AdminGetDataBy
        tabella_setup = SetupTableAdapter.GetData
        ''-------------------------------------------------------------


        tabella_settori = Sicurezza_SettoriTableAdapter.ListaSettoriAkitaGetDataBy
        tabella_utenti_IN = Sicurezza_IngressiTableAdapter.GetData
        tabella_mex_azioni_interne = Azioni_Gsm_InterneTableAdapter.GetData
        '----------ricarica parametre cambio--------
        Remuve_cambio_parametri(True)
        '-----------------
        Stato_Set_ripeti_rel2.Checked = False
        '-----------------

        '----------imposta stato set di ripetizzione rel 2 -------------
        If tabella_IN.Rows.Count > 0 Then
            ' This is read before the input loop because the loop uses the checkbox to set the
            ' text and state of every Out 2 checkbox. It needs tabella_OUT to have at least two
            ' rows whenever tabella_IN has rows.
            If tabella_OUT.Rows(1).Item("Timer") = 250 Then
                Stato_Set_ripeti_rel2.Checked = True
            End If
            '---------------------------------

            For cont1 = 0 To 3

                'ALIMENTO NOMI SETTORI
                If tabella_settori.Rows.Count > 0 Then
                    If Not IsDBNull((tabella_settori.Rows(cont1).Item("Descrizione"))) Then
                        Label_caso(cont1).Text = tabella_settori.Rows(cont1).Item("Descrizione")
                    Else
                        ' Fallback name such as "Settore1", with no space, unlike the default
                        ' checkbox texts further down.
                        Label_caso(cont1).Text = "Settore" & Format(cont1 + 1, "")
                    End If

                    'ALIMENTO PROFILI ORE SETTORI
                    If tabella_settori.Rows(cont1).Item("Profilo") = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then
                        Tipo_per = False
                        ' Image paths are built from the current working directory, not the
                        ' executable folder. A missing file raises and ends the load through
                        ' chiudi.
                        Pic_profilo(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-OROLOGIOOFF.png")
                    Else
                        Tipo_per = True
                        Pic_profilo(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-OROLOGIO.png")
                    End If
                    '--------------


                End If
                '-----------------
                If Settori_inseriti(cont1) = True Then
                    BUT_settori(cont1).BackColor = Color.Red
                Else
                    If Tipo_per = False Then
                        BUT_settori(cont1).BackColor = Color.Green
                    End If
                    If Tipo_per = True Then
                        BUT_settori(cont1).BackColor = Color.Orange
                    End If
                End If
                ' Every sector button is enabled, whether or not tabella_settori returned rows.
                BUT_settori(cont1).Enabled = True
            Next

            '------aliemnto immagini---------

            For cont1 = 0 To 3
                ' The column picks the icon, always in the OFF state: 0 contactor, 1 alarm, 2
                ' voice, 3 SMS.
                Select Case cont1
                    Case 0
                        PicMemout4(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/contattoreOFF.jpg")
                        PicMemout3(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/contattoreOFF.jpg")
                        PicMemout2(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/contattoreOFF.jpg")
                        PicMemout1(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/contattoreOFF.jpg")

                    Case 1
                        PicMemout4(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/AllarmOFF.png")
                        PicMemout3(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/AllarmOFF.png")
                        PicMemout2(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/AllarmOFF.png")
                        PicMemout1(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/AllarmOFF.png")

                    Case 2
                        PicMemout4(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/FoniaOFF.png")
                        PicMemout3(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/FoniaOFF.png")
                        PicMemout2(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/FoniaOFF.png")
                        PicMemout1(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/FoniaOFF.png")


                    Case 3
                        PicMemout4(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/SmsOFF.png")
                        PicMemout3(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/SmsOFF.png")
                        PicMemout2(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/SmsOFF.png")
                        PicMemout1(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/SmsOFF.png")

                End Select
            Next

            '------------------------------------

            For cont1 = 0 To 7

                ' Cleared first so a null column leaves the box empty instead of keeping text from
                ' an earlier load.
                text_fonia_ON(cont1).Text = ""
                text_fonia_OFF(cont1).Text = ""
                text_sms_ON(cont1).Text = ""
                text_mex_OFF(cont1).Text = ""
                PicMemin(cont1).BackColor = Color.Transparent
                ' Every input icon starts at the alarm-off image on each load. Nothing later in
                ' the method changes it.
                PicMemin(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/AllarmOFF.png")

                ' When tabella_utenti_IN has any rows, it must hold at least eight, one per input.
                If tabella_utenti_IN.Rows.Count > 0 Then
                    ' Descrizione must not be null here. Unlike the sector names it has no
                    ' IsDBNull guard, and a null raises and ends the load through chiudi.
                    Text_etichetta(cont1).Text = tabella_utenti_IN.Rows(cont1).Item("Descrizione")
                    Label_gruppo_B(cont1).Text = tabella_utenti_IN.Rows(cont1).Item("Descrizione")
                End If

                '-------alimento mex azione ingresso---------------
                If Not IsDBNull(tabella_IN.Rows(cont1).Item("Mex_On")) Then
                    text_sms_ON(cont1).Text = tabella_IN.Rows(cont1).Item("Mex_On")
                End If

                If Not IsDBNull(tabella_IN.Rows(cont1).Item("Mex_Off")) Then
                    text_mex_OFF(cont1).Text = tabella_IN.Rows(cont1).Item("Mex_Off")
                End If
                '-----------------------------------------------------

                '-------alimento Fonia azione ingresso---------------
                If Not IsDBNull(tabella_IN.Rows(cont1).Item("Fonia_On")) Then
                    text_fonia_ON(cont1).Text = tabella_IN.Rows(cont1).Item("Fonia_On")
                End If

                If Not IsDBNull(tabella_IN.Rows(cont1).Item("Fonia_Off")) Then
                    text_fonia_OFF(cont1).Text = tabella_IN.Rows(cont1).Item("Fonia_Off")
                End If
                '-----------------------------------------------------
                '####-----------Attivazione check in out------------

                Checkout_vivavoce(cont1).Checked = tabella_IN.Rows(cont1).Item("Invio_fonia")
                Checkout_sms(cont1).Checked = tabella_IN.Rows(cont1).Item("Invio_Mex")
                ' Colour follows the stored flag: green when enabled, grey when not. The voice
                ' flag below uses the same rule.
                If Checkout_sms(cont1).Checked = True Then
                    Checkout_sms(cont1).ForeColor = Color.Green
                Else
                    Checkout_sms(cont1).ForeColor = Color.Gray
                End If

                If Checkout_vivavoce(cont1).Checked = True Then
                    Checkout_vivavoce(cont1).ForeColor = Color.Green
                Else
                    Checkout_vivavoce(cont1).ForeColor = Color.Gray
                End If
                ' Both are made visible for every input, before the exclusion and type branches
                ' decide whether they are enabled and which caption they show.
                Box_preallarme(cont1).Visible = True
                Label_start(cont1).Visible = True
                '######################################

                '####-----------Attivazione check in out------------
                Checkout_set1(cont1).Checked = tabella_IN.Rows(cont1).Item("Settore1")
                Checkout_set2(cont1).Checked = tabella_IN.Rows(cont1).Item("Settore2")
                Checkout_set3(cont1).Checked = tabella_IN.Rows(cont1).Item("Settore3")
                Checkout_set4(cont1).Checked = tabella_IN.Rows(cont1).Item("Settore4")
                ' Default texts, replaced below by each sector's description when it is not null.
                Checkout_set1(cont1).Text = "Settore 1"
                Checkout_set2(cont1).Text = "Settore 2"
                Checkout_set3(cont1).Text = "Settore 3"
                Checkout_set4(cont1).Text = "Settore 4"

                ' Visibility only. The colour of this label is set later by the exclusion branch
                ' or by the message-flag branch.
                Label_gruppo_A(cont1).Visible = True

                ' Every input's sector checkboxes get the names of the same four sector rows,
                ' 0..3.
                If tabella_settori.Rows.Count > 0 Then
                    If Not IsDBNull(tabella_settori.Rows(0).Item("Descrizione")) Then
                        Checkout_set1(cont1).Text = tabella_settori.Rows(0).Item("Descrizione")
                    End If
                    If Not IsDBNull(tabella_settori.Rows(1).Item("Descrizione")) Then
                        Checkout_set2(cont1).Text = tabella_settori.Rows(1).Item("Descrizione")
                    End If
                    If Not IsDBNull(tabella_settori.Rows(2).Item("Descrizione")) Then
                        Checkout_set3(cont1).Text = tabella_settori.Rows(2).Item("Descrizione")
                    End If
                    If Not IsDBNull(tabella_settori.Rows(3).Item("Descrizione")) Then
                        Checkout_set4(cont1).Text = tabella_settori.Rows(3).Item("Descrizione")
                    End If
                End If

                '######################################

                '####-----------Attivazione check in out------------
                Checkout_out1(cont1).Checked = tabella_IN.Rows(cont1).Item("Invio_Out1")
                Checkout_out2(cont1).Checked = tabella_IN.Rows(cont1).Item("Invio_Out2")
                Checkout_out1(cont1).Text = "Out 1"
                Checkout_out2(cont1).Text = "Out 2"

                ' While the repeat-sectors mode (Timer 250) is on, Out 2 is relabelled and locked.
                ' Otherwise it shows the output name and is enabled again.
                If tabella_OUT.Rows.Count > 0 Then
                    ' Out 1 takes its name from output row 0 and Out 2 from row 1. With a null
                    ' name the texts "Out 1" and "Out 2" set just above remain.
                    If Not IsDBNull(tabella_OUT.Rows(0).Item("Nome_Uscita")) Then
                        Checkout_out1(cont1).Text = tabella_OUT.Rows(0).Item("Nome_Uscita")
                    End If
                    If Not IsDBNull(tabella_OUT.Rows(1).Item("Nome_Uscita")) Then
                        If Stato_Set_ripeti_rel2.Checked = True Then
                            Checkout_out2(cont1).Text = "Segue Settori S1-S2-S3-S4"
                            Checkout_out2(cont1).Enabled = False
                        Else
                            Checkout_out2(cont1).Enabled = True
                            Checkout_out2(cont1).Text = tabella_OUT.Rows(1).Item("Nome_Uscita")
                        End If
                    End If
                End If
                '######################################
                '--------Abilita Esclusione------
                If tabella_IN.Rows(cont1).Item("Escluso") = True Then
                    Label_gruppo_B(cont1).ForeColor = Color.DarkGray


                    TastoSPIA_ON(cont1).BackColor = Color.Goldenrod
                    creatori_in(cont1).BackColor = Color.Goldenrod
                    creatori_in(cont1).ForeColor = Color.MidnightBlue
                    creatori_in(cont1).Text = "Escluso"
                    BUT_mex_ON(cont1).Enabled = False
                    BUT_mex_OFF(cont1).Enabled = False


                    Checkout_vivavoce(cont1).Enabled = False
                    Checkout_sms(cont1).Enabled = False
                    Checkout_set1(cont1).Enabled = False
                    Checkout_set2(cont1).Enabled = False
                    Checkout_set3(cont1).Enabled = False
                    Checkout_set4(cont1).Enabled = False
                    Checkout_commutato(cont1).Enabled = False
                    Checkout_bilanciato(cont1).Enabled = False
                    Checkout_analogico(cont1).Enabled = False
                    Checkout_out1(cont1).Enabled = False
                    Checkout_out2(cont1).Enabled = False

                    Box_preallarme(cont1).Enabled = False
                    Label_start(cont1).ForeColor = Color.Gray
                    Label_gruppo_A(cont1).ForeColor = Color.Gray

                    BUT_mex_ON(cont1).BackColor = Color.LightGray
                    BUT_mex_OFF(cont1).BackColor = Color.LightGray


                Else
                    '###########################################
                    creatori_in(cont1).BackColor = Color.LightGray
                    creatori_in(cont1).ForeColor = Color.Green
                    creatori_in(cont1).Text = "Attivo"


                    ' With a null Ingresso_tipo, the type, pre-alarm and message-button settings
                    ' below are all skipped and keep their previous state.
                    If Not IsDBNull(tabella_IN.Rows(cont1).Item("Ingresso_tipo")) Then

                        '-------alimento tipo a impulsi---------------------

                        Select Case tabella_IN.Rows(cont1).Item("Ingresso_tipo")

                            Case "Commutato"
                                Label_gruppo_B(cont1).ForeColor = Color.Navy
                                tabella_tipo_ingressi(cont1).Text = "Commutato"
                                TextValoreingresso(cont1).Text = ""
                                TastoSPIA_ON(cont1).Enabled = False
                                TastoSPIA_ON(cont1).Text = ""
                                TastoSPIA_ON(cont1).BackColor = Color.Gray
                                Checkout_commutato(cont1).Checked = True
                                Checkout_bilanciato(cont1).Checked = False
                                Checkout_analogico(cont1).Checked = False


                                Checkout_commutato(cont1).ForeColor = Color.Blue
                                Checkout_bilanciato(cont1).ForeColor = Color.Gray
                                Checkout_analogico(cont1).ForeColor = Color.Gray
                                ' Pre-alarm list: index 0 is "----", then six entries from 00:10
                                ' to 01:00. Preallarme must therefore be 0..6 for this type.
                                Label_start(cont1).Text = "Pr/All"
                                Box_preallarme(cont1).Items.Clear()
                                Box_preallarme(cont1).Items.Add("----")
                                Box_preallarme(cont1).Items.Add("00:10")
                                Box_preallarme(cont1).Items.Add("00:20")
                                Box_preallarme(cont1).Items.Add("00:30")
                                Box_preallarme(cont1).Items.Add("00:40")
                                Box_preallarme(cont1).Items.Add("00:50")
                                Box_preallarme(cont1).Items.Add("01:00")

                                '-----------------------------------------
                                Box_preallarme(cont1).SelectedIndex = tabella_IN.Rows(cont1).Item("Preallarme")

                            Case "Bilanciato"

                                Label_gruppo_B(cont1).ForeColor = Color.Navy
                                tabella_tipo_ingressi(cont1).Text = "Bilanciato"
                                TextValoreingresso(cont1).Text = ""
                                TastoSPIA_ON(cont1).Enabled = False
                                TastoSPIA_ON(cont1).Text = ""
                                TastoSPIA_ON(cont1).BackColor = Color.Gray
                                Checkout_commutato(cont1).Checked = False
                                Checkout_bilanciato(cont1).Checked = True
                                Checkout_analogico(cont1).Checked = False


                                Checkout_commutato(cont1).ForeColor = Color.Gray
                                Checkout_bilanciato(cont1).ForeColor = Color.Blue
                                Checkout_analogico(cont1).ForeColor = Color.Gray

                                ' Same seven entries as Commutato, so Preallarme must be 0..6.
                                Label_start(cont1).Text = "Pr/All"
                                Box_preallarme(cont1).Items.Clear()
                                Box_preallarme(cont1).Items.Add("----")
                                Box_preallarme(cont1).Items.Add("00:10")
                                Box_preallarme(cont1).Items.Add("00:20")
                                Box_preallarme(cont1).Items.Add("00:30")
                                Box_preallarme(cont1).Items.Add("00:40")
                                Box_preallarme(cont1).Items.Add("00:50")
                                Box_preallarme(cont1).Items.Add("01:00")

                                '-----------------------------------------
                                Box_preallarme(cont1).SelectedIndex = tabella_IN.Rows(cont1).Item("Preallarme")


                            Case "Analogico"
                                Label_gruppo_B(cont1).ForeColor = Color.Navy
                                tabella_tipo_ingressi(cont1).Text = "Analogico"
                                TextValoreingresso(cont1).Text = ""
                                ' Only analogue inputs get the enabled "A" button; the other two
                                ' types grey it out.
                                TastoSPIA_ON(cont1).Enabled = True
                                TastoSPIA_ON(cont1).BackColor = Color.LightCyan
                                TastoSPIA_ON(cont1).Text = "A"
                                Checkout_commutato(cont1).Checked = False
                                Checkout_bilanciato(cont1).Checked = False
                                Checkout_analogico(cont1).Checked = True

                                Checkout_commutato(cont1).ForeColor = Color.Gray
                                Checkout_bilanciato(cont1).ForeColor = Color.Gray
                                Checkout_analogico(cont1).ForeColor = Color.Blue
                                ' The same Preallarme column is used as a set point here. Index 0
                                ' is "----" and indexes 1..7 run from -5° to 40°, so Preallarme
                                ' must be 0..7. For example, Preallarme 4 selects "10°".
                                Label_start(cont1).Text = "Set/P"
                                Box_preallarme(cont1).Items.Clear()
                                Box_preallarme(cont1).Items.Add("----")
                                Box_preallarme(cont1).Items.Add("-5°")
                                Box_preallarme(cont1).Items.Add("0°")
                                Box_preallarme(cont1).Items.Add("5°")
                                Box_preallarme(cont1).Items.Add("10°")
                                Box_preallarme(cont1).Items.Add("20°")
                                Box_preallarme(cont1).Items.Add("30°")
                                Box_preallarme(cont1).Items.Add("40°")
                                '-----------------------------------------
                                Box_preallarme(cont1).SelectedIndex = tabella_IN.Rows(cont1).Item("Preallarme")

                        End Select
                        '-------------------------------------------------------

                        If tabella_IN.Rows(cont1).Item("Abilita_mex_on") = False And tabella_IN.Rows(cont1).Item("Abilita_mex_off") = False Then

                            Checkout_vivavoce(cont1).Enabled = False
                            Checkout_sms(cont1).Enabled = False
                            Checkout_set1(cont1).Enabled = False
                            Checkout_set2(cont1).Enabled = False
                            Checkout_set3(cont1).Enabled = False
                            Checkout_set4(cont1).Enabled = False
                            Checkout_commutato(cont1).Enabled = False
                            Checkout_bilanciato(cont1).Enabled = False
                            Checkout_analogico(cont1).Enabled = False
                            Checkout_out1(cont1).Enabled = False
                            Checkout_out2(cont1).Enabled = False
                            Box_preallarme(cont1).Enabled = False
                            Label_start(cont1).ForeColor = Color.Gray
                            Label_gruppo_A(cont1).ForeColor = Color.Gray


                        Else
                            Checkout_vivavoce(cont1).Enabled = True
                            Checkout_sms(cont1).Enabled = True
                            Checkout_set1(cont1).Enabled = True
                            Checkout_set2(cont1).Enabled = True
                            Checkout_set3(cont1).Enabled = True
                            Checkout_set4(cont1).Enabled = True
                            Checkout_commutato(cont1).Enabled = True
                            Checkout_bilanciato(cont1).Enabled = True
                            Checkout_analogico(cont1).Enabled = True
                            Checkout_out1(cont1).Enabled = True
                            Checkout_out2(cont1).Enabled = True
                            Box_preallarme(cont1).Enabled = True
                            Label_start(cont1).ForeColor = Color.DarkGreen
                            Label_gruppo_A(cont1).ForeColor = Color.DarkMagenta

                        End If
                        ' Each flag sets its own button independently of the other: closing shows
                        ' red "Attivo chiusura", opening shows green "Attivo apertura", and a
                        ' False flag shows grey "Non Attivo".
                        If tabella_IN.Rows(cont1).Item("Abilita_mex_on") = False Then
                            BUT_mex_ON(cont1).BackColor = Color.LightGray
                            BUT_mex_ON(cont1).ForeColor = Color.Gray
                            BUT_mex_ON(cont1).Text = "Non Attivo"
                        Else
                            BUT_mex_ON(cont1).BackColor = Color.Red
                            BUT_mex_ON(cont1).ForeColor = Color.Gainsboro
                            BUT_mex_ON(cont1).Text = "Attivo chiusura"
                        End If
                        If tabella_IN.Rows(cont1).Item("Abilita_mex_off") = False Then
                            BUT_mex_OFF(cont1).BackColor = Color.LightGray
                            BUT_mex_OFF(cont1).ForeColor = Color.Gray
                            BUT_mex_OFF(cont1).Text = "Non Attivo"
                        Else
                            BUT_mex_OFF(cont1).BackColor = Color.Green
                            BUT_mex_OFF(cont1).ForeColor = Color.Gainsboro
                            BUT_mex_OFF(cont1).Text = "Attivo apertura"
                        End If
                    End If
                End If


                ' Reset for every input on each load, whatever the stored data.
                ButTel(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/FoniaOFF.png")
                ButSms(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/SmsON.png")
                ' UtentiSMS(cont1) is set True for every input on each load, to match the SMS-on
                ' image just set.
                UtentiSMS(cont1) = True

                ' The phone list is fetched again for each input and given a placeholder row at
                ' index 0, so SelectedIndex 0 means no user in that slot. The eight combos of one
                ' input share this table instance.
                tabella_testo_utenti_rotolo = PersonaleTableAdapter.UtentiRotoloGsm_GetBy
                contatore_IN_OUT = tabella_testo_utenti_rotolo.NewRow()
                contatore_IN_OUT("Telefono") = "---"
                contatore_IN_OUT("Intestazione") = "Nessun Utente"
                tabella_testo_utenti_rotolo.Rows.InsertAt(contatore_IN_OUT, 0)

                ' Phones 1..8 of this input map to btelefono entries 8 * cont1 to 8 * cont1 + 7
                ' and to columns Sms1..Sms8. For example, cont1 = 1 with utenti = 8 uses entry 15
                ' and column Sms8.
                For utenti = 1 To 8
                    ' Text and items are cleared before the new source table is assigned, so
                    ' nothing from an earlier load remains in the combo.
                    btelefono(8 * cont1 + utenti - 1).Text = ""
                    btelefono(8 * cont1 + utenti - 1).Items.Clear()
                    btelefono(8 * cont1 + utenti - 1).LoadingType = MTGCComboBox.CaricamentoCombo.DaDatatable
                    ' The combo is given three columns from the phone table; ID_Personale is also
                    ' set as ValueMember, the key the stored Sms values are matched against.
                    btelefono(8 * cont1 + utenti - 1).SourceDataString = New String() {"Telefono", "Intestazione", "ID_Personale"}
                    btelefono(8 * cont1 + utenti - 1).SourceDataTable = tabella_testo_utenti_rotolo
                    btelefono(8 * cont1 + utenti - 1).ValueMember = "ID_Personale"
                    btelefono(8 * cont1 + utenti - 1).BackColor = Color.LightBlue

                    ' Sms1..Sms8 hold the ID_Personale chosen for phones 1..8; a null column
                    ' selects the placeholder.
                    If Not IsDBNull(tabella_IN.Rows(cont1).Item("Sms" & Format(utenti, ""))) Then
                        ' The stored Sms value is an ID_Personale, matched through ValueMember.
                        ' The placeholder row's ID_Personale is never set here.
                        btelefono(8 * cont1 + utenti - 1).SelectedValue = tabella_IN.Rows(cont1).Item("Sms" & Format(utenti, ""))

                    Else
                        btelefono(8 * cont1 + utenti - 1).SelectedIndex = 0

                    End If
                Next
                '-------------------------

            Next
        End If

        '-----ALIMENTRO NUMERR DEGLI AMINISTRATORI RICERCA GESTORE---------
        '**************************************************************************************************
        Gestore.Text = ""
        Numero_admin.Text = ""
        Pin.Text = ""
        Durata_mex.Text = ""
        Ciclo_mex.Text = ""
        Text_Numerocredi.Text = ""
        Text_mex_cred.Text = ""
        Text_mex_gest1.Text = ""
        Text_mex_gest2.Text = ""
        Text_mex_gest3.Text = ""

        IP_Local.Text = ""
        IP_Public.Text = ""
        Text_Apn.Text = ""
        Text_Apn_user.Text = ""
        Text_Apn_pass.Text = ""

        ' The power and battery images start in their OFF state on every load, and this method
        ' never changes them afterwards.
        Picture_presa.BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/presa220OFF.png")
        PictureBatteria.BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/BatteriaOFF.png")

        ''-------------ALIMENTO._______________________________________________________________________________
        '**************************************************************************************************
        For cont1 = 0 To 7
            ' Slots 1..4 (cont1 0..3) get ID cont1 * 2 + 5, giving 5, 7, 9, 11. Slots 5..8 get
            ' cont1 * 4 - 3, giving 13, 17, 21, 25, which are the first Periferica numbers of the
            ' OUT groups decoded further down. A null type gives type 0 and ID 0.
            If Not IsDBNull(tabella_setup.Rows(0).Item("TipoTastiera" & Format(cont1 + 1, ""))) Then

                ' TipoTastiera1..TipoTastiera8 of setup row 0 give the type of slots 1..8.
                ' Tastiere_ID is derived from the slot position alone, not from the stored data.
                Tastiere_TIPO(cont1) = tabella_setup.Rows(0).Item("TipoTastiera" & Format(cont1 + 1, ""))
                If cont1 >= 0 And cont1 <= 3 Then
                    Tastiere_ID(cont1) = (cont1 * 2) + 5

                Else
                    Tastiere_ID(cont1) = (cont1 * 4) - 3
                End If

            Else
                Tastiere_TIPO(cont1) = 0
                Tastiere_ID(cont1) = 0

            End If

            ' Types 3 to 6, 10 and 11, and any value not listed, leave the slot's images and
            ' labels as they were.
            Select Case Tastiere_TIPO(cont1)

                Case 0 'NESSUNA
                    ' A slot with no device loses its image, and its label reads "Nessuna ID --"
                    ' instead of a type and ID.
                    PicTastiere(cont1).BackgroundImage = Nothing
                    ' Only slots 5..8 have a peripheral icon and memory labels to clear.
                    If cont1 > 3 Then Pic_periferiche(cont1 - 4).BackgroundImage = Nothing
                    Lista_out_in_comando(cont1).Text = "Nessuna ID --"

                    If cont1 > 3 Then
                        PicMemList((cont1 - 4) * 4 + 0).ForeColor = Color.WhiteSmoke
                        PicMemList((cont1 - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        PicMemList((cont1 - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        PicMemList((cont1 - 4) * 4 + 3).ForeColor = Color.WhiteSmoke
                    End If


                ' Types 12 and 15 touch only PicTastiere and Lista_out_in_comando, so unlike the
                ' relay and climate types they can appear in any of the eight slots.
                Case 12 'lettore ID
                    PicTastiere(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/LPEON.png")
                    ' The label shows the derived ID. For example, a reader in slot index 2 reads
                    ' "Lettore ID 9".
                    Lista_out_in_comando(cont1).Text = "Lettore ID " & Format(Tastiere_ID(cont1), "")

                Case 15 'tastiere
                    PicTastiere(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/CODAON.png")
                    Lista_out_in_comando(cont1).Text = "Tastiera ID " & Format(Tastiere_ID(cont1), "")


                ' Types 1, 2, 7, 8 and 9 index Pic_periferiche and PicMemList with cont1 - 4, so
                ' they must only appear in slots 5..8. In slots 1..4 the negative index raises and
                ' ends the load through chiudi.
                Case 1 'Rel02
                    PicTastiere(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/REL2ON.png")
                    Pic_periferiche(cont1 - 4).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-INGRANAGGI.png")
                    ' Green marks the outputs the device provides: two for Rel 02, four for Rel
                    ' 04, and one for the automation and climate types.
                    PicMemList((cont1 - 4) * 4 + 0).ForeColor = Color.Green
                    PicMemList((cont1 - 4) * 4 + 1).ForeColor = Color.Green
                    PicMemList((cont1 - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                    PicMemList((cont1 - 4) * 4 + 3).ForeColor = Color.WhiteSmoke
                    Lista_out_in_comando(cont1).Text = "Rel 02 ID " & Format(Tastiere_ID(cont1), "")

                Case 2 'Rel04
                    PicTastiere(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/REL4-8ON.png")
                    Pic_periferiche(cont1 - 4).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-INGRANAGGI.png")
                    PicMemList((cont1 - 4) * 4 + 0).ForeColor = Color.Green
                    PicMemList((cont1 - 4) * 4 + 1).ForeColor = Color.Green
                    PicMemList((cont1 - 4) * 4 + 2).ForeColor = Color.Green
                    PicMemList((cont1 - 4) * 4 + 3).ForeColor = Color.Green
                    Lista_out_in_comando(cont1).Text = "Rel 04 ID " & Format(Tastiere_ID(cont1), "")


                Case 7 'Aut1
                    PicTastiere(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/AUTON.png")
                    Pic_periferiche(cont1 - 4).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-AUTOMAZIONE.png")
                    PicMemList((cont1 - 4) * 4 + 0).ForeColor = Color.Green
                    PicMemList((cont1 - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                    PicMemList((cont1 - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                    PicMemList((cont1 - 4) * 4 + 3).ForeColor = Color.WhiteSmoke
                    Lista_out_in_comando(cont1).Text = "Aut 02 ID " & Format(Tastiere_ID(cont1), "")

                Case 8 'Clima
                    PicTastiere(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/CLIMAON.png")
                    Pic_periferiche(cont1 - 4).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-CLIMA.png")
                    PicMemList((cont1 - 4) * 4 + 0).ForeColor = Color.Green
                    PicMemList((cont1 - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                    PicMemList((cont1 - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                    PicMemList((cont1 - 4) * 4 + 3).ForeColor = Color.WhiteSmoke
                    Lista_out_in_comando(cont1).Text = "Clima 03 ID " & Format(Tastiere_ID(cont1), "")

                Case 9 'Grado
                    PicTastiere(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/GRADOON.png")
                    Pic_periferiche(cont1 - 4).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-CLIMA.png")
                    PicMemList((cont1 - 4) * 4 + 0).ForeColor = Color.Green
                    PicMemList((cont1 - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                    PicMemList((cont1 - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                    PicMemList((cont1 - 4) * 4 + 3).ForeColor = Color.WhiteSmoke
                    Lista_out_in_comando(cont1).Text = "Grado ID " & Format(Tastiere_ID(cont1), "")

                Case 3

                Case 4

                Case 5

                Case 6

                Case 10

                Case 11

            End Select

        Next

        '--------------
        Dim MyHost As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
        For Each oneUp As System.Net.IPAddress In MyHost.AddressList
            CON_LAN = oneUp.ToString
            IP_Local.Text = CON_LAN
        Next

        ' CON_WAN and IP_Public take the same value. IP_Public was cleared above, so it shows
        ' nothing else before this assignment.
        CON_WAN = PublicIP()
        IP_Public.Text = CON_WAN

        ' The handler is detached while the stored value is written, so loading does not run
        ' IP_Port_TextChanged. The Bluetooth name, passwords, Ricerca_Numero and Scegli_settimana
        ' below use the same pattern.
        RemoveHandler IP_Port.TextChanged, AddressOf Me.IP_Port_TextChanged
        ' Cleared before the null check, so a null Porta_lan leaves the box empty and CON_PORT
        ' unchanged.
        IP_Port.Text = ""
        If Not IsDBNull(tabella_setup.Rows(0).Item("Porta_lan")) Then
            ' Format with an empty format string turns the stored port number into text.
            IP_Port.Text = Format(tabella_setup.Rows(0).Item("Porta_lan"), "")
            ' CON_PORT takes the formatted text, not the raw column value, so it matches exactly
            ' what the box shows.
            CON_PORT = IP_Port.Text
        End If
        AddHandler IP_Port.TextChanged, AddressOf Me.IP_Port_TextChanged

        RemoveHandler Pin_blutooth.TextChanged, AddressOf Me.Pin_blutooth_TextChanged


        ' Same clear-then-fill pattern: a null Nome_Blutooth leaves the box empty.
        Pin_blutooth.Text = ""
        If Not IsDBNull(tabella_setup.Rows(0).Item("Nome_Blutooth")) Then
            Pin_blutooth.Text = tabella_setup.Rows(0).Item("Nome_Blutooth")
        End If
        AddHandler Pin_blutooth.TextChanged, AddressOf Me.Pin_blutooth_TextChanged

        ' These three boxes are not cleared first, so a null column keeps the previous text.
        If Not IsDBNull(tabella_setup.Rows(0).Item("Gsm_durata_mex_audio")) Then
            Text_durata_mex.Text = tabella_setup.Rows(0).Item("Gsm_durata_mex_audio")
        End If

        If Not IsDBNull(tabella_setup.Rows(0).Item("Gsm_cicli_chiamata_audio")) Then
            Text_ciclo_mex.Text = tabella_setup.Rows(0).Item("Gsm_cicli_chiamata_audio")
        End If

        If Not IsDBNull(tabella_setup.Rows(0).Item("Tempo_uscita_settori")) Then
            Text_Tempo_uscita.Text = tabella_setup.Rows(0).Item("Tempo_uscita_settori")
        End If

        ' All five password handlers are detached before any box is cleared, because clearing also
        ' changes Text.
        RemoveHandler Password_1.TextChanged, AddressOf Me.Password_1_TextChanged
        RemoveHandler Password_2.TextChanged, AddressOf Me.Password_2_TextChanged
        RemoveHandler Password_3.TextChanged, AddressOf Me.Password_3_TextChanged
        RemoveHandler Password_3_BT.TextChanged, AddressOf Me.Password_3_BT_TextChanged
        RemoveHandler Password_4.TextChanged, AddressOf Me.Password_4_TextChanged

        ' All five boxes are emptied first, so a null password column leaves its box blank instead
        ' of keeping an earlier value.
        Password_1.Text = ""
        Password_2.Text = ""
        Password_3.Text = ""
        Password_3_BT.Text = ""
        Password_4.Text = ""
        If Not IsDBNull(tabella_setup.Rows(0).Item("Password1")) Then
            Password_1.Text = tabella_setup.Rows(0).Item("Password1")
        End If
        If Not IsDBNull(tabella_setup.Rows(0).Item("Password2")) Then
            Password_2.Text = tabella_setup.Rows(0).Item("Password2")
        End If
        If Not IsDBNull(tabella_setup.Rows(0).Item("Password3")) Then
            Password_3.Text = tabella_setup.Rows(0).Item("Password3")
        End If
        'ripetto per porblow con controllo password sempre visibile
        If Not IsDBNull(tabella_setup.Rows(0).Item("Password3")) Then
            Password_3_BT.Text = tabella_setup.Rows(0).Item("Password3")
        End If

        ''________________________________________________________________________________________________________

        If Not IsDBNull(tabella_setup.Rows(0).Item("Password4")) Then
            Password_4.Text = tabella_setup.Rows(0).Item("Password4")
        End If
        AddHandler Password_1.TextChanged, AddressOf Me.Password_1_TextChanged
        AddHandler Password_2.TextChanged, AddressOf Me.Password_2_TextChanged
        AddHandler Password_3.TextChanged, AddressOf Me.Password_3_TextChanged
        AddHandler Password_3_BT.TextChanged, AddressOf Me.Password_3_BT_TextChanged
        AddHandler Password_4.TextChanged, AddressOf Me.Password_4_TextChanged

        '---------------------------------

        'NUOVI UTENTI
        For cont1 = 0 To 7

            'alimenta uutenti nomi---------
            Box_utenti_nome(cont1).Text = ""
            ' User numbers are 1-based: box cont1 shows the heading of GSM user cont1 + 1.
            If Not IsNothing(PersonaleTableAdapter.Restituisce_intestazione_GSM(cont1 + 1)) Then
                Box_utenti_nome(cont1).Text = PersonaleTableAdapter.Restituisce_intestazione_GSM(cont1 + 1)
            End If

        Next
        'COMPILA STATO SET NELLE UTENTI
        x = 0
        Pass1_S1.Checked = False
        Pass1_S2.Checked = False
        Pass1_S3.Checked = False
        Pass1_S4.Checked = False
        Label_S1_1.ForeColor = Color.Green
        Label_S2_1.ForeColor = Color.Green
        Label_S3_1.ForeColor = Color.Green
        Label_S4_1.ForeColor = Color.Green
        If Not IsDBNull(tabella_setup.Rows(0).Item("Azione_CodPass1")) Then
            x = tabella_setup.Rows(0).Item("Azione_CodPass1")

            ' A nonzero And result counts as True.
            If (x And 4) Then
                Pass1_S1.Checked = True
                Label_S1_1.ForeColor = Color.Red
            End If
            If (x And 8) Then
                Pass1_S2.Checked = True
                Label_S2_1.ForeColor = Color.Red
            End If
            If (x And 16) Then
                Pass1_S3.Checked = True
                Label_S3_1.ForeColor = Color.Red
            End If
            If (x And 32) Then
                Pass1_S4.Checked = True
                Label_S4_1.ForeColor = Color.Red
            End If
        End If
        ' Password 2 uses the same bit layout on Azione_CodPass2. For example, x = 40 sets 8 and
        ' 32, which checks S2 and S4.
        x = 0
        Pass2_S1.Checked = False
        Pass2_S2.Checked = False
        Pass2_S3.Checked = False
        Pass2_S4.Checked = False
        Label_S1_2.ForeColor = Color.Green
        Label_S2_2.ForeColor = Color.Green
        Label_S3_2.ForeColor = Color.Green
        Label_S4_2.ForeColor = Color.Green
        If Not IsDBNull(tabella_setup.Rows(0).Item("Azione_CodPass2")) Then
            x = tabella_setup.Rows(0).Item("Azione_CodPass2")
            If (x And 4) Then
                Pass2_S1.Checked = True
                Label_S1_2.ForeColor = Color.Red
            End If
            If (x And 8) Then
                Pass2_S2.Checked = True
                Label_S2_2.ForeColor = Color.Red
            End If
            If (x And 16) Then
                Pass2_S3.Checked = True
                Label_S3_2.ForeColor = Color.Red
            End If
            If (x And 32) Then
                Pass2_S4.Checked = True
                Label_S4_2.ForeColor = Color.Red
            End If
        End If
        ' Password 3 follows the same rule on Azione_CodPass3. A null column leaves all four
        ' unchecked and green.
        x = 0
        Pass3_S1.Checked = False
        Pass3_S2.Checked = False
        Pass3_S3.Checked = False
        Pass3_S4.Checked = False
        Label_S1_3.ForeColor = Color.Green
        Label_S2_3.ForeColor = Color.Green
        Label_S3_3.ForeColor = Color.Green
        Label_S4_3.ForeColor = Color.Green
        If Not IsDBNull(tabella_setup.Rows(0).Item("Azione_CodPass3")) Then
            x = tabella_setup.Rows(0).Item("Azione_CodPass3")
            If (x And 4) Then
                Pass3_S1.Checked = True
                Label_S1_3.ForeColor = Color.Red
            End If
            If (x And 8) Then
                Pass3_S2.Checked = True
                Label_S2_3.ForeColor = Color.Red
            End If
            If (x And 16) Then
                Pass3_S3.Checked = True
                Label_S3_3.ForeColor = Color.Red
            End If
            If (x And 32) Then
                Pass3_S4.Checked = True
                Label_S4_3.ForeColor = Color.Red
            End If
        End If
        ' Password 4 follows the same rule on Azione_CodPass4. x = 60 sets all four bits and
        ' checks every sector.
        x = 0
        Pass4_S1.Checked = False
        Pass4_S2.Checked = False
        Pass4_S3.Checked = False
        Pass4_S4.Checked = False
        Label_S1_4.ForeColor = Color.Green
        Label_S2_4.ForeColor = Color.Green
        Label_S3_4.ForeColor = Color.Green
        Label_S4_4.ForeColor = Color.Green
        If Not IsDBNull(tabella_setup.Rows(0).Item("Azione_CodPass4")) Then
            x = tabella_setup.Rows(0).Item("Azione_CodPass4")
            If (x And 4) Then
                Pass4_S1.Checked = True
                Label_S1_4.ForeColor = Color.Red
            End If
            If (x And 8) Then
                Pass4_S2.Checked = True
                Label_S2_4.ForeColor = Color.Red
            End If
            If (x And 16) Then
                Pass4_S3.Checked = True
                Label_S3_4.ForeColor = Color.Red
            End If
            If (x And 32) Then
                Pass4_S4.Checked = True
                Label_S4_4.ForeColor = Color.Red
            End If
        End If
        '--------------------------------------
        RemoveHandler Ricerca_Numero.SelectedIndexChanged, AddressOf Me.Ricerca_Numero_SelectedIndexChanged
        ' A placeholder row "Nessun Numero" goes in at index 0, and SelectedIndex -1 leaves the
        ' search box empty. The handler is detached so this reset does not trigger a lookup.
        tabella_ricerca_numero = PersonaleTableAdapter.Utenti_AdminGetDataBy
        contatore_IN_OUT = tabella_ricerca_numero.NewRow()
        contatore_IN_OUT("Telefono") = "Nessun Numero"
        tabella_ricerca_numero.Rows.InsertAt(contatore_IN_OUT, 0)
        Ricerca_Numero.Text = ""
        Ricerca_Numero.Items.Clear()
        Ricerca_Numero.LoadingType = MTGCComboBox.CaricamentoCombo.DaDatatable
        Ricerca_Numero.SourceDataString = New String() {"Telefono", "Intestazione", "ID_Personale"}
        Ricerca_Numero.SourceDataTable = tabella_ricerca_numero
        Ricerca_Numero.ValueMember = "ID_Personale"
        Ricerca_Numero.SelectedIndex = -1
        AddHandler Ricerca_Numero.SelectedIndexChanged, AddressOf Me.Ricerca_Numero_SelectedIndexChanged
        ' A Gestore of 0 means no carrier from the list, and the fields then come from
        ' Gestore_letto. When a carrier is set, its lookup must return at least one row.
        If Not IsDBNull(tabella_setup.Rows(0).Item("Gestore")) AndAlso tabella_setup.Rows(0).Item("Gestore") <> 0 Then
            ' Only row 0 of the lookup is read. Each of its columns is checked for null
            ' separately, so a null column leaves that box at the empty text set earlier.
            tabella_gestori = Gsm_GestoriTableAdapter.Gestori_SelGetDataBy(tabella_setup.Rows(0).Item("Gestore"))
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Nome")) Then
                Gestore.Text = tabella_gestori.Rows(0).Item("Nome")
            End If
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Numero_Amministratore")) Then
                Numero_admin.Text = tabella_gestori.Rows(0).Item("Numero_Amministratore")
            End If
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Numero_ric_credito")) Then
                Text_Numerocredi.Text = tabella_gestori.Rows(0).Item("Numero_ric_credito")
            End If
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Mex_richiesta_credito")) Then
                Text_mex_cred.Text = tabella_gestori.Rows(0).Item("Mex_richiesta_credito")
            End If
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Numero_centro_mes1")) Then
                Text_mex_gest1.Text = tabella_gestori.Rows(0).Item("Numero_centro_mes1")
            End If
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Numero_centro_mes2")) Then
                Text_mex_gest2.Text = tabella_gestori.Rows(0).Item("Numero_centro_mes2")
            End If
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Numero_centro_mes3")) Then
                Text_mex_gest3.Text = tabella_gestori.Rows(0).Item("Numero_centro_mes3")
            End If
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Apn")) Then
                Text_Apn.Text = tabella_gestori.Rows(0).Item("Apn")
            End If
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Apn_User")) Then
                Text_Apn_user.Text = tabella_gestori.Rows(0).Item("Apn_User")
            End If
            If Not IsDBNull(tabella_gestori.Rows(0).Item("Apn_Pass")) Then
                Text_Apn_pass.Text = tabella_gestori.Rows(0).Item("Apn_Pass")
            End If
        Else
            ' Gestore_letto order: 0 credit number, 1 credit message, 2 administrator number, 3..5
            ' message centres 1..3, 6 APN, 7 APN user, 8 APN password.
            Gestore.Text = "Non in Lista"
            ' Gestore_letto must hold at least nine entries, 0..8. They are copied as they are,
            ' with no null or empty check.
            Text_Numerocredi.Text = Gestore_letto(0)
            Text_mex_cred.Text = Gestore_letto(1)
            Numero_admin.Text = Gestore_letto(2)
            Text_mex_gest1.Text = Gestore_letto(3)
            Text_mex_gest2.Text = Gestore_letto(4)
            Text_mex_gest3.Text = Gestore_letto(5)
            Text_Apn.Text = Gestore_letto(6)
            Text_Apn_user.Text = Gestore_letto(7)
            Text_Apn_pass.Text = Gestore_letto(8)
        End If
        ' Closes the pair opened before the input section; the (False) pair brackets the output
        ' section that follows.
        Add_cambio_parametri(True)
        Remuve_cambio_parametri(False)

        'OUT
        Test_OUT1.Text = ""
        Test_OUT2.Text = ""
        Testo_OUT_1.Text = ""
        Testo_OUT_2.Text = ""
        Testo_OUT_3.Text = ""
        Testo_Out_4.Text = ""
        Attiva_Sms1.Text = ""
        Attiva_Sms2.Text = ""
        Attiva_Sms3.Text = ""
        Attiva_Sms4.Text = ""

        ' Output rows 0 and 1 carry the full settings; rows 2 and 3 carry only a name and command
        ' text.
        If tabella_OUT.Rows.Count > 0 Then
            ' Rows 0 and 1 are read by position. Their controls use index cont1 in the two-element
            ' arrays Label_out, Box_timer_OUT and the output type checkboxes.
            For cont1 = 0 To 1
                If Not IsDBNull(tabella_OUT.Rows(cont1).Item("Nome_Uscita")) Then
                    Box_testo_OUT(cont1).Text = tabella_OUT.Rows(cont1).Item("Nome_Uscita")
                    Label_out(cont1).Text = tabella_OUT.Rows(cont1).Item("Nome_Uscita")
                End If
                If Not IsDBNull(tabella_OUT.Rows(cont1).Item("Mex_comando")) Then
                    Box_sms_OUT(cont1).Text = tabella_OUT.Rows(cont1).Item("Mex_comando")
                End If
                ' Tipo_id_chiamata is assigned without a DBNull check.
                CheckSquillo_OUT(cont1).Checked = tabella_OUT.Rows(cont1).Item("Tipo_id_chiamata")
                ' A null Uscita_tipo skips the type settings but not the Timer decoding that
                ' follows.
                If Not IsDBNull(tabella_OUT.Rows(cont1).Item("Uscita_tipo")) Then

                    ' A value other than the four listed leaves the type checkboxes unchanged.
                    Select Case tabella_OUT.Rows(cont1).Item("Uscita_tipo")
                        Case "Commutata"

                            ' A switched output turns ON/OFF on and the other two types off, and
                            ' disables its timer combo.
                            CheckONOFF_OUT(cont1).Checked = True
                            CheckImpulsivo_OUT(cont1).Checked = False
                            Checktempori_OUT(cont1).Checked = False
                            Box_timer_OUT(cont1).Enabled = False

                        Case "Impulsivo"

                            ' A pulsed output clears the other two types and also disables the
                            ' timer combo.
                            CheckONOFF_OUT(cont1).Checked = False
                            CheckImpulsivo_OUT(cont1).Checked = True
                            Checktempori_OUT(cont1).Checked = False
                            Box_timer_OUT(cont1).Enabled = False

                        Case "Timer"
                            ' Only the timer type enables the timer combo, whose selection is then
                            ' set from the Timer column below.
                            CheckONOFF_OUT(cont1).Checked = False
                            CheckImpulsivo_OUT(cont1).Checked = False
                            Checktempori_OUT(cont1).Checked = True
                            Box_timer_OUT(cont1).Enabled = True
                            ' A timer output disables the repeat-sectors checkbox and a Settori
                            ' output enables it. With both rows set, row 1 decides because it runs
                            ' last.
                            Stato_Set_ripeti_rel2.Enabled = False

                            ' Items are replaced by index, not added, so the timer combos must
                            ' already hold at least 18 entries. Their order must match the Timer
                            ' switch below.
                            Box_timer_OUT(cont1).Items(0) = "00:05"
                            Box_timer_OUT(cont1).Items(1) = "00:10"
                            Box_timer_OUT(cont1).Items(2) = "00:15"
                            Box_timer_OUT(cont1).Items(3) = "00:20"
                            Box_timer_OUT(cont1).Items(4) = "00:25"
                            Box_timer_OUT(cont1).Items(5) = "00:30"
                            Box_timer_OUT(cont1).Items(6) = "00:45"
                            Box_timer_OUT(cont1).Items(7) = "01:00"
                            Box_timer_OUT(cont1).Items(8) = "01:15"
                            Box_timer_OUT(cont1).Items(9) = "01:30"
                            Box_timer_OUT(cont1).Items(10) = "01:45"
                            Box_timer_OUT(cont1).Items(11) = "02:00"
                            Box_timer_OUT(cont1).Items(12) = "02:15"
                            Box_timer_OUT(cont1).Items(13) = "02:30"
                            Box_timer_OUT(cont1).Items(14) = "02:45"
                            Box_timer_OUT(cont1).Items(15) = "03:00"
                            Box_timer_OUT(cont1).Items(16) = "03:30"
                            Box_timer_OUT(cont1).Items(17) = "04:00"

                        ' This runs after the input loop and overrides the Out 2 state set there.
                        ' Out 2 is unchecked and disabled on all eight inputs, whichever output
                        ' row has this type.
                        Case "Settori"
                            '--------regole compilazione tipo settore set------------------
                            CheckONOFF_OUT(cont1).Checked = False
                            CheckImpulsivo_OUT(cont1).Checked = False
                            Checktempori_OUT(cont1).Checked = False
                            Box_sms_OUT(cont1).Text = ""
                            ' The command text written from Mex_comando a few lines earlier is
                            ' erased here, and the box is locked.
                            Box_sms_OUT(cont1).Enabled = False
                            Box_timer_OUT(cont1).Enabled = False
                            Stato_Set_ripeti_rel2.Enabled = True

                            ' Attiva_Uscita_2 is disabled by a "Settori" output in row 0 or row 1.
                            Attiva_Uscita_2.Enabled = False

                            For out_set = 0 To 7
                                Checkout_out2(out_set).Checked = False
                                Checkout_out2(out_set).Enabled = False
                            Next
                    End Select
                End If


                ' A null Timer leaves the timer combo's selection unchanged. This check runs even
                ' when Uscita_tipo is not "Timer".
                If Not IsDBNull(tabella_OUT.Rows(cont1).Item("Timer")) Then

                    ' Timer values map to list indexes: 5 to 30 in steps of 5 give 0..5, 45 to 180
                    ' in steps of 15 give 6..15, 210 gives 16 and 240 gives 17. For example, 90
                    ' selects index 9, "01:30". Any other value leaves the selection unchanged.
                    Select Case tabella_OUT.Rows(cont1).Item("Timer")
                        Case 5
                            Box_timer_OUT(cont1).SelectedIndex = 0
                        Case 10
                            Box_timer_OUT(cont1).SelectedIndex = 1
                        Case 15
                            Box_timer_OUT(cont1).SelectedIndex = 2
                        Case 20
                            Box_timer_OUT(cont1).SelectedIndex = 3
                        Case 25
                            Box_timer_OUT(cont1).SelectedIndex = 4
                        Case 30
                            Box_timer_OUT(cont1).SelectedIndex = 5
                        Case 45
                            Box_timer_OUT(cont1).SelectedIndex = 6
                        Case 60
                            Box_timer_OUT(cont1).SelectedIndex = 7
                        Case 75
                            Box_timer_OUT(cont1).SelectedIndex = 8
                        Case 90
                            Box_timer_OUT(cont1).SelectedIndex = 9
                        Case 105
                            Box_timer_OUT(cont1).SelectedIndex = 10
                        Case 120
                            Box_timer_OUT(cont1).SelectedIndex = 11
                        Case 135
                            Box_timer_OUT(cont1).SelectedIndex = 12
                        Case 150
                            Box_timer_OUT(cont1).SelectedIndex = 13
                        Case 165
                            Box_timer_OUT(cont1).SelectedIndex = 14
                        Case 180
                            Box_timer_OUT(cont1).SelectedIndex = 15
                        Case 210
                            Box_timer_OUT(cont1).SelectedIndex = 16
                        Case 240
                            Box_timer_OUT(cont1).SelectedIndex = 17
                        ' This catches a Timer of 250 in either row 0 or row 1, while the check
                        ' before the input loop looks only at row 1.
                        Case 250 'set di ripetizione rel2 encato con valore a 250
                            Stato_Set_ripeti_rel2.Checked = True

                    End Select
                End If

            Next
            ' Rows 2 and 3 have no Label_out entry, since it holds only two labels.
            For cont1 = 2 To 3
                ' Reads rows 2 and 3, so tabella_OUT must hold four rows once it has any.
                If Not IsDBNull(tabella_OUT.Rows(cont1).Item("Nome_Uscita")) Then
                    Box_testo_OUT(cont1).Text = tabella_OUT.Rows(cont1).Item("Nome_Uscita")

                End If
                If Not IsDBNull(tabella_OUT.Rows(cont1).Item("Mex_comando")) Then
                    Box_sms_OUT(cont1).Text = tabella_OUT.Rows(cont1).Item("Mex_comando")
                End If
            Next

        End If
        Add_cambio_parametri(False)

        '-------------------MESSAGGIO DI SERVICE--------------------------------------

        If tabella_mex_service.Rows.Count > 0 Then
            ' Expects 20 service message rows with non-null Tel1..Tel8 flags. Flag Tel n of
            ' message index m sets checkbox m * 8 + n - 1; for example, message index 2 with Tel5
            ' sets checkbox 20.
            For cont1 = 0 To 19

                ' Cleared first so a null Messaggio leaves the box empty.
                text_mex_service(cont1).Text = ""
                If Not IsDBNull(tabella_mex_service.Rows(cont1).Item("Messaggio")) Then

                    text_mex_service(cont1).Text = tabella_mex_service.Rows(cont1).Item("Messaggio")

                End If
                For contelef = 1 To 8

                    ' Tel1..Tel8 go straight into Checked, so these columns must be non-null
                    ' booleans.
                    CheckTelefono(cont1 * 8 + contelef - 1).Checked = tabella_mex_service.Rows(cont1).Item("Tel" & Format(contelef, ""))

                Next

            Next

        End If

        '---------ALIMENTRO NUMERI DEGLI AMMUSTRATORI-------------------------
        '*************************************************************
        For cont1 = 0 To 7
            ' Cleared first so that, with fewer than eight administrators, the remaining boxes end
            ' up empty.
            Box_utenti_intestazione(cont1).Text = ""
            Box_utenti_SMS_fonia(cont1).Text = ""

        Next
        ' Rows are taken in the order the query returns them, so row n fills administrator slot n.
        If tabella_admin.Rows.Count > 0 Then
            For cont1 = 0 To tabella_admin.Rows.Count - 1
                ' At most eight administrators are shown; further rows are ignored.
                If cont1 > 7 Then Exit For
                Box_utenti_intestazione(cont1).Text = ""
                Box_utenti_SMS_fonia(cont1).Text = ""
                If Not IsDBNull(tabella_admin.Rows(cont1).Item("Intestazione")) Then
                    Box_utenti_intestazione(cont1).Text = tabella_admin.Rows(cont1).Item("Intestazione")

                End If
                If Not IsDBNull(tabella_admin.Rows(cont1).Item("Telefono")) Then
                    Box_utenti_SMS_fonia(cont1).Text = tabella_admin.Rows(cont1).Item("Telefono")

                End If
            Next
        End If
        ' An empty bus action table leaves all ten bus rows as they were; only a non-empty table
        ' clears and refills them.
        If tabella_mex_azioni_interne.Rows.Count > 0 Then

            ' Ten bus action rows are expected once the table has any row.
            For cont1 = 0 To 9
                ' Each text box is cleared before its own null check, so a null Nome_Out or
                ' Messaggio leaves the box empty.
                box_Bus_nome(cont1).Text = ""
                If Not IsDBNull(tabella_mex_azioni_interne.Rows(cont1).Item("Nome_Out")) Then
                    box_Bus_nome(cont1).Text = tabella_mex_azioni_interne.Rows(cont1).Item("Nome_Out")
                End If
                box_Bus_messaggio(cont1).Text = ""
                If Not IsDBNull(tabella_mex_azioni_interne.Rows(cont1).Item("Messaggio")) Then
                    box_Bus_messaggio(cont1).Text = tabella_mex_azioni_interne.Rows(cont1).Item("Messaggio")
                End If


                Testo_alim_periferica = ""
                ' A Periferica of 0 or less means no device: the device text is cleared and the
                ' icon and command hint are left unchanged.
                If tabella_mex_azioni_interne.Rows(cont1).Item("Periferica") > 0 Then
                    ' Periferica numbers come in groups of four per output slot: 13..16 OUT-1,
                    ' 17..20 OUT-2, 21..24 OUT-3, 25..28 OUT-4. Other positive values get no OUT
                    ' prefix.
                    Select Case tabella_mex_azioni_interne.Rows(cont1).Item("Periferica")
                        Case 13, 14, 15, 16
                            Testo_alim_periferica = "OUT-1"
                        Case 17, 18, 19, 20
                            Testo_alim_periferica = "OUT-2"
                        Case 21, 22, 23, 24
                            Testo_alim_periferica = "OUT-3"
                        Case 25, 26, 27, 28
                            Testo_alim_periferica = "OUT-4"

                    End Select
                    ' Tipo uses the same device codes as the slot types above: 1 Rel 02, 2 Rel 04,
                    ' 7 automation, 8 Clima, 9 Grado. 0 is a plain message with no command hint,
                    ' and other values leave the icon and hint unchanged.
                    Select Case tabella_mex_azioni_interne.Rows(cont1).Item("Tipo")
                        Case 0
                            ' A plain message row shows the message image and clears the command
                            ' hint, and adds nothing to the device text.
                            box_Bus_IN_OUT(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/Messaggio.bmp")
                            box_Bus_comandi(cont1).Text = ""

                        Case 1
                            box_Bus_IN_OUT(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-INGRANAGGI.png")
                            ' The command hint shows the commands offered for this device type.
                            ' Both relay types share the same hint and image and differ only in
                            ' the name added to the device text.
                            box_Bus_comandi(cont1).Text = "(ON)(OFF)(T0.1.2.3.4)(SET)"
                            Testo_alim_periferica &= " REL-02"
                        Case 2
                            box_Bus_IN_OUT(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-INGRANAGGI.png")
                            box_Bus_comandi(cont1).Text = "(ON)(OFF)(T0.1.2.3.4)(SET)"
                            Testo_alim_periferica &= " REL-04"
                        Case 7
                            ' The automation type uses its own image and hint and adds " AUT-TAP"
                            ' to the device text.
                            box_Bus_IN_OUT(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-AUTOMAZIONE.png")
                            box_Bus_comandi(cont1).Text = "(APR)(CHI)(APT)(CHT)(SET) "
                            Testo_alim_periferica &= " AUT-TAP"
                        Case 8
                            ' Clima and Grado share the climate image; Grado's hint has an extra
                            ' (PRG) entry.
                            box_Bus_IN_OUT(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-CLIMA.png")
                            box_Bus_comandi(cont1).Text = "(OFF)(AUT)(T18....30)(SET) "
                            Testo_alim_periferica &= " CLIMA-03"
                        Case 9
                            box_Bus_IN_OUT(cont1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/S-CLIMA.png")
                            box_Bus_comandi(cont1).Text = "(OFF)(AUT)(PRG)(T18....30)(SET) "
                            Testo_alim_periferica &= " GRADO"
                    End Select


                    ' Periferica - 12 lands in 1..4 only for 13..16, so only those numbers get a U
                    ' suffix. For example, Periferica 14 with Tipo 1 gives "OUT-1 REL-02 U-2
                    ' ID14", and Periferica 18 with Tipo 2 gives "OUT-2 REL-04 ID18".
                    Select Case tabella_mex_azioni_interne.Rows(cont1).Item("Periferica") - 12

                        Case 1
                            Testo_alim_periferica &= " U-1"
                        Case 2
                            Testo_alim_periferica &= " U-2"
                        Case 3
                            Testo_alim_periferica &= " U-3"
                        Case 4
                            Testo_alim_periferica &= " U-4"
                    End Select

                    ' The ID is always the raw Periferica value. For example, Periferica 30 with
                    ' Tipo 0 gets no OUT prefix, no name and no U suffix, so the box reads " ID30"
                    ' with a leading space.
                    box_Bus_periferica(cont1).Text = Testo_alim_periferica & " ID" & Format(tabella_mex_azioni_interne.Rows(cont1).Item("Periferica"), "")

                Else
                    ' A Periferica of 0 or less clears only the device text; the icon and command
                    ' hint from an earlier load remain.
                    box_Bus_periferica(cont1).Text = ""
                End If
            Next


        End If

        ' Called after the service messages, administrators and bus actions have been written to
        ' the form.
        Compila_Lista_SMS_Azioni()


        ' The clock, date and week fields are reset to placeholder masks on every load, and this
        ' method does not fill them.
        Ora_gsm.Text = "__:__"
        Data_gsm.Text = "__/__/____"
        Settimana.Text = ""
        ' Detached so clearing the week selection does not run its handler.
        RemoveHandler Scegli_settimana.SelectedIndexChanged, AddressOf Me.Scegli_settimana_SelectedIndexChanged
        Scegli_settimana.SelectedIndex = -1
        AddHandler Scegli_settimana.SelectedIndexChanged, AddressOf Me.Scegli_settimana_SelectedIndexChanged

        ' The five Tacca markers are made transparent on each load, and nothing in this method
        ' colours them again.
        Tacca_1.BackColor = Color.Transparent
        Tacca_2.BackColor = Color.Transparent
        Tacca_3.BackColor = Color.Transparent

        Tacca_4.BackColor = Color.Transparent
        Tacca_5.BackColor = Color.Transparent

' Normal exit; chiudi is reached only through On Error.
fine:
        Exit Sub
' Shows the error and stops the load. If the error falls between a RemoveHandler and its
' AddHandler, that handler stays detached, since Resume fine skips the re-attach.
chiudi:
        MsgBox(Err.Description)
        Resume fine

    End Sub


End Class
