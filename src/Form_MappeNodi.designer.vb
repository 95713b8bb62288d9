Partial Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_MappeNodi))
        Me.Immag_messaggio = New System.Windows.Forms.PictureBox()
        Me.Timer_RS_232 = New System.Windows.Forms.Timer(Me.components)
        Me.Master_sede_2 = New System.Windows.Forms.Button()
        Me.Label_master_2 = New System.Windows.Forms.Label()
        Me.Timer_messaggio = New System.Windows.Forms.Timer(Me.components)
        Me.Esci = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.seriale_setup = New System.Windows.Forms.ComboBox()
        Me.Button_com = New System.Windows.Forms.Button()
        Me.Immagine_nodo = New System.Windows.Forms.PictureBox()
        Me.Label_ID_nodo = New System.Windows.Forms.Label()
        Me.Messaggio = New System.Windows.Forms.Label()
        Me.Testo_allarme_tipo = New System.Windows.Forms.Label()
        Me.Testo_allarme_nodo = New System.Windows.Forms.Label()
        Me.Button_Esporta_file = New System.Windows.Forms.Button()
        Me.Button_Importa_file = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel_allarmi = New System.Windows.Forms.Panel()
        Me.Panel_comandi = New System.Windows.Forms.Panel()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Button_Parametri = New System.Windows.Forms.Button()
        Me.Button_Scrivi_generale = New System.Windows.Forms.Button()
        Me.Button_Leggi_generale = New System.Windows.Forms.Button()
        Me.Button_esci_parameter = New System.Windows.Forms.Button()
        Me.Button_test_nodi = New System.Windows.Forms.Button()
        Me.Nodi_abilitati = New MTGCComboBox()
        Me.Label_nodo = New System.Windows.Forms.Label()
        Me.Button_Clona = New System.Windows.Forms.Button()
        Me.Button_Elimina = New System.Windows.Forms.Button()
        Me.Button_Aggiorna = New System.Windows.Forms.Button()
        Me.Button_scenari = New System.Windows.Forms.Button()
        Me.LineaVER = New System.Windows.Forms.Panel()
        Me.LineaOR = New System.Windows.Forms.Panel()
        Me.Button_ora_day = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Ora = New System.Windows.Forms.MaskedTextBox()
        Me.Settimana = New System.Windows.Forms.TextBox()
        Me.Scegli_settimana = New System.Windows.Forms.ComboBox()
        Me.Data = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_Id_sedi = New System.Windows.Forms.TextBox()
        Me.Scegli_sedi = New MTGCComboBox()
        Me.Barra_par = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_sedi = New System.Windows.Forms.TextBox()
        Me.Classe_Nodo_Tipo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Nodo_etichetta = New System.Windows.Forms.TextBox()
        Me.Button_out2 = New System.Windows.Forms.Button()
        Me.Button_out1 = New System.Windows.Forms.Button()
        Me.All_Button4 = New System.Windows.Forms.Button()
        Me.All_Button3 = New System.Windows.Forms.Button()
        Me.Button_ID_Nodo = New System.Windows.Forms.Button()
        Me.All_Button2 = New System.Windows.Forms.Button()
        Me.All_Button1 = New System.Windows.Forms.Button()
        Me.TextBox_ID_Nodo = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.All_Text4 = New System.Windows.Forms.TextBox()
        Me.All_Text3 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Usc_Text2 = New System.Windows.Forms.TextBox()
        Me.Usc_Text1 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.All_Text2 = New System.Windows.Forms.TextBox()
        Me.All_Text1 = New System.Windows.Forms.TextBox()
        Me.Button_azzera_Archivi = New System.Windows.Forms.Button()
        Me.Button_disabilita_profilo = New System.Windows.Forms.Button()
        Me.Button_scrivi_cardservice = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox_n_profilo = New System.Windows.Forms.TextBox()
        Me.Seriale_card = New System.Windows.Forms.TextBox()
        Me.Button_abilita_profilo = New System.Windows.Forms.Button()
        Me.Leggi_orario = New System.Windows.Forms.Button()
        Me.Button_esci_parametri = New System.Windows.Forms.Button()
        Me.Tasto_salva = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button_azioni_inserisci = New System.Windows.Forms.Button()
        Me.Button_modifica = New System.Windows.Forms.Button()
        Me.Barra_sinottico = New System.Windows.Forms.ProgressBar()
        Me.Label_sinottico = New System.Windows.Forms.Label()
        Me.Button_elimina_sinottico = New System.Windows.Forms.Button()
        Me.Lista_Periferiche_Sinottico = New System.Windows.Forms.DataGridView()
        Me.Panel_cambio_pagina = New System.Windows.Forms.Panel()
        Me.Label_progetto = New System.Windows.Forms.Label()
        Me.Barra_parameter = New System.Windows.Forms.ProgressBar()
        Me.Button_riduci = New System.Windows.Forms.Button()
        Me.ParametriSW = New System.Windows.Forms.Button()
        Me.Tasto_salva_accessi = New System.Windows.Forms.Button()
        Me.Lista_profili_orari = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Ricevi_Dati = New System.Windows.Forms.Button()
        Me.Invia_Dati = New System.Windows.Forms.Button()
        Me.Tasto_modifica_accessi = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Etichetta_profilo_accessi = New System.Windows.Forms.TextBox()
        Me.Domenica_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Giovedi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Giovedi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Mercoledi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Orario_accessi = New MTGCComboBox()
        Me.Giovedi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Mercoledi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Giovedi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Lunedi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Mercoledi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Domenica_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Mercoledi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Martedi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Venerdi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Domenica_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Martedi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Venerdi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Martedi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Domenica_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Venerdi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Martedi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Sabato_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Venerdi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Lunedi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Sabato_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Sabato_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Lunedi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Lunedi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Sabato_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Lista_storico = New System.Windows.Forms.DataGridView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Profilo_Letto = New MTGCComboBox()
        Me.Lista_badge = New System.Windows.Forms.DataGridView()
        Me.Lista_profili = New System.Windows.Forms.DataGridView()
        Me.BackgroundWorker_nodi = New System.ComponentModel.BackgroundWorker()
        Me.Picture_Maschera = New System.Windows.Forms.PictureBox()
        Me.Save_File = New System.Windows.Forms.SaveFileDialog()
        Me.Open_File = New System.Windows.Forms.OpenFileDialog()
        Me.Etichetta_scenari = New System.Windows.Forms.Label()
        Me.TabControl_SET = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button_Sinottico_archivio = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox_password = New System.Windows.Forms.TextBox()
        Me.CheckBox_Lavoro = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Accessi = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ButtonChiudiProfiliorario = New System.Windows.Forms.Button()
        Me.Label_Profili_orari = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Button_scen_archiviati = New System.Windows.Forms.Button()
        Me.Lista_Scenario = New System.Windows.Forms.DataGridView()
        Me.Label_letti_scenari = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel_set_master = New System.Windows.Forms.Panel()
        Me.Label_set_master = New System.Windows.Forms.Label()
        Me.Button_esci_panel_set_mast = New System.Windows.Forms.Button()
        Me.Lista_Set_Master = New System.Windows.Forms.DataGridView()
        Me.GroupBox_Posta_Master = New System.Windows.Forms.GroupBox()
        Me.Button_salva_web = New System.Windows.Forms.Button()
        Me.Button_ip_server = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Ip_posta1 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Server_posta_text = New System.Windows.Forms.TextBox()
        Me.Ip_posta2 = New System.Windows.Forms.TextBox()
        Me.Ip_posta3 = New System.Windows.Forms.TextBox()
        Me.Chek_Notifiche_allarmi = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Ip_posta4 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Porta_posta = New System.Windows.Forms.TextBox()
        Me.Mittente_posta = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Mittente_nome = New System.Windows.Forms.TextBox()
        Me.Pw_posta = New System.Windows.Forms.TextBox()
        Me.Check_autor_posta = New System.Windows.Forms.CheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.User_posta = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text_centrale = New System.Windows.Forms.TextBox()
        Me.Chek_Rele_Buzzer = New System.Windows.Forms.CheckBox()
        Me.Button_el_par_all_master = New System.Windows.Forms.Button()
        Me.Ricerca_centrali_sede = New MTGCComboBox()
        Me.Chek_Lan_allarmi = New System.Windows.Forms.CheckBox()
        Me.Text_mod_sic = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_1 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_1 = New System.Windows.Forms.TextBox()
        Me.Nodo_edit1 = New MTGCComboBox()
        Me.Dato_L_Edit1 = New MTGCComboBox()
        Me.Text_nodo_1 = New System.Windows.Forms.TextBox()
        Me.Dato_H_Edit1 = New MTGCComboBox()
        Me.Text_perif_1 = New System.Windows.Forms.TextBox()
        Me.Periferica_Edit1 = New MTGCComboBox()
        Me.GroupBox_OraMaster = New System.Windows.Forms.GroupBox()
        Me.Button_ora_day_master = New System.Windows.Forms.Button()
        Me.Leggi_orario_master = New System.Windows.Forms.Button()
        Me.Data_Master = New System.Windows.Forms.MaskedTextBox()
        Me.Ora_Master = New System.Windows.Forms.MaskedTextBox()
        Me.Scegli_Settimana_Master = New System.Windows.Forms.ComboBox()
        Me.Settimana_master = New System.Windows.Forms.TextBox()
        Me.TextBox_nem_sede = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Text_sede_master = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Panel_Parametri = New System.Windows.Forms.Panel()
        Me.Button_salva_set = New System.Windows.Forms.Button()
        Me.Nodi_Abilitati_tx = New MTGCComboBox()
        Me.Nodi_Abilitati_rx = New MTGCComboBox()
        Me.Label_app_tx_rx = New System.Windows.Forms.Label()
        Me.Button_Nuovo_Nodo = New System.Windows.Forms.Button()
        Me.Etichetta_Nuovo_Nodo = New System.Windows.Forms.Label()
        Me.Panel_Allarm_room = New System.Windows.Forms.Panel()
        Me.Panel_Progetto = New System.Windows.Forms.Panel()
        Me.Button_esci_proget = New System.Windows.Forms.Button()
        Me.Button_File = New System.Windows.Forms.Button()
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Data_proget = New System.Windows.Forms.MaskedTextBox()
        Me.Utente_proget = New System.Windows.Forms.TextBox()
        Me.Applicazione_proget = New System.Windows.Forms.TextBox()
        Me.Master_sede_1 = New System.Windows.Forms.Button()
        Me.Label_master_1 = New System.Windows.Forms.Label()
        Me.Label_master_3 = New System.Windows.Forms.Label()
        Me.Master_sede_3 = New System.Windows.Forms.Button()
        Me.Label_master_4 = New System.Windows.Forms.Label()
        Me.Master_sede_4 = New System.Windows.Forms.Button()
        Me.Label_master_5 = New System.Windows.Forms.Label()
        Me.Master_sede_5 = New System.Windows.Forms.Button()
        Me.Label_master_6 = New System.Windows.Forms.Label()
        Me.Master_sede_6 = New System.Windows.Forms.Button()
        Me.Label_master_9 = New System.Windows.Forms.Label()
        Me.Master_sede_9 = New System.Windows.Forms.Button()
        Me.Label_master_10 = New System.Windows.Forms.Label()
        Me.Master_sede_10 = New System.Windows.Forms.Button()
        Me.Label_master_7 = New System.Windows.Forms.Label()
        Me.Master_sede_7 = New System.Windows.Forms.Button()
        Me.Label_master_8 = New System.Windows.Forms.Label()
        Me.Master_sede_8 = New System.Windows.Forms.Button()
        Me.DatiDataSet = New WelneRen.DatiDataSet()
        Me.NodoTableAdapter = New WelneRen.DatiDataSetTableAdapters.NodoTableAdapter()
        Me.PerifericheTableAdapter = New WelneRen.DatiDataSetTableAdapters.PerifericheTableAdapter()
        Me.Azioni_SinotticoTableAdapter = New WelneRen.DatiDataSetTableAdapters.Azioni_SinotticoTableAdapter()
        Me.ScenariTableAdapter = New WelneRen.DatiDataSetTableAdapters.ScenariTableAdapter()
        Me.Orario_AccessiTableAdapter = New WelneRen.DatiDataSetTableAdapters.Orario_AccessiTableAdapter()
        Me.Elenco_ScenariTableAdapter = New WelneRen.DatiDataSetTableAdapters.Elenco_ScenariTableAdapter()
        Me.Sicurezza_IngressiTableAdapter = New WelneRen.DatiDataSetTableAdapters.Sicurezza_IngressiTableAdapter()
        Me.Sicurezza_SettoriTableAdapter = New WelneRen.DatiDataSetTableAdapters.Sicurezza_SettoriTableAdapter()
        Me.Nodo_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Periferiche_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Sedi_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SediTableAdapter = New WelneRen.DatiDataSetTableAdapters.SediTableAdapter()
        Me.Azioni_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AzioneTableAdapter = New WelneRen.DatiDataSetTableAdapters.AzioneTableAdapter()
        Me.Azioni_sinottico_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Scenari_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Orario_Accessi_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Elenco_Senario_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ing_Sicurezza_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Settori_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SetUp_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DatiDataSet1 = New WelneRen.DatiDataSet()
        Me.SetupTableAdapter = New WelneRen.DatiDataSetTableAdapters.SetupTableAdapter()
        Me.Button_nuova_sede = New System.Windows.Forms.Button()
        Me.Etichetta_nuova_sede = New System.Windows.Forms.Label()
        CType(Me.Immag_messaggio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Immagine_nodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_allarmi.SuspendLayout()
        Me.Panel_comandi.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lista_Periferiche_Sinottico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_cambio_pagina.SuspendLayout()
        CType(Me.Lista_profili_orari, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lista_storico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lista_badge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lista_profili, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Maschera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl_SET.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.Lista_Scenario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.Panel_set_master.SuspendLayout()
        CType(Me.Lista_Set_Master, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Posta_Master.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox_OraMaster.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel_Parametri.SuspendLayout()
        Me.Panel_Allarm_room.SuspendLayout()
        Me.Panel_Progetto.SuspendLayout()
        CType(Me.DatiDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nodo_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Periferiche_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sedi_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Azioni_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Azioni_sinottico_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scenari_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Orario_Accessi_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Elenco_Senario_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ing_Sicurezza_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Settori_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetUp_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DatiDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Immag_messaggio
        '
        Me.Immag_messaggio.BackgroundImage = My.Resources.Resources._Error
        Me.Immag_messaggio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Immag_messaggio.Location = New System.Drawing.Point(255, 7)
        Me.Immag_messaggio.Name = "Immag_messaggio"
        Me.Immag_messaggio.Size = New System.Drawing.Size(22, 18)
        Me.Immag_messaggio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Immag_messaggio.TabIndex = 274
        Me.Immag_messaggio.TabStop = False
        Me.Immag_messaggio.Visible = False
        '
        'Timer_RS_232
        '
        Me.Timer_RS_232.Interval = 1000
        '
        'Master_sede_2
        '
        Me.Master_sede_2.BackgroundImage = My.Resources.Resources.S_MASTER
        Me.Master_sede_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Master_sede_2.Location = New System.Drawing.Point(106, 620)
        Me.Master_sede_2.Name = "Master_sede_2"
        Me.Master_sede_2.Size = New System.Drawing.Size(50, 50)
        Me.Master_sede_2.TabIndex = 283
        Me.Master_sede_2.UseVisualStyleBackColor = True
        Me.Master_sede_2.Visible = False
        '
        'Label_master_2
        '
        Me.Label_master_2.AutoSize = True
        Me.Label_master_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_master_2.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_master_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_master_2.Location = New System.Drawing.Point(113, 674)
        Me.Label_master_2.Name = "Label_master_2"
        Me.Label_master_2.Size = New System.Drawing.Size(37, 13)
        Me.Label_master_2.TabIndex = 285
        Me.Label_master_2.Text = "Master"
        Me.Label_master_2.Visible = False
        '
        'Timer_messaggio
        '
        Me.Timer_messaggio.Interval = 1000
        '
        'Esci
        '
        Me.Esci.BackColor = System.Drawing.Color.Gainsboro
        Me.Esci.BackgroundImage = My.Resources.Resources.EsciN
        Me.Esci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Esci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Esci.ForeColor = System.Drawing.Color.Gainsboro
        Me.Esci.Location = New System.Drawing.Point(1229, 5)
        Me.Esci.Name = "Esci"
        Me.Esci.Size = New System.Drawing.Size(18, 17)
        Me.Esci.TabIndex = 286
        Me.Esci.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.Label84)
        Me.Panel1.Controls.Add(Me.seriale_setup)
        Me.Panel1.Controls.Add(Me.Button_com)
        Me.Panel1.Controls.Add(Me.Immag_messaggio)
        Me.Panel1.Controls.Add(Me.Immagine_nodo)
        Me.Panel1.Controls.Add(Me.Label_ID_nodo)
        Me.Panel1.Controls.Add(Me.Messaggio)
        Me.Panel1.Location = New System.Drawing.Point(0, 706)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1360, 30)
        Me.Panel1.TabIndex = 287
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Image = My.Resources.Resources.vimag_trasp
        Me.PictureBox6.Location = New System.Drawing.Point(1275, 7)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(73, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 1025
        Me.PictureBox6.TabStop = False
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Century Gothic", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label84.Location = New System.Drawing.Point(1202, 9)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(60, 13)
        Me.Label84.TabIndex = 1024
        Me.Label84.Text = "Software by"
        '
        'seriale_setup
        '
        Me.seriale_setup.BackColor = System.Drawing.Color.LightCyan
        Me.seriale_setup.Cursor = System.Windows.Forms.Cursors.Default
        Me.seriale_setup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.seriale_setup.DropDownWidth = 200
        Me.seriale_setup.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seriale_setup.FormattingEnabled = True
        Me.seriale_setup.Location = New System.Drawing.Point(204, 4)
        Me.seriale_setup.Name = "seriale_setup"
        Me.seriale_setup.Size = New System.Drawing.Size(19, 23)
        Me.seriale_setup.TabIndex = 770
        '
        'Button_com
        '
        Me.Button_com.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_com.BackgroundImage = My.Resources.Resources.S_SCENARI
        Me.Button_com.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_com.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_com.Location = New System.Drawing.Point(224, 3)
        Me.Button_com.Name = "Button_com"
        Me.Button_com.Size = New System.Drawing.Size(25, 26)
        Me.Button_com.TabIndex = 771
        Me.Button_com.UseVisualStyleBackColor = False
        '
        'Immagine_nodo
        '
        Me.Immagine_nodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Immagine_nodo.Image = My.Resources.Resources.connessione
        Me.Immagine_nodo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Immagine_nodo.Location = New System.Drawing.Point(9, 12)
        Me.Immagine_nodo.Name = "Immagine_nodo"
        Me.Immagine_nodo.Size = New System.Drawing.Size(94, 6)
        Me.Immagine_nodo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Immagine_nodo.TabIndex = 431
        Me.Immagine_nodo.TabStop = False
        '
        'Label_ID_nodo
        '
        Me.Label_ID_nodo.AutoSize = True
        Me.Label_ID_nodo.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_ID_nodo.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ID_nodo.ForeColor = System.Drawing.Color.Red
        Me.Label_ID_nodo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_ID_nodo.Location = New System.Drawing.Point(111, 8)
        Me.Label_ID_nodo.Name = "Label_ID_nodo"
        Me.Label_ID_nodo.Size = New System.Drawing.Size(83, 13)
        Me.Label_ID_nodo.TabIndex = 430
        Me.Label_ID_nodo.Text = "NODO USB N 233"
        '
        'Messaggio
        '
        Me.Messaggio.AutoSize = True
        Me.Messaggio.BackColor = System.Drawing.Color.Gainsboro
        Me.Messaggio.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Messaggio.ForeColor = System.Drawing.Color.Navy
        Me.Messaggio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Messaggio.Location = New System.Drawing.Point(281, 8)
        Me.Messaggio.Name = "Messaggio"
        Me.Messaggio.Size = New System.Drawing.Size(65, 15)
        Me.Messaggio.TabIndex = 548
        Me.Messaggio.Text = "Messaggio"
        '
        'Testo_allarme_tipo
        '
        Me.Testo_allarme_tipo.AutoSize = True
        Me.Testo_allarme_tipo.BackColor = System.Drawing.Color.Transparent
        Me.Testo_allarme_tipo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Testo_allarme_tipo.ForeColor = System.Drawing.Color.White
        Me.Testo_allarme_tipo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Testo_allarme_tipo.Location = New System.Drawing.Point(176, 15)
        Me.Testo_allarme_tipo.Name = "Testo_allarme_tipo"
        Me.Testo_allarme_tipo.Size = New System.Drawing.Size(71, 19)
        Me.Testo_allarme_tipo.TabIndex = 556
        Me.Testo_allarme_tipo.Text = "Allarme"
        '
        'Testo_allarme_nodo
        '
        Me.Testo_allarme_nodo.AutoSize = True
        Me.Testo_allarme_nodo.BackColor = System.Drawing.Color.Transparent
        Me.Testo_allarme_nodo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Testo_allarme_nodo.ForeColor = System.Drawing.Color.White
        Me.Testo_allarme_nodo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Testo_allarme_nodo.Location = New System.Drawing.Point(70, 15)
        Me.Testo_allarme_nodo.Name = "Testo_allarme_nodo"
        Me.Testo_allarme_nodo.Size = New System.Drawing.Size(52, 19)
        Me.Testo_allarme_nodo.TabIndex = 557
        Me.Testo_allarme_nodo.Text = "Nodo"
        '
        'Button_Esporta_file
        '
        Me.Button_Esporta_file.BackColor = System.Drawing.Color.LightGray
        Me.Button_Esporta_file.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_Esporta_file.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Esporta_file.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_Esporta_file.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Esporta_file.Location = New System.Drawing.Point(9, 3)
        Me.Button_Esporta_file.Name = "Button_Esporta_file"
        Me.Button_Esporta_file.Size = New System.Drawing.Size(72, 22)
        Me.Button_Esporta_file.TabIndex = 793
        Me.Button_Esporta_file.Text = "Esporta File"
        Me.Button_Esporta_file.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Esporta_file.UseVisualStyleBackColor = False
        '
        'Button_Importa_file
        '
        Me.Button_Importa_file.BackColor = System.Drawing.Color.LightGray
        Me.Button_Importa_file.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_Importa_file.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Importa_file.ForeColor = System.Drawing.Color.Green
        Me.Button_Importa_file.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Importa_file.Location = New System.Drawing.Point(85, 3)
        Me.Button_Importa_file.Name = "Button_Importa_file"
        Me.Button_Importa_file.Size = New System.Drawing.Size(72, 22)
        Me.Button_Importa_file.TabIndex = 797
        Me.Button_Importa_file.Text = "Importa File"
        Me.Button_Importa_file.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Importa_file.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(14, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 15)
        Me.Label3.TabIndex = 555
        Me.Label3.Text = "Controllo"
        '
        'Panel_allarmi
        '
        Me.Panel_allarmi.BackColor = System.Drawing.Color.Silver
        Me.Panel_allarmi.Controls.Add(Me.Label3)
        Me.Panel_allarmi.Location = New System.Drawing.Point(0, 1)
        Me.Panel_allarmi.Name = "Panel_allarmi"
        Me.Panel_allarmi.Size = New System.Drawing.Size(106, 26)
        Me.Panel_allarmi.TabIndex = 557
        '
        'Panel_comandi
        '
        Me.Panel_comandi.BackColor = System.Drawing.Color.LightGray
        Me.Panel_comandi.Controls.Add(Me.Barra)
        Me.Panel_comandi.Controls.Add(Me.Button_Parametri)
        Me.Panel_comandi.Controls.Add(Me.Button_Scrivi_generale)
        Me.Panel_comandi.Controls.Add(Me.Button_Leggi_generale)
        Me.Panel_comandi.Controls.Add(Me.Button_esci_parameter)
        Me.Panel_comandi.Controls.Add(Me.Button_test_nodi)
        Me.Panel_comandi.Controls.Add(Me.Nodi_abilitati)
        Me.Panel_comandi.Controls.Add(Me.Label_nodo)
        Me.Panel_comandi.Controls.Add(Me.Button_Clona)
        Me.Panel_comandi.Controls.Add(Me.Button_Elimina)
        Me.Panel_comandi.Controls.Add(Me.Button_Aggiorna)
        Me.Panel_comandi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_comandi.Location = New System.Drawing.Point(1143, 229)
        Me.Panel_comandi.Name = "Panel_comandi"
        Me.Panel_comandi.Size = New System.Drawing.Size(197, 186)
        Me.Panel_comandi.TabIndex = 559
        Me.Panel_comandi.Visible = False
        '
        'Barra
        '
        Me.Barra.BackColor = System.Drawing.Color.Silver
        Me.Barra.Location = New System.Drawing.Point(105, 55)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(81, 12)
        Me.Barra.TabIndex = 582
        Me.Barra.UseWaitCursor = True
        Me.Barra.Visible = False
        '
        'Button_Parametri
        '
        Me.Button_Parametri.BackColor = System.Drawing.Color.Transparent
        Me.Button_Parametri.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Parametri.ForeColor = System.Drawing.Color.Blue
        Me.Button_Parametri.Location = New System.Drawing.Point(13, 76)
        Me.Button_Parametri.Name = "Button_Parametri"
        Me.Button_Parametri.Size = New System.Drawing.Size(85, 30)
        Me.Button_Parametri.TabIndex = 674
        Me.Button_Parametri.Text = "Set"
        Me.Button_Parametri.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Parametri.UseVisualStyleBackColor = False
        '
        'Button_Scrivi_generale
        '
        Me.Button_Scrivi_generale.BackColor = System.Drawing.Color.Silver
        Me.Button_Scrivi_generale.Font = New System.Drawing.Font("Century Gothic", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Scrivi_generale.ForeColor = System.Drawing.Color.Green
        Me.Button_Scrivi_generale.Location = New System.Drawing.Point(146, 76)
        Me.Button_Scrivi_generale.Name = "Button_Scrivi_generale"
        Me.Button_Scrivi_generale.Size = New System.Drawing.Size(42, 30)
        Me.Button_Scrivi_generale.TabIndex = 757
        Me.Button_Scrivi_generale.Text = "Invia"
        Me.Button_Scrivi_generale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Scrivi_generale.UseVisualStyleBackColor = False
        '
        'Button_Leggi_generale
        '
        Me.Button_Leggi_generale.BackColor = System.Drawing.Color.Silver
        Me.Button_Leggi_generale.Font = New System.Drawing.Font("Century Gothic", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Leggi_generale.ForeColor = System.Drawing.Color.Navy
        Me.Button_Leggi_generale.Location = New System.Drawing.Point(104, 76)
        Me.Button_Leggi_generale.Name = "Button_Leggi_generale"
        Me.Button_Leggi_generale.Size = New System.Drawing.Size(42, 30)
        Me.Button_Leggi_generale.TabIndex = 756
        Me.Button_Leggi_generale.Text = "Leggi"
        Me.Button_Leggi_generale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Leggi_generale.UseVisualStyleBackColor = False
        '
        'Button_esci_parameter
        '
        Me.Button_esci_parameter.BackColor = System.Drawing.Color.Gainsboro
        Me.Button_esci_parameter.BackgroundImage = My.Resources.Resources.EsciN
        Me.Button_esci_parameter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_esci_parameter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_esci_parameter.ForeColor = System.Drawing.Color.Gainsboro
        Me.Button_esci_parameter.Location = New System.Drawing.Point(176, 5)
        Me.Button_esci_parameter.Name = "Button_esci_parameter"
        Me.Button_esci_parameter.Size = New System.Drawing.Size(15, 15)
        Me.Button_esci_parameter.TabIndex = 755
        Me.Button_esci_parameter.UseVisualStyleBackColor = False
        '
        'Button_test_nodi
        '
        Me.Button_test_nodi.BackColor = System.Drawing.Color.Transparent
        Me.Button_test_nodi.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_test_nodi.ForeColor = System.Drawing.Color.BlueViolet
        Me.Button_test_nodi.Image = My.Resources.Resources.S_SCENARI
        Me.Button_test_nodi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_test_nodi.Location = New System.Drawing.Point(13, 138)
        Me.Button_test_nodi.Name = "Button_test_nodi"
        Me.Button_test_nodi.Size = New System.Drawing.Size(85, 30)
        Me.Button_test_nodi.TabIndex = 675
        Me.Button_test_nodi.Text = "Test ON"
        Me.Button_test_nodi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_test_nodi.UseVisualStyleBackColor = False
        '
        'Nodi_abilitati
        '
        Me.Nodi_abilitati.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodi_abilitati.ArrowColor = System.Drawing.Color.Black
        Me.Nodi_abilitati.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Nodi_abilitati.BindedControl = CType(resources.GetObject("Nodi_abilitati.BindedControl"), MTGCComboBox.ControlloAssociato)
        Me.Nodi_abilitati.BorderStyle = MTGCComboBox.TipiBordi.RIQUADRO_STANDARD
        Me.Nodi_abilitati.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Nodi_abilitati.ColumnNum = 2
        Me.Nodi_abilitati.ColumnWidth = "100;50"
        Me.Nodi_abilitati.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodi_abilitati.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Nodi_abilitati.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Nodi_abilitati.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Nodi_abilitati.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Nodi_abilitati.DisplayMember = "Text"
        Me.Nodi_abilitati.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Nodi_abilitati.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Nodi_abilitati.DropDownForeColor = System.Drawing.Color.Black
        Me.Nodi_abilitati.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDownList
        Me.Nodi_abilitati.DropDownWidth = 220
        Me.Nodi_abilitati.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nodi_abilitati.GridLineColor = System.Drawing.Color.LightGray
        Me.Nodi_abilitati.GridLineHorizontal = False
        Me.Nodi_abilitati.GridLineVertical = False
        Me.Nodi_abilitati.LoadingType = MTGCComboBox.CaricamentoCombo.InternalLoading
        Me.Nodi_abilitati.Location = New System.Drawing.Point(104, 20)
        Me.Nodi_abilitati.ManagingFastMouseMoving = True
        Me.Nodi_abilitati.ManagingFastMouseMovingInterval = 30
        Me.Nodi_abilitati.Name = "Nodi_abilitati"
        Me.Nodi_abilitati.SelectedItem = Nothing
        Me.Nodi_abilitati.SelectedValue = Nothing
        Me.Nodi_abilitati.Size = New System.Drawing.Size(18, 22)
        Me.Nodi_abilitati.TabIndex = 589
        '
        'Label_nodo
        '
        Me.Label_nodo.AutoSize = True
        Me.Label_nodo.BackColor = System.Drawing.Color.Transparent
        Me.Label_nodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_nodo.Font = New System.Drawing.Font("Century Gothic", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_nodo.ForeColor = System.Drawing.Color.Red
        Me.Label_nodo.Location = New System.Drawing.Point(113, 132)
        Me.Label_nodo.Name = "Label_nodo"
        Me.Label_nodo.Size = New System.Drawing.Size(63, 36)
        Me.Label_nodo.TabIndex = 587
        Me.Label_nodo.Text = "250"
        '
        'Button_Clona
        '
        Me.Button_Clona.BackColor = System.Drawing.Color.Transparent
        Me.Button_Clona.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Clona.Location = New System.Drawing.Point(13, 15)
        Me.Button_Clona.Name = "Button_Clona"
        Me.Button_Clona.Size = New System.Drawing.Size(85, 30)
        Me.Button_Clona.TabIndex = 3
        Me.Button_Clona.Text = "Clona"
        Me.Button_Clona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Clona.UseVisualStyleBackColor = False
        '
        'Button_Elimina
        '
        Me.Button_Elimina.BackColor = System.Drawing.Color.Transparent
        Me.Button_Elimina.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Elimina.ForeColor = System.Drawing.Color.Red
        Me.Button_Elimina.Image = My.Resources.Resources.Delete
        Me.Button_Elimina.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Elimina.Location = New System.Drawing.Point(13, 46)
        Me.Button_Elimina.Name = "Button_Elimina"
        Me.Button_Elimina.Size = New System.Drawing.Size(85, 30)
        Me.Button_Elimina.TabIndex = 2
        Me.Button_Elimina.Text = "Elimina"
        Me.Button_Elimina.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Elimina.UseVisualStyleBackColor = False
        '
        'Button_Aggiorna
        '
        Me.Button_Aggiorna.BackColor = System.Drawing.Color.Transparent
        Me.Button_Aggiorna.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Aggiorna.Location = New System.Drawing.Point(13, 108)
        Me.Button_Aggiorna.Name = "Button_Aggiorna"
        Me.Button_Aggiorna.Size = New System.Drawing.Size(85, 30)
        Me.Button_Aggiorna.TabIndex = 1
        Me.Button_Aggiorna.Text = "Periferiche"
        Me.Button_Aggiorna.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Aggiorna.UseVisualStyleBackColor = False
        '
        'Button_scenari
        '
        Me.Button_scenari.BackColor = System.Drawing.Color.LightGray
        Me.Button_scenari.BackgroundImage = My.Resources.Resources.icona_sinottico
        Me.Button_scenari.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_scenari.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_scenari.ForeColor = System.Drawing.Color.BlueViolet
        Me.Button_scenari.Location = New System.Drawing.Point(1259, 620)
        Me.Button_scenari.Name = "Button_scenari"
        Me.Button_scenari.Size = New System.Drawing.Size(50, 50)
        Me.Button_scenari.TabIndex = 742
        Me.Button_scenari.UseVisualStyleBackColor = False
        '
        'LineaVER
        '
        Me.LineaVER.BackColor = System.Drawing.Color.Lime
        Me.LineaVER.Location = New System.Drawing.Point(1193, 203)
        Me.LineaVER.Name = "LineaVER"
        Me.LineaVER.Size = New System.Drawing.Size(5, 66)
        Me.LineaVER.TabIndex = 672
        Me.LineaVER.Visible = False
        '
        'LineaOR
        '
        Me.LineaOR.BackColor = System.Drawing.Color.Lime
        Me.LineaOR.Location = New System.Drawing.Point(1140, 265)
        Me.LineaOR.Name = "LineaOR"
        Me.LineaOR.Size = New System.Drawing.Size(58, 5)
        Me.LineaOR.TabIndex = 671
        Me.LineaOR.Visible = False
        '
        'Button_ora_day
        '
        Me.Button_ora_day.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_ora_day.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_ora_day.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ora_day.Image = My.Resources.Resources.S_OROLOGIO
        Me.Button_ora_day.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_ora_day.Location = New System.Drawing.Point(172, 46)
        Me.Button_ora_day.Name = "Button_ora_day"
        Me.Button_ora_day.Size = New System.Drawing.Size(81, 29)
        Me.Button_ora_day.TabIndex = 759
        Me.Button_ora_day.Text = "Oggi"
        Me.Button_ora_day.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_ora_day.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(12, 83)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 16)
        Me.Label23.TabIndex = 758
        Me.Label23.Text = "Giorno"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(20, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 16)
        Me.Label22.TabIndex = 758
        Me.Label22.Text = "Data"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(24, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 16)
        Me.Label21.TabIndex = 598
        Me.Label21.Text = "Ora"
        '
        'Ora
        '
        Me.Ora.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Ora.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ora.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ora.Location = New System.Drawing.Point(57, 42)
        Me.Ora.Mask = "00:00"
        Me.Ora.Name = "Ora"
        Me.Ora.Size = New System.Drawing.Size(72, 14)
        Me.Ora.TabIndex = 589
        Me.Ora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Ora.ValidatingType = GetType(Date)
        '
        'Settimana
        '
        Me.Settimana.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Settimana.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Settimana.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Settimana.Location = New System.Drawing.Point(57, 84)
        Me.Settimana.Name = "Settimana"
        Me.Settimana.ReadOnly = True
        Me.Settimana.Size = New System.Drawing.Size(72, 14)
        Me.Settimana.TabIndex = 587
        Me.Settimana.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Scegli_settimana
        '
        Me.Scegli_settimana.DisplayMember = "Nodo"
        Me.Scegli_settimana.DropDownWidth = 100
        Me.Scegli_settimana.FormattingEnabled = True
        Me.Scegli_settimana.ItemHeight = 16
        Me.Scegli_settimana.Items.AddRange(New Object() {"Lunedi", "Martedi", "Mercoledi", "Giovedi", "Venerdi", "Sabato", "Domenica"})
        Me.Scegli_settimana.Location = New System.Drawing.Point(135, 74)
        Me.Scegli_settimana.MaxDropDownItems = 7
        Me.Scegli_settimana.Name = "Scegli_settimana"
        Me.Scegli_settimana.Size = New System.Drawing.Size(19, 24)
        Me.Scegli_settimana.TabIndex = 588
        Me.Scegli_settimana.ValueMember = "Nodo"
        '
        'Data
        '
        Me.Data.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Data.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Data.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data.Location = New System.Drawing.Point(57, 62)
        Me.Data.Mask = "00/00/0000"
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(72, 14)
        Me.Data.TabIndex = 590
        Me.Data.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Data.ValidatingType = GetType(Date)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(29, 125)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 15)
        Me.Label17.TabIndex = 754
        Me.Label17.Text = " 4"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(28, 98)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 15)
        Me.Label18.TabIndex = 755
        Me.Label18.Text = " 3"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(28, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 15)
        Me.Label19.TabIndex = 752
        Me.Label19.Text = " 2"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(28, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 15)
        Me.Label20.TabIndex = 753
        Me.Label20.Text = " 1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(11, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 15)
        Me.Label9.TabIndex = 751
        Me.Label9.Text = "Parametri NODO"
        '
        'TextBox_Id_sedi
        '
        Me.TextBox_Id_sedi.BackColor = System.Drawing.Color.Red
        Me.TextBox_Id_sedi.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Id_sedi.ForeColor = System.Drawing.Color.White
        Me.TextBox_Id_sedi.Location = New System.Drawing.Point(88, 258)
        Me.TextBox_Id_sedi.MaxLength = 2000
        Me.TextBox_Id_sedi.Name = "TextBox_Id_sedi"
        Me.TextBox_Id_sedi.ReadOnly = True
        Me.TextBox_Id_sedi.Size = New System.Drawing.Size(22, 22)
        Me.TextBox_Id_sedi.TabIndex = 750
        Me.TextBox_Id_sedi.Text = "--"
        Me.TextBox_Id_sedi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Scegli_sedi
        '
        Me.Scegli_sedi.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Scegli_sedi.ArrowColor = System.Drawing.Color.Black
        Me.Scegli_sedi.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Scegli_sedi.BindedControl = CType(resources.GetObject("Scegli_sedi.BindedControl"), MTGCComboBox.ControlloAssociato)
        Me.Scegli_sedi.BorderStyle = MTGCComboBox.TipiBordi.RIQUADRO_STANDARD
        Me.Scegli_sedi.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Scegli_sedi.ColumnNum = 3
        Me.Scegli_sedi.ColumnWidth = "100;50;0"
        Me.Scegli_sedi.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Scegli_sedi.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Scegli_sedi.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Scegli_sedi.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Scegli_sedi.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Scegli_sedi.DisplayMember = "Text"
        Me.Scegli_sedi.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Scegli_sedi.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Scegli_sedi.DropDownForeColor = System.Drawing.Color.Black
        Me.Scegli_sedi.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDownList
        Me.Scegli_sedi.DropDownWidth = 220
        Me.Scegli_sedi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scegli_sedi.GridLineColor = System.Drawing.Color.LightGray
        Me.Scegli_sedi.GridLineHorizontal = False
        Me.Scegli_sedi.GridLineVertical = False
        Me.Scegli_sedi.LoadingType = MTGCComboBox.CaricamentoCombo.InternalLoading
        Me.Scegli_sedi.Location = New System.Drawing.Point(57, 258)
        Me.Scegli_sedi.ManagingFastMouseMoving = True
        Me.Scegli_sedi.ManagingFastMouseMovingInterval = 30
        Me.Scegli_sedi.Name = "Scegli_sedi"
        Me.Scegli_sedi.SelectedItem = Nothing
        Me.Scegli_sedi.SelectedValue = Nothing
        Me.Scegli_sedi.Size = New System.Drawing.Size(19, 22)
        Me.Scegli_sedi.TabIndex = 748
        '
        'Barra_par
        '
        Me.Barra_par.BackColor = System.Drawing.Color.Silver
        Me.Barra_par.Location = New System.Drawing.Point(147, 619)
        Me.Barra_par.Name = "Barra_par"
        Me.Barra_par.Size = New System.Drawing.Size(229, 5)
        Me.Barra_par.TabIndex = 745
        Me.Barra_par.UseWaitCursor = True
        Me.Barra_par.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(18, 261)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 16)
        Me.Label4.TabIndex = 742
        Me.Label4.Text = " Sedi"
        '
        'TextBox_sedi
        '
        Me.TextBox_sedi.BackColor = System.Drawing.Color.Silver
        Me.TextBox_sedi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_sedi.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TextBox_sedi.Location = New System.Drawing.Point(111, 259)
        Me.TextBox_sedi.MaxLength = 16
        Me.TextBox_sedi.Name = "TextBox_sedi"
        Me.TextBox_sedi.ReadOnly = True
        Me.TextBox_sedi.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_sedi.TabIndex = 741
        Me.TextBox_sedi.Text = "----"
        '
        'Classe_Nodo_Tipo
        '
        Me.Classe_Nodo_Tipo.DisplayMember = "Nodo"
        Me.Classe_Nodo_Tipo.DropDownWidth = 100
        Me.Classe_Nodo_Tipo.FormattingEnabled = True
        Me.Classe_Nodo_Tipo.ItemHeight = 16
        Me.Classe_Nodo_Tipo.Items.AddRange(New Object() {"Utente", "Tecnico"})
        Me.Classe_Nodo_Tipo.Location = New System.Drawing.Point(57, 232)
        Me.Classe_Nodo_Tipo.MaxDropDownItems = 7
        Me.Classe_Nodo_Tipo.Name = "Classe_Nodo_Tipo"
        Me.Classe_Nodo_Tipo.Size = New System.Drawing.Size(19, 24)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
