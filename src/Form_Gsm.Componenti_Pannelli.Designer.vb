Partial Class Form_Gsm
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBoxMexSer23 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxMexSer24 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxMexSer25 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxMexSer26 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxMexSer27 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxMexSer28 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxMexSer29 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxMexSer30 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureOUT_Bus10 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_Pass_Azioni As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DatiDataSet = New WelneRen.DatiDataSet()
        Me.DatiDataSet.DataSetName = "DatiDataSet"
        Me.PersonaleTableAdapter = New WelneRen.DatiDataSetTableAdapters.PersonaleTableAdapter()
        Me.PersonaleTableAdapter.ClearBeforeFill = True
        Me.Orario_AccessiTableAdapter = New WelneRen.DatiDataSetTableAdapters.Orario_AccessiTableAdapter()
        Me.Orario_AccessiTableAdapter.ClearBeforeFill = True
        Me.Gsm_IngressiTableAdapter = New WelneRen.DatiDataSetTableAdapters.Gsm_IngressiTableAdapter()
        Me.Gsm_IngressiTableAdapter.ClearBeforeFill = True
        Me.Sicurezza_IngressiTableAdapter = New WelneRen.DatiDataSetTableAdapters.Sicurezza_IngressiTableAdapter()
        Me.Sicurezza_IngressiTableAdapter.ClearBeforeFill = True
        Me.Sicurezza_SettoriTableAdapter = New WelneRen.DatiDataSetTableAdapters.Sicurezza_SettoriTableAdapter()
        Me.Sicurezza_SettoriTableAdapter.ClearBeforeFill = True
        Me.Gsm_GestoriTableAdapter = New WelneRen.DatiDataSetTableAdapters.Gsm_GestoriTableAdapter()
        Me.Gsm_GestoriTableAdapter.ClearBeforeFill = True
        Me.Gsm_UsciteTableAdapter = New WelneRen.DatiDataSetTableAdapters.Gsm_UsciteTableAdapter()
        Me.Gsm_UsciteTableAdapter.ClearBeforeFill = True
        Me.Azioni_GsmTableAdapter = New WelneRen.DatiDataSetTableAdapters.Azioni_GsmTableAdapter()
        Me.Azioni_GsmTableAdapter.ClearBeforeFill = True
        Me.SetupTableAdapter = New WelneRen.DatiDataSetTableAdapters.SetupTableAdapter()
        Me.SetupTableAdapter.ClearBeforeFill = True
        Me.Azioni_Gsm_InterneTableAdapter = New WelneRen.DatiDataSetTableAdapters.Azioni_Gsm_InterneTableAdapter()
        Me.Azioni_Gsm_InterneTableAdapter.ClearBeforeFill = True
        Me.Utenti_Gsm_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Utenti_Gsm_BindingSource.DataMember = "Personale"
        Me.Utenti_Gsm_BindingSource.DataSource = Me.DatiDataSet
        Me.Orari_Accessi_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Orari_Accessi_BindingSource.DataMember = "Orario_Accessi"
        Me.Orari_Accessi_BindingSource.DataSource = Me.DatiDataSet
        Me.Gsm_Ingressi_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Gsm_Ingressi_BindingSource.DataMember = "Gsm_Ingressi"
        Me.Gsm_Ingressi_BindingSource.DataSource = Me.DatiDataSet
        Me.Sicurezza_Ingressi_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Sicurezza_Ingressi_BindingSource.DataMember = "Sicurezza_Ingressi"
        Me.Sicurezza_Ingressi_BindingSource.DataSource = Me.DatiDataSet
        Me.Sicurezza_Settori_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Sicurezza_Settori_BindingSource.DataMember = "Sicurezza_Settori"
        Me.Sicurezza_Settori_BindingSource.DataSource = Me.DatiDataSet
        Me.Gestori_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Gestori_BindingSource.DataMember = "Gsm_Gestori"
        Me.Gestori_BindingSource.DataSource = Me.DatiDataSet
        Me.Gsm_Out_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Gsm_Out_BindingSource.DataMember = "Gsm_Uscite"
        Me.Gsm_Out_BindingSource.DataSource = Me.DatiDataSet
        Me.SetUpBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SetUpBindingSource.DataMember = "Setup"
        Me.SetUpBindingSource.DataSource = Me.DatiDataSet
        Me.Azioni_Gsm_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Azioni_Gsm_BindingSource.DataMember = "Azioni_Gsm"
        Me.Azioni_Gsm_BindingSource.DataSource = Me.DatiDataSet
        Me.Azioni_Gsm_Interne_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Azioni_Gsm_Interne_BindingSource.DataMember = "Azioni_Gsm_Interne"
        Me.Azioni_Gsm_Interne_BindingSource.DataSource = Me.DatiDataSet
        Me.Timer_messaggio = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_messaggio.Interval = 1000
        Me.Timer_mex = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_mex.Interval = 1000
        Me.Timer_ricerca_TCP = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_ricerca_TCP.Interval = 1000
        Me.Timer_Assegna_ID = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Assegna_ID.Interval = 5000
        Me.Timer_out1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_out2 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.Open_File = New System.Windows.Forms.OpenFileDialog()
        Me.Save_File = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        Me.Panel_Progetto = New System.Windows.Forms.Panel()
        Me.Panel_Progetto.Location = New Point(565, 313)
        Me.Panel_Progetto.Name = "Panel_Progetto"
        Me.Panel_Progetto.Size = New Size(229, 109)
        Me.Panel_Progetto.TabIndex = 0
        Me.Panel_Progetto.Visible = False
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label290.Location = New Point(3, 3)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New Size(58, 20)
        Me.Label290.TabIndex = 0
        Me.Label290.Text = "Utente"
        Me.Utente_proget = New System.Windows.Forms.TextBox()
        Me.Utente_proget.Location = New Point(67, 3)
        Me.Utente_proget.Name = "Utente_proget"
        Me.Utente_proget.Size = New Size(120, 20)
        Me.Utente_proget.TabIndex = 1
        Me.Label291 = New System.Windows.Forms.Label()
        Me.Label291.Location = New Point(3, 29)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New Size(58, 20)
        Me.Label291.TabIndex = 2
        Me.Label291.Text = "Applicaz."
        Me.Applicazione_proget = New System.Windows.Forms.TextBox()
        Me.Applicazione_proget.Location = New Point(67, 29)
        Me.Applicazione_proget.Name = "Applicazione_proget"
        Me.Applicazione_proget.Size = New Size(120, 20)
        Me.Applicazione_proget.TabIndex = 3
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Label292.Location = New Point(3, 55)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New Size(58, 20)
        Me.Label292.TabIndex = 4
        Me.Label292.Text = "Data"
        Me.Data_proget = New System.Windows.Forms.MaskedTextBox()
        Me.Data_proget.Location = New Point(67, 55)
        Me.Data_proget.Name = "Data_proget"
        Me.Data_proget.Size = New Size(50, 20)
        Me.Data_proget.TabIndex = 5
        Me.Button_File = New System.Windows.Forms.Button()
        Me.Button_File.Location = New Point(3, 81)
        Me.Button_File.Name = "Button_File"
        Me.Button_File.Size = New Size(86, 25)
        Me.Button_File.TabIndex = 6
        Me.Button_File.Text = "Salva"
        Me.Button_esci_proget = New System.Windows.Forms.Button()
        Me.Button_esci_proget.Location = New Point(95, 81)
        Me.Button_esci_proget.Name = "Button_esci_proget"
        Me.Button_esci_proget.Size = New Size(131, 25)
        Me.Button_esci_proget.TabIndex = 7
        Me.Button_esci_proget.Text = "Chiudi"
        Me.Panel_Progetto.Controls.Add(Me.Label290)
        Me.Panel_Progetto.Controls.Add(Me.Utente_proget)
        Me.Panel_Progetto.Controls.Add(Me.Label291)
        Me.Panel_Progetto.Controls.Add(Me.Applicazione_proget)
        Me.Panel_Progetto.Controls.Add(Me.Label292)
        Me.Panel_Progetto.Controls.Add(Me.Data_proget)
        Me.Panel_Progetto.Controls.Add(Me.Button_File)
        Me.Panel_Progetto.Controls.Add(Me.Button_esci_proget)
        Me.Label_progetto = New System.Windows.Forms.Label()
        Me.Label_progetto.Location = New Point(3, 3)
        Me.Label_progetto.Name = "Label_progetto"
        Me.Label_progetto.Size = New Size(300, 20)
        Me.Label_progetto.TabIndex = 1
        Me.Label_progetto.Text = ""
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label13.Location = New Point(309, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New Size(52, 20)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = ""
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label9.Location = New Point(367, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New Size(45, 20)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = ""
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label32.Location = New Point(418, 3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New Size(52, 20)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = ""
        Me.PictureBox44 = New System.Windows.Forms.PictureBox()
        Me.PictureBox44.Location = New Point(476, 3)
        Me.PictureBox44.Name = "PictureBox44"
        Me.PictureBox44.Size = New Size(32, 32)
        Me.PictureBox44.TabIndex = 5
        Me.PictureBox45 = New System.Windows.Forms.PictureBox()
        Me.PictureBox45.Location = New Point(514, 3)
        Me.PictureBox45.Name = "PictureBox45"
        Me.PictureBox45.Size = New Size(32, 32)
        Me.PictureBox45.TabIndex = 6
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label23.Location = New Point(552, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New Size(52, 20)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = ""
        Me.ParametriSW = New System.Windows.Forms.Button()
        Me.ParametriSW.Location = New Point(610, 3)
        Me.ParametriSW.Name = "ParametriSW"
        Me.ParametriSW.Size = New Size(86, 25)
        Me.ParametriSW.TabIndex = 8
        Me.ParametriSW.Text = "Guida"
        Me.Button_info = New System.Windows.Forms.Button()
        Me.Button_info.Location = New Point(702, 3)
        Me.Button_info.Name = "Button_info"
        Me.Button_info.Size = New Size(75, 25)
        Me.Button_info.TabIndex = 9
        Me.Button_info.Text = "Info"
        Me.Button_riduci = New System.Windows.Forms.Button()
        Me.Button_riduci.Location = New Point(783, 3)
        Me.Button_riduci.Name = "Button_riduci"
        Me.Button_riduci.Size = New Size(99, 25)
        Me.Button_riduci.TabIndex = 10
        Me.Button_riduci.Text = "Riduci"
        Me.Esci = New System.Windows.Forms.Button()
        Me.Esci.Location = New Point(888, 3)
        Me.Esci.Name = "Esci"
        Me.Esci.Size = New Size(75, 25)
        Me.Esci.TabIndex = 11
        Me.Esci.Text = "Esci"
        Me.Panel_Comandi = New System.Windows.Forms.Panel()
        Me.Panel_Comandi.Location = New Point(3, 41)
        Me.Panel_Comandi.Name = "Panel_Comandi"
        Me.Panel_Comandi.Size = New Size(1271, 55)
        Me.Panel_Comandi.TabIndex = 12
        Me.GroupBox_memoria = New System.Windows.Forms.GroupBox()
        Me.GroupBox_memoria.Location = New Point(3, 3)
        Me.GroupBox_memoria.Name = "GroupBox_memoria"
        Me.GroupBox_memoria.Size = New Size(471, 49)
        Me.GroupBox_memoria.TabIndex = 0
        Me.GroupBox_memoria.Text = "Memoria modulo"
        Me.Leggi_Profilo = New System.Windows.Forms.Button()
        Me.Leggi_Profilo.Location = New Point(6, 18)
        Me.Leggi_Profilo.Name = "Leggi_Profilo"
        Me.Leggi_Profilo.Size = New Size(99, 25)
        Me.Leggi_Profilo.TabIndex = 0
        Me.Leggi_Profilo.Text = "Leggi tutto"
        Me.Scrivi_Profilo = New System.Windows.Forms.Button()
        Me.Scrivi_Profilo.Location = New Point(111, 18)
        Me.Scrivi_Profilo.Name = "Scrivi_Profilo"
        Me.Scrivi_Profilo.Size = New Size(105, 25)
        Me.Scrivi_Profilo.TabIndex = 1
        Me.Scrivi_Profilo.Text = "Scrivi tutto"
        Me.Pulisci_eprom = New System.Windows.Forms.Button()
        Me.Pulisci_eprom.Location = New Point(222, 18)
        Me.Pulisci_eprom.Name = "Pulisci_eprom"
        Me.Pulisci_eprom.Size = New Size(99, 25)
        Me.Pulisci_eprom.TabIndex = 2
        Me.Pulisci_eprom.Text = "Azzera"
        Me.Button_Stop_Sistema = New System.Windows.Forms.Button()
        Me.Button_Stop_Sistema.Location = New Point(327, 18)
        Me.Button_Stop_Sistema.Name = "Button_Stop_Sistema"
        Me.Button_Stop_Sistema.Size = New Size(138, 25)
        Me.Button_Stop_Sistema.TabIndex = 3
        Me.Button_Stop_Sistema.Text = "Stop"
        Me.GroupBox_memoria.Controls.Add(Me.Leggi_Profilo)
        Me.GroupBox_memoria.Controls.Add(Me.Scrivi_Profilo)
        Me.GroupBox_memoria.Controls.Add(Me.Pulisci_eprom)
        Me.GroupBox_memoria.Controls.Add(Me.Button_Stop_Sistema)
        Me.Button_Esporta_file = New System.Windows.Forms.Button()
        Me.Button_Esporta_file.Location = New Point(480, 3)
        Me.Button_Esporta_file.Name = "Button_Esporta_file"
        Me.Button_Esporta_file.Size = New Size(138, 25)
        Me.Button_Esporta_file.TabIndex = 1
        Me.Button_Esporta_file.Text = "Salva progetto"
        Me.Button_Importa_file = New System.Windows.Forms.Button()
        Me.Button_Importa_file.Location = New Point(624, 3)
        Me.Button_Importa_file.Name = "Button_Importa_file"
        Me.Button_Importa_file.Size = New Size(138, 25)
        Me.Button_Importa_file.TabIndex = 2
        Me.Button_Importa_file.Text = "Apri progetto"
        Me.Button_converti_oldfile = New System.Windows.Forms.Button()
        Me.Button_converti_oldfile.Location = New Point(768, 3)
        Me.Button_converti_oldfile.Name = "Button_converti_oldfile"
        Me.Button_converti_oldfile.Size = New Size(164, 25)
        Me.Button_converti_oldfile.TabIndex = 3
        Me.Button_converti_oldfile.Text = "Converti vecchio file"
        Me.Button_azzera_db = New System.Windows.Forms.Button()
        Me.Button_azzera_db.Location = New Point(938, 3)
        Me.Button_azzera_db.Name = "Button_azzera_db"
        Me.Button_azzera_db.Size = New Size(118, 25)
        Me.Button_azzera_db.TabIndex = 4
        Me.Button_azzera_db.Text = "Azzera archivio"
        Me.Contatori_utenti = New System.Windows.Forms.Label()
        Me.Contatori_utenti.Location = New Point(1062, 3)
        Me.Contatori_utenti.Name = "Contatori_utenti"
        Me.Contatori_utenti.Size = New Size(110, 20)
        Me.Contatori_utenti.TabIndex = 5
        Me.Contatori_utenti.Text = ""
        Me.Label_utenti = New System.Windows.Forms.Label()
        Me.Label_utenti.Location = New Point(1178, 3)
        Me.Label_utenti.Name = "Label_utenti"
        Me.Label_utenti.Size = New Size(90, 20)
        Me.Label_utenti.TabIndex = 6
        Me.Label_utenti.Text = "Utenti"
        Me.Panel_Comandi.Controls.Add(Me.GroupBox_memoria)
        Me.Panel_Comandi.Controls.Add(Me.Button_Esporta_file)
        Me.Panel_Comandi.Controls.Add(Me.Button_Importa_file)
        Me.Panel_Comandi.Controls.Add(Me.Button_converti_oldfile)
        Me.Panel_Comandi.Controls.Add(Me.Button_azzera_db)
        Me.Panel_Comandi.Controls.Add(Me.Contatori_utenti)
        Me.Panel_Comandi.Controls.Add(Me.Label_utenti)
        Me.Movimenti = New System.Windows.Forms.TabControl()
        Me.Movimenti.Location = New Point(3, 102)
        Me.Movimenti.Name = "Movimenti"
        Me.Movimenti.Size = New Size(1354, 587)
        Me.Movimenti.TabIndex = 13
        Me.Movimenti.Controls.Add(Me.TabPage0)
        Me.Movimenti.Controls.Add(Me.TabPage6)
        Me.Movimenti.Controls.Add(Me.TabPage1)
        Me.Movimenti.Controls.Add(Me.TabPage4)
        Me.Movimenti.Controls.Add(Me.TabPage3)
        Me.Movimenti.Controls.Add(Me.TabPage5)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Location = New Point(3, 695)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New Size(1267, 38)
        Me.Panel1.TabIndex = 14
        Me.Immag_messaggio = New System.Windows.Forms.PictureBox()
        Me.Immag_messaggio.Location = New Point(3, 3)
        Me.Immag_messaggio.Name = "Immag_messaggio"
        Me.Immag_messaggio.Size = New Size(32, 32)
        Me.Immag_messaggio.TabIndex = 0
        Me.Messaggio = New System.Windows.Forms.Label()
        Me.Messaggio.Location = New Point(41, 3)
        Me.Messaggio.Name = "Messaggio"
        Me.Messaggio.Size = New Size(400, 20)
        Me.Messaggio.TabIndex = 1
        Me.Messaggio.Text = ""
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Barra.Location = New Point(447, 3)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New Size(150, 20)
        Me.Barra.TabIndex = 2
        Me.Barra_Azzera = New System.Windows.Forms.ProgressBar()
        Me.Barra_Azzera.Location = New Point(603, 3)
        Me.Barra_Azzera.Name = "Barra_Azzera"
        Me.Barra_Azzera.Size = New Size(150, 20)
        Me.Barra_Azzera.TabIndex = 3
        Me.Barra_parameter = New System.Windows.Forms.ProgressBar()
        Me.Barra_parameter.Location = New Point(759, 3)
        Me.Barra_parameter.Name = "Barra_parameter"
        Me.Barra_parameter.Size = New Size(150, 20)
        Me.Barra_parameter.TabIndex = 4
        Me.seriale_setup = New System.Windows.Forms.ComboBox()
        Me.seriale_setup.Location = New Point(915, 3)
        Me.seriale_setup.Name = "seriale_setup"
        Me.seriale_setup.Size = New Size(120, 21)
        Me.seriale_setup.TabIndex = 5
        Me.Button_com = New System.Windows.Forms.Button()
        Me.Button_com.Location = New Point(1041, 3)
        Me.Button_com.Name = "Button_com"
        Me.Button_com.Size = New Size(79, 25)
        Me.Button_com.TabIndex = 6
        Me.Button_com.Text = "Porte"
        Me.Immagine_nodo = New System.Windows.Forms.PictureBox()
        Me.Immagine_nodo.Location = New Point(1126, 3)
        Me.Immagine_nodo.Name = "Immagine_nodo"
        Me.Immagine_nodo.Size = New Size(32, 32)
        Me.Immagine_nodo.TabIndex = 7
        Me.Label_ID_nodo = New System.Windows.Forms.Label()
        Me.Label_ID_nodo.Location = New Point(1164, 3)
        Me.Label_ID_nodo.Name = "Label_ID_nodo"
        Me.Label_ID_nodo.Size = New Size(100, 20)
        Me.Label_ID_nodo.TabIndex = 8
        Me.Label_ID_nodo.Text = "---"
        Me.Panel1.Controls.Add(Me.Immag_messaggio)
        Me.Panel1.Controls.Add(Me.Messaggio)
        Me.Panel1.Controls.Add(Me.Barra)
        Me.Panel1.Controls.Add(Me.Barra_Azzera)
        Me.Panel1.Controls.Add(Me.Barra_parameter)
        Me.Panel1.Controls.Add(Me.seriale_setup)
        Me.Panel1.Controls.Add(Me.Button_com)
        Me.Panel1.Controls.Add(Me.Immagine_nodo)
        Me.Panel1.Controls.Add(Me.Label_ID_nodo)
        Me.AutoScroll = True
        Me.ClientSize = New Size(1360, 736)
        Me.Controls.Add(Me.Panel_Progetto)
        Me.Controls.Add(Me.Label_progetto)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.PictureBox44)
        Me.Controls.Add(Me.PictureBox45)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ParametriSW)
        Me.Controls.Add(Me.Button_info)
        Me.Controls.Add(Me.Button_riduci)
        Me.Controls.Add(Me.Esci)
        Me.Controls.Add(Me.Panel_Comandi)
        Me.Controls.Add(Me.Movimenti)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form_Gsm"
        Me.Text = "Form_Gsm"
        Me.ResumeLayout(False)
    End Sub

End Class
