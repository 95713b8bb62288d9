' Reads the SET parameter blocks from a master or web-server unit over the serial port and turns
' them into rows of a temporary DataTable, which is then handed to Carica_lista_master for
' display. After a one-byte handshake, the procedure sends a series of six-byte read requests,
' each naming the unit address and a 16-bit memory offset. It parses each reply that
' presenza_rs232 leaves in the shared Var_instring buffer. The replies are decoded into input and
' sector names, mail/web settings and web alarm settings, grouped under heading rows that carry
' only a Descrizione. Progress is shown on Barra_par, and success, aborts and errors all finish in
' one exit block that hides the progress controls.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports MTGCComboBox
Imports System.Drawing
Imports WelneRen.DatiDataSet
Imports System.Data.OleDb
Imports System.IO.File
Imports System.Convert
Imports System.Runtime.InteropServices
Imports System.Timers
Imports System.IO.Ports
Imports System.ComponentModel

Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

#Region "Procedura lettura parametri SET dal Master"
    ''' <summary>
    ''' Indirizzo_App goes into byte 2 of every request and also picks the caption at the end;
    ''' tipo_app matters only together with address 252. Requests run strictly one after another:
    ''' each one discards pending input before writing, so a reply must be fully read from
    ''' Var_instring before the next Write.
    ''' </summary>
    Private Sub Leggi_set_parametri_master(ByVal Indirizzo_App As Integer, ByVal tipo_app As String)

        On Error GoTo Err_Sub
        ' Only the first six bytes are used; the same buffer is rewritten for every request.
        Dim trama(100) As Byte
        Dim riga As DataRow
        Dim C As DataColumn
        Dim i, k As Integer
        Dim offset As Integer
        Dim Str_temp As String

        ' When True, every request is followed by a 7-byte reply that must arrive before the
        ' 67-byte data reply.
        Dim Master_local As Boolean = False
        Dim allarme_att As String

        ' A fresh table is built on each call, so rows from a previous read are dropped rather
        ' than merged.
        Tab_Azioni_temporanee = New DataTable   'carica tabella

        '********************************************
        'preparazione telabella azioni temporanee
        '********************************************
        C = New DataColumn
        ' Only ID_Azione_Scenario is numeric; heading rows added later leave it null and set only
        ' Descrizione.
        C.DataType = Type.GetType("System.Int32")
        C.ColumnName = "ID_Azione_Scenario"
        Me.Tab_Azioni_temporanee.Columns.Add(C)
        C = New DataColumn
        C.DataType = Type.GetType("System.String")
        C.ColumnName = "Descrizione"
        Me.Tab_Azioni_temporanee.Columns.Add(C)
        C = New DataColumn
        C.DataType = Type.GetType("System.String")
        C.ColumnName = "Classe"             'azioni-allarmi-condizioni-clima
        Me.Tab_Azioni_temporanee.Columns.Add(C)
        C = New DataColumn
        C.DataType = Type.GetType("System.String")
        C.ColumnName = "Campo1"
        Me.Tab_Azioni_temporanee.Columns.Add(C)
        C = New DataColumn
        C.DataType = Type.GetType("System.String")
        ' Abilita_Badge, Campo2, Campo3 and SetTime serve below as plain text slots, e.g. SetTime
        ' receives the alarm-notification flag from the mail block.
        C.ColumnName = "Abilita_Badge"
        Me.Tab_Azioni_temporanee.Columns.Add(C)
        C = New DataColumn
        C.DataType = Type.GetType("System.String")
        C.ColumnName = "Campo2"
        Me.Tab_Azioni_temporanee.Columns.Add(C)
        C = New DataColumn
        C.DataType = Type.GetType("System.String")
        C.ColumnName = "Campo3"
        Me.Tab_Azioni_temporanee.Columns.Add(C)

        C = New DataColumn
        C.DataType = Type.GetType("System.String")
        C.ColumnName = "SetTime"
        Me.Tab_Azioni_temporanee.Columns.Add(C)

        ' The bar is advanced in bands: 0-80 for inputs, 80-90 for mail, 90-95 for web user and
        ' addresses, 95-100 for web alarms.
        Barra_par.Value = 0
        Barra_par.Visible = True

        Label_app_tx_rx.Visible = True          'visualizza lettura dati seriali
        Label_app_tx_rx.Text = "Ricevi Dati !! "


        ' Both conditions are needed: "Master Lan" with any other address, or address 252 with any
        ' other type, keeps the single-reply mode.
        If tipo_app = "Master Lan" And Indirizzo_App = 252 Then


            Master_local = True


        End If


        ' The port is opened here if needed and is not closed on exit, so it stays open for later
        ' calls.
        If Not porta_rs232.IsOpen Then   'apre la porta rs232
            porta_rs232.Open()      'apre porta seriale
        End If

        '********************************************
        'preparazione e invio trama 
        '********************************************
        trama(0) = 102
        ' Stale bytes are discarded first so they cannot be taken as the handshake reply.
        porta_rs232.DiscardInBuffer()   ' scarica il buffer di ingresso della seriale
        porta_rs232.Write(trama, 0, 1)  ' manda un byte
        'attendo nuovi 2 byte per analizzare il dato ricevuto !
        If Not presenza_rs232(3, 5) Then


            ' Reached when presenza_rs232 reports no reply; jumping to Exit_Sub skips
            ' Carica_lista_master, so the list on screen is left unchanged.
            MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
            GoTo Exit_Sub


        End If

        ' Because Not binds looser than =, each test is Not (x = n); the handshake is accepted
        ' only when the first two bytes are 250 and then 3, and either mismatch aborts.
        If Not Var_instring(0) = 250 Or Not Var_instring(1) = 3 Then


            MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
            GoTo Exit_Sub

        End If
        ''''''''''''''''''''''''''
        'Leggo Parametri set allarmi timer teleruttori singoli
        ''''''''''''''''''''''''''
        riga = Tab_Azioni_temporanee.NewRow
        ' Heading row with no ID, marking where the input names begin.
        riga("Descrizione") = "E/Ingressi "
        Me.Tab_Azioni_temporanee.Rows.Add(riga)

        ' Sixteen 64-byte blocks, each holding four 16-byte names, giving IDs 1 to 64.
        For k = 0 To 15

            ' Blocks are contiguous: k = 0 gives 26560 and k = 15 gives 26560 + 960 = 27520.
            offset = 26560 + (k * 64)

            ' Request frame: 253, 6, unit address, &H55, then the offset high byte and low byte.
            ' The address is stored into a Byte, so it must be within 0-255.
            trama(0) = 253
            trama(1) = &H6
            trama(2) = Indirizzo_App
            trama(3) = &H55
            ' Big-endian split, e.g. 26560 becomes 103 (26560 \ 256) and 192 (26560 Mod 256).
            trama(4) = offset \ 256  'parte alta 
            trama(5) = offset Mod 256 'parte bassa

            porta_rs232.DiscardInBuffer() 'scarica il buffer
            porta_rs232.Write(trama, 0, 6)
            'se mittente e' nodo devo usare offset di 2
            If Master_local Then

                'si aspetta il dato
                If Not presenza_rs232(7, 2) Then  'aspetta il dato


                    ' Any failed wait abandons the whole read, including rows already collected,
                    ' because Carica_lista_master is never reached.
                    MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                    GoTo Exit_Sub

                End If


            End If

            'si aspetta il dato
            If Not presenza_rs232(67, 2) Then

                ' The 64 payload bytes of the data reply are read from Var_instring indexes 2 to
                ' 65.
                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                GoTo Exit_Sub
            End If

            Str_temp = ""

            riga = Tab_Azioni_temporanee.NewRow
            ' IDs number the four names of block k consecutively, e.g. k = 2 gives 9, 10, 11 and
            ' 12.
            riga("ID_Azione_Scenario") = k * 4 + 1
            riga("Classe") = "Sicurezza"

            ' Only bytes 32 to 125 are kept; other bytes are dropped, not replaced, so bytes 65,
            ' 0, 66 yield "AB".
            For i = 0 To 15    '16 byte
                If Var_instring(2 + i) > 31 And Var_instring(2 + i) < 126 Then


                    Str_temp = Str_temp + Chr(Var_instring(2 + i))

                End If

            Next

            ' A slot with no printable byte adds no row, so the IDs in the table can have gaps.
            If Len(Str_temp) > 0 Then

                riga("Descrizione") = Str_temp
                Me.Tab_Azioni_temporanee.Rows.Add(riga)


            End If


            Str_temp = ""

            riga = Tab_Azioni_temporanee.NewRow
            riga("ID_Azione_Scenario") = k * 4 + 2
            riga("Classe") = "Sicurezza"

            ' Second slot covers indexes 18 to 33; the third and fourth start at 34 and 50, the
            ' last ending at 65.
            For i = 0 To 15    '16 byte
                If Var_instring(18 + i) > 31 And Var_instring(18 + i) < 126 Then


                    Str_temp = Str_temp + Chr(Var_instring(18 + i))

                End If

            Next

            If Len(Str_temp) > 0 Then

                riga("Descrizione") = Str_temp
                Me.Tab_Azioni_temporanee.Rows.Add(riga)


            End If


            Str_temp = ""

            riga = Tab_Azioni_temporanee.NewRow
            riga("ID_Azione_Scenario") = k * 4 + 3
            riga("Classe") = "Sicurezza"

            For i = 0 To 15    '16 byte
                If Var_instring(34 + i) > 31 And Var_instring(34 + i) < 126 Then


                    Str_temp = Str_temp + Chr(Var_instring(34 + i))

                End If

            Next

            If Len(Str_temp) > 0 Then

                riga("Descrizione") = Str_temp
                Me.Tab_Azioni_temporanee.Rows.Add(riga)


            End If

            Str_temp = ""

            riga = Tab_Azioni_temporanee.NewRow
            riga("ID_Azione_Scenario") = k * 4 + 4
            riga("Classe") = "Sicurezza"

            For i = 0 To 15    '16 byte
                If Var_instring(50 + i) > 31 And Var_instring(50 + i) < 126 Then


                    Str_temp = Str_temp + Chr(Var_instring(50 + i))

                End If

            Next

            If Len(Str_temp) > 0 Then

                riga("Descrizione") = Str_temp
                Me.Tab_Azioni_temporanee.Rows.Add(riga)


            End If


            ' Passes k out of 15 for the 0-80 band, so the bar reaches 80 after the last block.
            Aggiorna_Barra(Barra_par, 0, 80, k, 15)


        Next


        riga = Tab_Azioni_temporanee.NewRow
        ' Heading row separating the sector names from the input names above.
        riga("Descrizione") = "E/Settori"
        Me.Tab_Azioni_temporanee.Rows.Add(riga)

        ' Four blocks give sector IDs 1 to 16, which reuse values already taken by input rows with
        ' the same Classe; only their position after this heading tells them apart. The bar is not
        ' advanced in this loop.
        For k = 0 To 3

            ' k = 0 gives 28608, sent as 111 and 192; k = 3 gives 28800.
            offset = 28608 + (k * 64)

            trama(0) = 253
            trama(1) = &H6
            trama(2) = Indirizzo_App
            trama(3) = &H55
            trama(4) = offset \ 256  'parte alta 
            trama(5) = offset Mod 256 'parte bassa

            porta_rs232.DiscardInBuffer() 'scarica il buffer
            porta_rs232.Write(trama, 0, 6)
            'se mittente e' nodo devo usare offset di 2
            If Master_local Then

                'si aspetta il dato
                If Not presenza_rs232(7, 2) Then  'aspetta il dato

                    MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                    GoTo Exit_Sub

                End If


            End If

            'si aspetta il dato
            If Not presenza_rs232(67, 2) Then

                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                GoTo Exit_Sub
            End If

            Str_temp = ""

            riga = Tab_Azioni_temporanee.NewRow
            riga("ID_Azione_Scenario") = k * 4 + 1
            riga("Classe") = "Sicurezza"

            For i = 0 To 15    '16 byte
                If Var_instring(2 + i) > 31 And Var_instring(2 + i) < 126 Then


                    Str_temp = Str_temp + Chr(Var_instring(2 + i))

                End If

            Next

            If Len(Str_temp) > 0 Then

                riga("Descrizione") = Str_temp
                Me.Tab_Azioni_temporanee.Rows.Add(riga)


            End If


            Str_temp = ""

            riga = Tab_Azioni_temporanee.NewRow
            riga("ID_Azione_Scenario") = k * 4 + 2
            riga("Classe") = "Sicurezza"

            For i = 0 To 15    '16 byte
                If Var_instring(18 + i) > 31 And Var_instring(18 + i) < 126 Then


                    Str_temp = Str_temp + Chr(Var_instring(18 + i))

                End If

            Next

            If Len(Str_temp) > 0 Then

                riga("Descrizione") = Str_temp
                Me.Tab_Azioni_temporanee.Rows.Add(riga)


            End If


            Str_temp = ""

            riga = Tab_Azioni_temporanee.NewRow
            riga("ID_Azione_Scenario") = k * 4 + 3
            riga("Classe") = "Sicurezza"

            For i = 0 To 15    '16 byte
                If Var_instring(34 + i) > 31 And Var_instring(34 + i) < 126 Then


                    Str_temp = Str_temp + Chr(Var_instring(34 + i))

                End If

            Next

            If Len(Str_temp) > 0 Then

                riga("Descrizione") = Str_temp
                Me.Tab_Azioni_temporanee.Rows.Add(riga)


            End If

            Str_temp = ""

            riga = Tab_Azioni_temporanee.NewRow
            riga("ID_Azione_Scenario") = k * 4 + 4
            riga("Classe") = "Sicurezza"

            For i = 0 To 15    '16 byte
                If Var_instring(50 + i) > 31 And Var_instring(50 + i) < 126 Then


                    Str_temp = Str_temp + Chr(Var_instring(50 + i))

                End If

            Next

            If Len(Str_temp) > 0 Then

                riga("Descrizione") = Str_temp
                Me.Tab_Azioni_temporanee.Rows.Add(riga)


            End If

        Next
        ''''''''''''''''''''''''''
        'fine parametri
        ''''''''''''''''''''''''''

        ''''''''''''''''''''''''''    Parametri set Posta
        '' + web server
        ''''''''''''''''''''''''''
        riga = Tab_Azioni_temporanee.NewRow
        ' Heading row for the mail settings block.
        riga("Descrizione") = "Set/Posta"
        Me.Tab_Azioni_temporanee.Rows.Add(riga)


        ' 30656 is sent as 119 and 192.
        offset = 30656

        trama(0) = 253
        trama(1) = &H6
        trama(2) = Indirizzo_App
        trama(3) = &H55
        trama(4) = offset \ 256  'parte alta 
        trama(5) = offset Mod 256 'parte bassa

        porta_rs232.DiscardInBuffer() 'scarica il buffer
        porta_rs232.Write(trama, 0, 6)
        'se mittente e' nodo devo usare offset di 2
        If Master_local Then

            'si aspetta il dato
            If Not presenza_rs232(7, 2) Then  'aspetta il dato

                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                GoTo Exit_Sub

            End If


        End If

        'si aspetta il dato
        If Not presenza_rs232(67, 2) Then
            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
            GoTo Exit_Sub
        End If


        ' A single Web row with ID 1 is filled from this block and is added even if every field
        ' stays empty.
        riga = Tab_Azioni_temporanee.NewRow
        riga("ID_Azione_Scenario") = 1
        riga("Classe") = "Web"

        ' Payload byte 2 is a flag: 1 and 0 give the SI/NO texts, while 255 or any other value
        ' leaves Campo2 empty.
        If Not Var_instring(2) = 255 Then

            If Var_instring(2) = 1 Then
                riga("Campo2") = "SI-Posta Autent."

            End If


            If Var_instring(2) = 0 Then
                riga("Campo2") = "NO-Posta Autent. "

            End If

        End If


        ' Byte 3 is decoded the same way into SetTime.
        If Not Var_instring(3) = 255 Then

            If Var_instring(3) = 1 Then
                riga("SetTime") = "SI-Notifica ALL"

            End If


            If Var_instring(3) = 0 Then
                riga("SetTime") = "NO-Notifica ALL"

            End If

        End If

        Str_temp = ""

        ' Bytes 4 to 19 hold the address text, shown with an "IP " prefix.
        For i = 0 To 15    '16 byte
            If Var_instring(4 + i) > 31 And Var_instring(4 + i) < 126 Then


                Str_temp = Str_temp + Chr(Var_instring(4 + i))

            End If

        Next

        If Len(Str_temp) > 0 Then

            riga("Descrizione") = "IP " + Str_temp


        End If


        Str_temp = ""

        ' Bytes 20 to 24 hold the port text, e.g. '8','0','8','0',0 gives "Porta 8080".
        For i = 0 To 4    '5 byte
            If Var_instring(20 + i) > 31 And Var_instring(20 + i) < 126 Then


                Str_temp = Str_temp + Chr(Var_instring(20 + i))

            End If

        Next

        If Len(Str_temp) > 0 Then

            riga("Campo1") = "Porta " + Str_temp


        End If


        Me.Tab_Azioni_temporanee.Rows.Add(riga)


        ' Passes 100 of 100 for the 80-90 band, in the same form as the loop call passes k of 15
        ' for the 0-80 band.
        Aggiorna_Barra(Barra_par, 80, 90, 100, 100)

        ''''''''''''''''''''''''''' ''''''''''''''''''''
        'User pass web
        ''''''''''''''''''''''''''' ''''''''''''''''''''
        offset = 30720

        ' 30720 is sent as 120 and 0.
        trama(0) = 253
        trama(1) = &H6
        trama(2) = Indirizzo_App
        trama(3) = &H55
        trama(4) = offset \ 256  'parte alta 
        trama(5) = offset Mod 256 'parte bassa

        porta_rs232.DiscardInBuffer() 'scarica il buffer
        porta_rs232.Write(trama, 0, 6)
        'se mittente e' nodo devo usare offset di 2
        If Master_local Then

            'si aspetta il dato
            If Not presenza_rs232(7, 2) Then  'aspetta il dato

                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                GoTo Exit_Sub

            End If


        End If

        'si aspetta il dato
        If Not presenza_rs232(67, 2) Then
            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
            GoTo Exit_Sub
        End If


        ' Web row with ID 2; it is added even when both fields are empty.
        riga = Tab_Azioni_temporanee.NewRow
        riga("ID_Azione_Scenario") = 2
        riga("Classe") = "Web"

        Str_temp = ""

        ' Two 32-byte fields: bytes 2 to 33 go to Descrizione with "Us ", and bytes 34 to 65 go to
        ' Campo1 with "Pw ".
        For i = 0 To 31    '32 byte
            If Var_instring(2 + i) > 31 And Var_instring(2 + i) < 126 Then


                Str_temp = Str_temp + Chr(Var_instring(2 + i))

            End If

        Next

        If Len(Str_temp) > 0 Then

            riga("Descrizione") = "Us " + Str_temp


        End If

        Str_temp = ""

        For i = 0 To 31    '32 byte
            If Var_instring(34 + i) > 31 And Var_instring(34 + i) < 126 Then


                Str_temp = Str_temp + Chr(Var_instring(34 + i))

            End If

        Next

        If Len(Str_temp) > 0 Then

            riga("Campo1") = "Pw " + Str_temp

        End If

        Me.Tab_Azioni_temporanee.Rows.Add(riga)

        ''''''''''''''''''''''''''
        'Indirizzi mittente/destinatario webserver
        ''''''''''''''''''''''''''
        offset = 30784
        ' 30784 is sent as 120 and 64, the block right after the user fields.
        trama(0) = 253
        trama(1) = &H6
        trama(2) = Indirizzo_App
        trama(3) = &H55
        trama(4) = offset \ 256  'parte alta 
        trama(5) = offset Mod 256 'parte bassa

        porta_rs232.DiscardInBuffer() 'scarica il buffer
        porta_rs232.Write(trama, 0, 6)
        'se mittente e' nodo devo usare offset di 2
        If Master_local Then

            'si aspetta il dato
            If Not presenza_rs232(7, 2) Then  'aspetta il dato

                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                GoTo Exit_Sub

            End If


        End If

        'si aspetta il dato
        If Not presenza_rs232(67, 2) Then
            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
            GoTo Exit_Sub
        End If


        riga = Tab_Azioni_temporanee.NewRow
        riga("ID_Azione_Scenario") = 3
        riga("Classe") = "Web"

        Str_temp = ""

        ' Bytes 2 to 33 are stored with a "Mit. " prefix; bytes 34 to 65 go to Campo1 without a
        ' prefix.
        For i = 0 To 31    '32 byte
            If Var_instring(2 + i) > 31 And Var_instring(2 + i) < 126 Then


                Str_temp = Str_temp + Chr(Var_instring(2 + i))

            End If

        Next

        If Len(Str_temp) > 0 Then

            riga("Descrizione") = "Mit. " + Str_temp


        End If

        Str_temp = ""

        For i = 0 To 31    '32 byte
            If Var_instring(34 + i) > 31 And Var_instring(34 + i) < 126 Then


                Str_temp = Str_temp + Chr(Var_instring(34 + i))

            End If

        Next

        If Len(Str_temp) > 0 Then

            riga("Campo1") = Str_temp


        End If

        Me.Tab_Azioni_temporanee.Rows.Add(riga)


        ' Passes 100 of 100 for the 90-95 band.
        Aggiorna_Barra(Barra_par, 90, 95, 100, 100)

        ''''''''''''''''''''''''''
        'fine parametri
        ''''''''''''''''''''''''''

        ''''''''''''''''''''''''''    Parametri set Web server
        ''''''''''''''''''''''''''
        offset = 64

        ' 64 is sent as 0 and 64, far below the other blocks, which start at 26560.
        trama(0) = 253
        trama(1) = &H6
        trama(2) = Indirizzo_App
        trama(3) = &H55
        trama(4) = offset \ 256  'parte alta 
        trama(5) = offset Mod 256 'parte bassa

        porta_rs232.DiscardInBuffer() 'scarica il buffer
        porta_rs232.Write(trama, 0, 6)
        'se mittente e' nodo devo usare offset di 2
        If Master_local Then

            'si aspetta il dato
            If Not presenza_rs232(7, 2) Then  'aspetta il dato

                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                GoTo Exit_Sub

            End If


        End If

        'si aspetta il dato
        If Not presenza_rs232(67, 2) Then
            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
            GoTo Exit_Sub
        End If

        riga = Tab_Azioni_temporanee.NewRow
        ' Heading row for the web alarm settings; it is added before the reply is checked for set
        ' bytes.
        riga("Descrizione") = "Set Allarmi WEB"
        Me.Tab_Azioni_temporanee.Rows.Add(riga)

        '' byte 0 e 1 indirizzo web da cui e' stato generato l'evento di allarme (nodo - 251)
        '' byte 18 e 19 indirizzo master

        If Not Var_instring(2) = 255 Then


            ' Row added whenever byte 2 is not 255. Values 1 and 0 select Lan or Usb, and any
            ' other value leaves Abilita_Badge empty.
            riga = Tab_Azioni_temporanee.NewRow
            riga("ID_Azione_Scenario") = 1
            riga("Classe") = "Web"
            riga("Descrizione") = "AL-RX Nodi"

            If Var_instring(2) = 1 Then

                riga("Abilita_Badge") = "Invia-Lan"

            End If

            If Var_instring(2) = 0 Then

                riga("Abilita_Badge") = "Invia-Usb"

            End If

            Me.Tab_Azioni_temporanee.Rows.Add(riga)

        End If

        ' Byte 18 is the node address used for the lookups; 255 means none, and then no master row
        ' is added.
        If Not Var_instring(18) = 255 Then


            riga = Tab_Azioni_temporanee.NewRow
            riga("ID_Azione_Scenario") = 2
            riga("Classe") = "Web"
            riga("Descrizione") = "AL-RX Master"
            ' The node description comes from the nodes table adapter, keyed by byte 18.
            riga("Campo1") = NodoTableAdapter.Estrai_Descrizione(Var_instring(18))


            If Not Var_instring(19) = 255 Then


                ' Byte 19 picks the peripheral of node byte 18; 255 leaves Abilita_Badge, Campo2
                ' and Campo3 empty.
                riga("Abilita_Badge") = PerifericheTableAdapter.EstraiDescrizionePeriferica(Var_instring(19), Var_instring(18))

                ' Reset so a lookup skipped for this byte 19 leaves an empty type, which skips
                ' both conversions below.
                allarme_att = ""


                ' The type is looked up only for 251, 252, 254 or values below 192; for any other value
                ' allarme_att stays empty.
                If Var_instring(19) = 251 Or Var_instring(19) = 252 Or Var_instring(19) = 254 Or Var_instring(19) < 192 Then

                    allarme_att = PerifericheTableAdapter.Estrai_Tipo(Var_instring(19), Var_instring(18))

                End If


                ' Value 254 gets a fixed Campo2 label and a Campo3 built from the type with 0 and
                ' 254, not from bytes 20 and 21.
                If Var_instring(19) = 254 Then


                    If Not allarme_att = "" Then


                        riga("Campo2") = "RL NODO-v1"
                        riga("Campo3") = converti_dato_l_stringa(converti_tipo_periferica_value(allarme_att), _
                                          converti_dato_h_value(allarme_att, "RL NODO-v1", 0), Var_instring(19))


                    End If
                Else

                    'condizione : stringa zero , ingressi ,nodo descrizione , diga
                    If Not allarme_att = "" Then


                        ' Bytes 20 and 21 are converted per peripheral type; with byte 19 = 200
                        ' the type is never looked up, so Campo2 and Campo3 stay empty while the
                        ' row still shows the peripheral description.
                        riga("Campo2") = converti_dato_h_stringa(converti_tipo_periferica_value(allarme_att), Var_instring(20))

                        riga("Campo3") = converti_dato_l_stringa(converti_tipo_periferica_value(allarme_att), Var_instring(20), Var_instring(21))

                    End If

                End If

            End If


            ' Added whenever byte 18 is not 255, whatever the peripheral lookups produced.
            Me.Tab_Azioni_temporanee.Rows.Add(riga)


        End If


        ' Passes 100 of 100 for the final 95-100 band.
        Aggiorna_Barra(Barra_par, 95, 100, 100, 100)


        ' Only addresses 250 and 252 change the caption; any other address leaves the previous
        ' text.
        If Indirizzo_App = 250 Then

            Label_set_master.Text = "Parametri SET dal Master"

        End If


        If Indirizzo_App = 252 Then

            Label_set_master.Text = "Parametri SET dal WebServer"

        End If

        ' Reached only after every request succeeded, so the list is never loaded from a partly
        ' read table.
        Carica_lista_master(Tab_Azioni_temporanee)


        ''''''''''''''''''''''''''
        'fine parametri
        ''''''''''''''''''''''''''


Exit_Sub:

        ' This cleanup runs after success, after every early abort and, through Resume, after any
        ' runtime error.
        Barra_par.Visible = False

        Label_app_tx_rx.Visible = False          ' cancella testo !!
        Label_app_tx_rx.Text = ""

        Exit Sub

Err_Sub:

        ' Any runtime error, such as a port failure or a byte conversion overflow, is shown as
        ' text. Resume Exit_Sub then clears the error and still hides the progress controls.
        MsgBox(Err.Description)
        Resume Exit_Sub

    End Sub

#End Region
End Class
