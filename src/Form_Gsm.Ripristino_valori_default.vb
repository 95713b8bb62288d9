' Resets the program's configuration database to its built-in defaults and, on request, reloads
' the user and input/output views. Elimina_dati_database works through the typed dataset one table
' at a time. For each table it writes fixed values into rows at fixed indexes. Each change is then
' pushed to the database by ending pending edits, calling the table adapter's Update and refilling
' the table with Fill. The security inputs and sectors are handled differently: they are emptied
' by delete queries and then rebuilt with new rows. Progress goes to the bar passed in and, while
' the background worker bw is running, to bw; any runtime error is shown in a message box.
Imports System.ComponentModel
Imports System.Data.OleDb

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only on the "Load" path, from Utenti_Gsm_GetDataBy. It becomes the data source of
    ''' Utenti, which in turn feeds the Data_Utenti grid, so the grid shows this table until it is
    ''' reassigned.
    ''' </summary>
    Dim tabella_utenti As DataTable

#Region "Ripristino/Carica valori di default"
    ''' <summary>
    ''' Richiesta decides whether the views are reloaded at the end: only the exact string "Load"
    ''' triggers it, and any other value just resets the data. Barratipo is shown at the start and
    ''' hidden at exitpoint on both the normal and the error path. The method relies on each table
    ''' already holding enough rows for the fixed indexes it writes.
    ''' </summary>
    Private Sub Elimina_dati_database(ByVal Richiesta As String, ByVal Barratipo As ProgressBar)
        ' Any runtime error, such as a table with fewer rows than the indexes used below, jumps to
        ' errore. Tables already saved by an earlier Update stay saved, because nothing here rolls
        ' them back.
        On Error GoTo errore

        ' The bar restarts from zero on every call, so a previous reset leaves no leftover
        ' progress.
        Barratipo.Value = 0
        Barratipo.Visible = True
        ' The red colour is applied to Barra_parameter, not to Barratipo, whatever bar the caller
        ' passes.
        ChangeProgBarColor(Barra_parameter, ProgressBarColor.Red)
        ' Barra rossa, indica che comunque la funzione e' svolta su un lavoro inziato

        Aggiorna_Barra(Barratipo, 0, 30, 100, 100)
        ' The stage bounds given to Aggiorna_Barra (0 to 30) match the percentage sent to bw here.
        ' Progress is reported only while the worker is running.
        If bw.IsBusy = True Then bw.ReportProgress(30)
        ' Pumps pending window messages, so the bar can repaint between the long stages of this
        ' method.
        Application.DoEvents()

        '1) - Personale
        ' --------------
        ' Cancello la sola personalizzazione GSM degli utenti
        PersonaleTableAdapter.Elimina_utenti_Query()
        ' The delete query runs directly on the database. Validate and EndEdit commit any pending
        ' grid edit before Update sends in-memory changes. Fill then reloads Personale, so the
        ' dataset reflects the deletion.
        Validate()
        Utenti_Gsm_BindingSource.EndEdit()
        PersonaleTableAdapter.Update(DatiDataSet.Personale)
        PersonaleTableAdapter.Fill(DatiDataSet.Personale)

        ' 2) - Orario
        ' ------------
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Etichetta") = "Profilo 1"
        ' Row 0 becomes an always-open profile: every day enters at 00:00 and exits at 23:59, with
        ' pause and return left null. Together with the loop below, this needs at least five rows
        ' (indexes 0 to 4) in Orario_Accessi.
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Lunedi_entrata") = "00:00"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Lunedi_pausa") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Lunedi_rientro") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Lunedi_uscita") = "23:59"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Martedi_entrata") = "00:00"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Martedi_pausa") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Martedi_rientro") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Martedi_uscita") = "23:59"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Mercoledi_entrata") = "00:00"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Mercoledi_pausa") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Mercoledi_rientro") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Mercoledi_uscita") = "23:59"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Giovedi_entrata") = "00:00"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Giovedi_pausa") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Giovedi_rientro") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Giovedi_uscita") = "23:59"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Venerdi_entrata") = "00:00"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Venerdi_pausa") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Venerdi_rientro") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Venerdi_uscita") = "23:59"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Sabato_entrata") = "00:00"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Sabato_pausa") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Sabato_rientro") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Sabato_uscita") = "23:59"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Domenica_entrata") = "00:00"
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Domenica_pausa") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Domenica_rientro") = DBNull.Value
        Me.DatiDataSet.Orario_Accessi.Rows(0).Item("Domenica_uscita") = "23:59"

        ' Rows 1 to 4 get every time cleared. Rows 1 to 3 are labelled with their index plus one;
        ' for example, indice_profilo 2 gives "Profilo 3". Row 4 is labelled "Disabilitato"
        ' instead.
        For indice_profilo = 1 To 4
            If indice_profilo <= 3 Then
                Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Etichetta") = "Profilo " & Format(indice_profilo + 1, "")
            Else
                Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Etichetta") = "Disabilitato"
            End If

            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Lunedi_entrata") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Lunedi_pausa") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Lunedi_rientro") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Lunedi_uscita") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Martedi_entrata") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Martedi_pausa") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Martedi_rientro") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Martedi_uscita") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Mercoledi_entrata") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Mercoledi_pausa") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Mercoledi_rientro") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Mercoledi_uscita") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Giovedi_entrata") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Giovedi_pausa") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Giovedi_rientro") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Giovedi_uscita") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Venerdi_entrata") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Venerdi_pausa") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Venerdi_rientro") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Venerdi_uscita") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Sabato_entrata") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Sabato_pausa") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Sabato_rientro") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Sabato_uscita") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Domenica_entrata") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Domenica_pausa") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Domenica_rientro") = DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(indice_profilo).Item("Domenica_uscita") = DBNull.Value
        Next

        ' Stage 30 to 70; the percentage sent to bw again matches the bar's target.
        Aggiorna_Barra(Barratipo, 30, 70, 100, 100)
        If bw.IsBusy = True Then bw.ReportProgress(70)
        Application.DoEvents()

        ' The profiles are saved here, before the sector step. So the database already holds the
        ' reset profiles when the sectors ask Max_ID_Orario_Accessi for a profile id.
        Orari_Accessi_BindingSource.EndEdit()
        Validate()
        Orario_AccessiTableAdapter.Update(Me.DatiDataSet.Orario_Accessi)
        Orario_AccessiTableAdapter.Fill(Me.DatiDataSet.Orario_Accessi)

        ' 3) - Ingressi GSM
        ' -------------------
        For Ingresso_gsm = 0 To 7
            ' Eight input rows (0 to 7) are reset in the same way. Every flag is set off, the type
            ' becomes "Commutato", message and voice texts become null, and Preallarme becomes 0.
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Escluso") = False              ' campo Escluso
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Abilita_mex_on") = False      ' campo Abilita_sms
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Abilita_mex_off") = False      ' campo Abilita_sms
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Ingresso_tipo") = "Commutato"        ' campo Ingressi_sT
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Invio_fonia") = False              ' campo fonia
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Invio_Mex") = False            ' campo sms 
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Invio_Out1") = False           ' campo out1
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Invio_Out2") = False           ' campo out2
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Settore1") = False             ' campo settore 1
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Settore2") = False             ' campo settore 2
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Settore3") = False             ' campo settore 3
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Settore4") = False             ' campo settore 4
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Mex_On") = DBNull.Value        ' campo mex on
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Mex_Off") = DBNull.Value       ' campo mex off
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Fonia_On") = DBNull.Value            ' campo fonia on
            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Fonia_Off") = DBNull.Value           ' campo fonia off

            Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Preallarme") = 0           ' campo preallarme
            ' Builds the column names from the index. For example, Sms_Tel 0 writes "Sms1" and
            ' "Tel1", and Sms_Tel 7 writes "Sms8" and "Tel8". Columns Sms1..Sms8 and Tel1..Tel8
            ' must exist under exactly these names.
            For Sms_Tel = 0 To 7
                Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Sms" & (Sms_Tel + 1).ToString) = 0
                Me.DatiDataSet.Gsm_Ingressi.Rows(Ingresso_gsm).Item("Tel" & (Sms_Tel + 1).ToString) = 0
            Next

        Next

        ' Stage 70 to 90. No later progress step follows, and the bar is hidden at exitpoint.
        Aggiorna_Barra(Barratipo, 70, 90, 100, 100)
        If bw.IsBusy = True Then bw.ReportProgress(90)
        Application.DoEvents()

        ' The input rows are written now. The output, setup, operator and action edits below are
        ' only saved later, after the sectors are rebuilt.
        Validate()
        Gsm_Ingressi_BindingSource.EndEdit()
        Gsm_IngressiTableAdapter.Update(Me.DatiDataSet.Gsm_Ingressi)
        Gsm_IngressiTableAdapter.Fill(Me.DatiDataSet.Gsm_Ingressi)

        ' 4) - Uscite
        ' ------------
        Me.DatiDataSet.Gsm_Uscite.Rows(0).Item("Mex_Comando") = DBNull.Value
        ' Outputs 0 and 1 become impulsive with Timer 1, while outputs 2 and 3 get a null type and
        ' timer. All four rows stay in memory until the save block after the sector rows. An error
        ' in between leaves them unsaved.
        Me.DatiDataSet.Gsm_Uscite.Rows(0).Item("Nome_Uscita") = "Out1"
        Me.DatiDataSet.Gsm_Uscite.Rows(0).Item("Uscita_Tipo") = "Impulsivo"
        Me.DatiDataSet.Gsm_Uscite.Rows(0).Item("Timer") = 1
        Me.DatiDataSet.Gsm_Uscite.Rows(0).Item("Tipo_Id_chiamata") = False

        Me.DatiDataSet.Gsm_Uscite.Rows(1).Item("Mex_Comando") = DBNull.Value
        Me.DatiDataSet.Gsm_Uscite.Rows(1).Item("Nome_Uscita") = "Out2"
        Me.DatiDataSet.Gsm_Uscite.Rows(1).Item("Uscita_Tipo") = "Impulsivo"
        Me.DatiDataSet.Gsm_Uscite.Rows(1).Item("Timer") = 1
        Me.DatiDataSet.Gsm_Uscite.Rows(1).Item("Tipo_Id_chiamata") = False

        Me.DatiDataSet.Gsm_Uscite.Rows(2).Item("Mex_Comando") = DBNull.Value
        Me.DatiDataSet.Gsm_Uscite.Rows(2).Item("Nome_Uscita") = "Out3"
        Me.DatiDataSet.Gsm_Uscite.Rows(2).Item("Uscita_Tipo") = DBNull.Value
        Me.DatiDataSet.Gsm_Uscite.Rows(2).Item("Timer") = DBNull.Value
        Me.DatiDataSet.Gsm_Uscite.Rows(2).Item("Tipo_Id_chiamata") = False

        Me.DatiDataSet.Gsm_Uscite.Rows(3).Item("Mex_Comando") = DBNull.Value
        Me.DatiDataSet.Gsm_Uscite.Rows(3).Item("Nome_Uscita") = "Out4"
        Me.DatiDataSet.Gsm_Uscite.Rows(3).Item("Uscita_Tipo") = DBNull.Value
        Me.DatiDataSet.Gsm_Uscite.Rows(3).Item("Timer") = DBNull.Value
        Me.DatiDataSet.Gsm_Uscite.Rows(3).Item("Tipo_Id_chiamata") = False

        ' 5) - Setup
        ' ------------
        Me.DatiDataSet.Setup.Rows(0).Item("Gsm_durata_mex_audio") = 20
        ' Every value here goes into the single Setup row at index 0, which is saved with the
        ' other pending tables near the end.
        Me.DatiDataSet.Setup.Rows(0).Item("Gsm_cicli_chiamata_audio") = 1
        Me.DatiDataSet.Setup.Rows(0).Item("Tempo_uscita_settori") = 10
        Me.DatiDataSet.Setup.Rows(0).Item("Gestore") = 1

        ' --------------------------------------------------------------------------------------
        ' 6) - Tastiere 1 e 2 - Setup 
        ' -----------------------------
        Me.DatiDataSet.Setup.Rows(0).Item("Porta_lan") = 747
        ' The Bluetooth name and the four passwords are cleared. Each code action and each of the
        ' eight keypad types is set to 0.
        Me.DatiDataSet.Setup.Rows(0).Item("Nome_Blutooth") = DBNull.Value
        Me.DatiDataSet.Setup.Rows(0).Item("Password1") = DBNull.Value
        Me.DatiDataSet.Setup.Rows(0).Item("Password2") = DBNull.Value
        Me.DatiDataSet.Setup.Rows(0).Item("Password3") = DBNull.Value
        Me.DatiDataSet.Setup.Rows(0).Item("Password4") = DBNull.Value
        Me.DatiDataSet.Setup.Rows(0).Item("Azione_CodPass1") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("Azione_CodPass2") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("Azione_CodPass3") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("Azione_CodPass4") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("TipoTastiera1") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("TipoTastiera2") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("TipoTastiera3") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("TipoTastiera4") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("TipoTastiera5") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("TipoTastiera6") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("TipoTastiera7") = 0       '"Off"
        Me.DatiDataSet.Setup.Rows(0).Item("TipoTastiera8") = 0       '"Off"
        ' --------------------------------------------------------------------------------------

        ' - Gestori Gsm
        ' --------------------------------------------------------------------------------------

        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Nome") = "Nessun Gest"
        ' Row 0 is a placeholder operator with every field null. Rows 1 to 4 receive fixed names,
        ' numbers, request texts and APNs, so Gsm_Gestori must hold at least five rows.
        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Numero_ric_credito") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Mex_richiesta_credito") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Numero_Amministratore") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Numero_centro_mes1") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Numero_centro_mes2") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Numero_centro_mes3") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Apn") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Apn_User") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(0).Item("Apn_Pass") = DBNull.Value

        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Nome") = "TIM"
        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Numero_ric_credito") = "40916"
        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Mex_richiesta_credito") = "PRECRESIN"
        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Numero_Amministratore") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Numero_centro_mes1") = "40916"
        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Numero_centro_mes2") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Numero_centro_mes3") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Apn") = "ibox.tim.it"
        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Apn_User") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(1).Item("Apn_Pass") = DBNull.Value

        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Nome") = "WIND"
        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Numero_ric_credito") = "4155"
        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Mex_richiesta_credito") = "SALDO"
        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Numero_Amministratore") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Numero_centro_mes1") = "7596+646"
        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Numero_centro_mes2") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Numero_centro_mes3") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Apn") = "internet.wind"
        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Apn_User") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(2).Item("Apn_Pass") = DBNull.Value

        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Nome") = "VODAFONE"
        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Numero_ric_credito") = "0000"
        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Mex_richiesta_credito") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Numero_Amministratore") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Numero_centro_mes1") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Numero_centro_mes2") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Numero_centro_mes3") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Apn") = "mobile.vodafone.it"
        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Apn_User") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(3).Item("Apn_Pass") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Nome") = "FASTWEB"
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Numero_ric_credito") = "4046"
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Mex_richiesta_credito") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Numero_Amministratore") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Numero_centro_mes1") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Numero_centro_mes2") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Numero_centro_mes3") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Apn") = "apn.fastweb.it"
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Apn_User") = DBNull.Value
        Me.DatiDataSet.Gsm_Gestori.Rows(4).Item("Apn_Pass") = DBNull.Value

        ' ---------------------------------------------------------------------
        ' 7) - Azioni Sms
        ' --------------------------------------------------------------------
        ' Configuro le azioni interne solo per il possesso o meno della energia e della batteria
        For b = 0 To 19
            ' Twenty action rows are reset. Only rows 0 to 2 get a message text, rows 3 to 19 get
            ' null, and every Tel1..Tel8 flag on all twenty rows is set to False.
            If b = 0 Then Me.DatiDataSet.Azioni_Gsm(b).Item("Messaggio") = "Mancanza Energia"
            If b = 1 Then Me.DatiDataSet.Azioni_Gsm(b).Item("Messaggio") = "Energia Attiva"
            If b = 2 Then Me.DatiDataSet.Azioni_Gsm(b).Item("Messaggio") = "Batteria Scarica"
            If b > 2 Then Me.DatiDataSet.Azioni_Gsm(b).Item("Messaggio") = DBNull.Value

            Me.DatiDataSet.Azioni_Gsm.Rows(b).Item("Tel1") = False
            Me.DatiDataSet.Azioni_Gsm.Rows(b).Item("Tel2") = False
            Me.DatiDataSet.Azioni_Gsm.Rows(b).Item("Tel3") = False
            Me.DatiDataSet.Azioni_Gsm.Rows(b).Item("Tel4") = False
            Me.DatiDataSet.Azioni_Gsm.Rows(b).Item("Tel5") = False
            Me.DatiDataSet.Azioni_Gsm.Rows(b).Item("Tel6") = False
            Me.DatiDataSet.Azioni_Gsm.Rows(b).Item("Tel7") = False
            Me.DatiDataSet.Azioni_Gsm.Rows(b).Item("Tel8") = False
        Next
        ' The ten internal action rows lose their message and output name, and Periferica and Tipo
        ' are set to 0.
        For b = 0 To 9
            Me.DatiDataSet.Azioni_Gsm_Interne.Rows(b).Item("Messaggio") = DBNull.Value
            Me.DatiDataSet.Azioni_Gsm_Interne.Rows(b).Item("Nome_Out") = DBNull.Value
            Me.DatiDataSet.Azioni_Gsm_Interne.Rows(b).Item("Periferica") = 0
            Me.DatiDataSet.Azioni_Gsm_Interne.Rows(b).Item("Tipo") = 0
        Next

        ' - Azioni Sms
        ' -------------
        ' Aggiorno il dataGrid che contiene la matrice GSM
        Sicurezza_IngressiTableAdapter.Ingressi_DeleteQuery()
        ' Both delete queries act directly on the database. The Update/Fill pair below then
        ' reloads the two tables empty. Without that refill, the rows added next would join the
        ' old rows still held in the dataset.
        Sicurezza_SettoriTableAdapter.Settori_DeleteQuery()

        Validate()
        Sicurezza_Ingressi_BindingSource.EndEdit()
        Sicurezza_IngressiTableAdapter.Update(Me.DatiDataSet.Sicurezza_Ingressi)
        Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)
        Sicurezza_Settori_BindingSource.EndEdit()
        Sicurezza_SettoriTableAdapter.Update(Me.DatiDataSet.Sicurezza_Settori)
        Sicurezza_SettoriTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Settori)

        For Numero_Ingresso = 0 To 7
            ' Eight input rows are built from scratch. For example, Numero_Ingresso 0 gives
            ' Ingresso "1" and Descrizione "Ingresso1"; Periferica and Nodo are left null.
            Dim riga_Ingresso As DataRow = Me.DatiDataSet.Sicurezza_Ingressi.NewRow
            riga_Ingresso("Ingresso") = Format(Numero_Ingresso + 1, "")
            riga_Ingresso("Descrizione") = "Ingresso" & Format(Numero_Ingresso + 1, "")
            riga_Ingresso("Periferica") = DBNull.Value
            riga_Ingresso("Nodo") = DBNull.Value
            Me.DatiDataSet.Sicurezza_Ingressi.Rows.Add(riga_Ingresso)
        Next

        For Settore = 0 To 3
            Dim riga_settore As DataRow = Me.DatiDataSet.Sicurezza_Settori.NewRow
            riga_settore.Item("Settore") = Format(Settore + 1, "")
            riga_settore.Item("Descrizione") = "Settore" & Format(Settore + 1, "")
            ' The profile id comes from a database query made once per sector, so all four sectors
            ' get whatever that query returns at this point. Settori_inseriti must have indexes 0
            ' to 3, and each of them is set to True.
            riga_settore.Item("Profilo") = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi()
            Settori_inseriti(Settore) = True
            riga_settore.Item("Periferica") = DBNull.Value
            riga_settore.Item("Nodo") = DBNull.Value

            Me.DatiDataSet.Sicurezza_Settori.Rows.Add(riga_settore)
        Next

        ' Update inserts the twelve new rows. Fill reloads both tables, so the dataset holds the
        ' stored rows, including any values the database assigns.
        Validate()
        Sicurezza_Ingressi_BindingSource.EndEdit()
        Sicurezza_IngressiTableAdapter.Update(Me.DatiDataSet.Sicurezza_Ingressi)
        Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)
        Sicurezza_Settori_BindingSource.EndEdit()
        Sicurezza_SettoriTableAdapter.Update(Me.DatiDataSet.Sicurezza_Settori)
        Sicurezza_SettoriTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Settori)

        ' Saves the remaining tables edited in memory above (outputs, setup, operators, GSM
        ' actions and internal actions). Each uses the same EndEdit, Update, Fill sequence.
        Gsm_Out_BindingSource.EndEdit()
        Gsm_UsciteTableAdapter.Update(Me.DatiDataSet.Gsm_Uscite)
        Gsm_UsciteTableAdapter.Fill(Me.DatiDataSet.Gsm_Uscite)

        ' - Setup
        ' -------------
        SetUpBindingSource.EndEdit()
        SetupTableAdapter.Update(Me.DatiDataSet.Setup)
        SetupTableAdapter.Fill(Me.DatiDataSet.Setup)

        ' - Gestori Gsm
        ' ------------- 
        Gestori_BindingSource.EndEdit()
        Gsm_GestoriTableAdapter.Update(Me.DatiDataSet.Gsm_Gestori)
        Gsm_GestoriTableAdapter.Fill(Me.DatiDataSet.Gsm_Gestori)

        Azioni_Gsm_BindingSource.EndEdit()
        Azioni_GsmTableAdapter.Update(Me.DatiDataSet.Azioni_Gsm)
        Azioni_GsmTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm)

        Azioni_Gsm_Interne_BindingSource.EndEdit()
        Azioni_Gsm_InterneTableAdapter.Update(Me.DatiDataSet.Azioni_Gsm_Interne)
        Azioni_Gsm_InterneTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm_Interne)

        ' - Carico i dati utenti
        ' ----------------------
        If Richiesta = "Load" Then
            ' - Rimuovo la funzione per evitare anomalie con il loading del form
            RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
            ' rimuovo l'handler che impedisce la modifica di una cella
            RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged 'gestisce il bottone senza doppio click di Data_Modify
            ' The two grid handlers are detached while the data source is swapped, so rebinding
            ' does not fire them. They are attached again right after.
            tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy
            Utenti.DataSource = tabella_utenti
            Data_Utenti.DataSource = Utenti
            ' - Riprete l'utilizzo della funzione dopo il loading
            AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
            AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

            ' Reloads the input/output view, then the time mask for the profile whose Col2 is
            ' selected in Orario_accessi. If nothing is selected there, the access fails and
            ' control jumps to errore.
            Load_IN_OUT()
            Caricamento_Maschera_Orari(CInt(Orario_accessi.SelectedItem.Col2), "Load")
            ' The sector grid is bound to a freshly queried table, not to the Sicurezza_Settori
            ' table saved above.
            Sicurezza_settori_tab.DataSource = Sicurezza_SettoriTableAdapter.ListaSettoriAkitaGetDataBy
        End If

' Reached both at the normal end and through Resume from errore, so the bar is hidden on both
' paths.
exitpoint:
        Barratipo.Visible = False
        Exit Sub
errore:
        ' Shows only the error text. Resume exitpoint clears the error state and skips whatever
        ' steps were left.
        MsgBox(Err.Description)
        Resume exitpoint

    End Sub

#End Region
End Class
