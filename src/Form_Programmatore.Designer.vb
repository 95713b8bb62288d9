Partial Class Form_Programmatore
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Programmatore))
        Me.GroupBox_Service_badge = New System.Windows.Forms.GroupBox()
        Me.ButtonAzzeraBadge = New System.Windows.Forms.Button()
        Me.Label_pwb = New System.Windows.Forms.Label()
        Me.Button_el_card5 = New System.Windows.Forms.Button()
        Me.TextBox_pwb = New System.Windows.Forms.TextBox()
        Me.Button_el_card4 = New System.Windows.Forms.Button()
        Me.Button_el_card3 = New System.Windows.Forms.Button()
        Me.Button_el_card2 = New System.Windows.Forms.Button()
        Me.Button_el_card1 = New System.Windows.Forms.Button()
        Me.App_code1c = New System.Windows.Forms.TextBox()
        Me.App_code4c = New System.Windows.Forms.TextBox()
        Me.App_code5c = New System.Windows.Forms.TextBox()
        Me.App_code3c = New System.Windows.Forms.TextBox()
        Me.App_code2c = New System.Windows.Forms.TextBox()
        Me.Button_cardser_app1c = New System.Windows.Forms.Button()
        Me.Button_cardser_app5c = New System.Windows.Forms.Button()
        Me.Button_cardser_app4c = New System.Windows.Forms.Button()
        Me.Button_cardser_app3c = New System.Windows.Forms.Button()
        Me.Button_cardser_app2c = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.App_5c = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.App_4c = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.App_3c = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.App_2c = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.App_1c = New System.Windows.Forms.TextBox()
        Me.GroupBox_Badge = New System.Windows.Forms.GroupBox()
        Me.Calendario = New System.Windows.Forms.MonthCalendar()
        Me.Panel_scrivi = New System.Windows.Forms.Panel()
        Me.Button_calendario = New System.Windows.Forms.Button()
        Me.Numero_chiave_modifica = New System.Windows.Forms.TextBox()
        Me.Button_azzera_data_prof = New System.Windows.Forms.Button()
        Me.Textdata_modifica = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Programma_badge_scrivi = New System.Windows.Forms.Button()
        Me.NumeroChiave = New System.Windows.Forms.Label()
        Me.Data_ritiro = New System.Windows.Forms.Label()
        Me.Badge_serial = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Programma_badge_leggi = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.App_1c_leggi_testo = New System.Windows.Forms.TextBox()
        Me.Button_modifica_tag = New System.Windows.Forms.Button()
        Me.App_3c_leggi_testo = New System.Windows.Forms.TextBox()
        Me.App_2c_leggi_testo = New System.Windows.Forms.TextBox()
        Me.App_4c_leggi_testo = New System.Windows.Forms.TextBox()
        Me.Button_Azzera_card_nel1 = New System.Windows.Forms.Button()
        Me.App_5c_leggi_testo = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.App_2c_leggi = New System.Windows.Forms.TextBox()
        Me.App_1c_leggi = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Button_Azzera_card_nel2 = New System.Windows.Forms.Button()
        Me.App_3c_leggi = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Button_Azzera_card_nel3 = New System.Windows.Forms.Button()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.App_4c_leggi = New System.Windows.Forms.TextBox()
        Me.App_5c_leggi = New System.Windows.Forms.TextBox()
        Me.Button_Azzera_card_nel4 = New System.Windows.Forms.Button()
        Me.Button_Azzera_card_nel5 = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.seriale_setup = New System.Windows.Forms.ComboBox()
        Me.Button_com = New System.Windows.Forms.Button()
        Me.Immagine_nodo = New System.Windows.Forms.PictureBox()
        Me.Label_ID_nodo = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Codice_Tag = New System.Windows.Forms.TextBox()
        Me.Immag_messaggio = New System.Windows.Forms.PictureBox()
        Me.Messaggio = New System.Windows.Forms.Label()
        Me.Button_scrivi_tel_profili = New System.Windows.Forms.Button()
        Me.Button_el_card8 = New System.Windows.Forms.Button()
        Me.Button_el_card7 = New System.Windows.Forms.Button()
        Me.Button_el_card6 = New System.Windows.Forms.Button()
        Me.Button_Azzera_cardtel_nel3 = New System.Windows.Forms.Button()
        Me.Button_Azzera_cardtel_nel2 = New System.Windows.Forms.Button()
        Me.Button_Azzera_cardtel_nel1 = New System.Windows.Forms.Button()
        Me.NumeroTEL_modifica = New System.Windows.Forms.TextBox()
        Me.Programma_Tel_Scrivi = New System.Windows.Forms.Button()
        Me.App_code1t = New System.Windows.Forms.TextBox()
        Me.App_code2t = New System.Windows.Forms.TextBox()
        Me.App_code3t = New System.Windows.Forms.TextBox()
        Me.App_3t_leggi_testo = New System.Windows.Forms.TextBox()
        Me.App_2t_leggi_testo = New System.Windows.Forms.TextBox()
        Me.App_1t_leggi_testo = New System.Windows.Forms.TextBox()
        Me.Button_cardser_app1t = New System.Windows.Forms.Button()
        Me.Programma_Tel_Leggi = New System.Windows.Forms.Button()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.App_1t_leggi = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.App_2t_leggi = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.App_3t_leggi = New System.Windows.Forms.TextBox()
        Me.Button_cardser_app3t = New System.Windows.Forms.Button()
        Me.Button_cardser_app2t = New System.Windows.Forms.Button()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.App_3t = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.App_2t = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.App_1t = New System.Windows.Forms.TextBox()
        Me.Panel_cambio_pagina = New System.Windows.Forms.Panel()
        Me.Button_riduci = New System.Windows.Forms.Button()
        Me.ParametriSW = New System.Windows.Forms.Button()
        Me.Label_progetto = New System.Windows.Forms.Label()
        Me.Button_Esporta_file = New System.Windows.Forms.Button()
        Me.Button_Importa_file = New System.Windows.Forms.Button()
        Me.Barra_parameter = New System.Windows.Forms.ProgressBar()
        Me.Stop_prog = New System.Windows.Forms.Button()
        Me.Esci = New System.Windows.Forms.Button()
        Me.Panel_allarmi = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox_Impianti = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox_ID_Impianto = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Testo_Codice = New System.Windows.Forms.TextBox()
        Me.Tasto_modifica = New System.Windows.Forms.Button()
        Me.Testo_Installatore = New System.Windows.Forms.TextBox()
        Me.Tasto_nuovo = New System.Windows.Forms.Button()
        Me.Ricerca_impianti = New MTGCComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Testo_Impianto = New System.Windows.Forms.TextBox()
        Me.Testo_Localita = New System.Windows.Forms.TextBox()
        Me.Tasto_salva = New System.Windows.Forms.Button()
        Me.Impianti_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DatiDataSet = New WelneRen.DatiDataSet()
        Me.Servizio_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New WelneRen.DataSet1()
        Me.ImpiantiTableAdapter = New WelneRen.DatiDataSetTableAdapters.ImpiantiTableAdapter()
        Me.ServizioTableAdapter = New WelneRen.DataSet1TableAdapters.ServizioTableAdapter()
        Me.Timer_messaggio = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl_supporti = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel_scrivitel = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox_Service_Tele = New System.Windows.Forms.GroupBox()
        Me.ButtonAzzeraTel = New System.Windows.Forms.Button()
        Me.Label_pwt = New System.Windows.Forms.Label()
        Me.TextBox_pwt = New System.Windows.Forms.TextBox()
        Me.Panel_tc2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.App_4t = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button_el_card11 = New System.Windows.Forms.Button()
        Me.App_code4t = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.App_5t = New System.Windows.Forms.TextBox()
        Me.Button_el_card9 = New System.Windows.Forms.Button()
        Me.Button_el_card10 = New System.Windows.Forms.Button()
        Me.App_code6t = New System.Windows.Forms.TextBox()
        Me.App_6t = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.App_code5t = New System.Windows.Forms.TextBox()
        Me.Panel_tc1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_cardser_app5t = New System.Windows.Forms.Button()
        Me.Button_cardser_app4t = New System.Windows.Forms.Button()
        Me.Button_cardser_app6t = New System.Windows.Forms.Button()
        Me.GroupBox_Telecomandi = New System.Windows.Forms.GroupBox()
        Me.Label_Tasto = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Panel_t2 = New System.Windows.Forms.Panel()
        Me.Label_t2 = New System.Windows.Forms.Label()
        Me.Button_Azzera_cardtel_nel4 = New System.Windows.Forms.Button()
        Me.Button_Azzera_cardtel_nel6 = New System.Windows.Forms.Button()
        Me.Button_Azzera_cardtel_nel5 = New System.Windows.Forms.Button()
        Me.App_4t_leggi_testo = New System.Windows.Forms.TextBox()
        Me.App_6t_leggi = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.App_5t_leggi = New System.Windows.Forms.TextBox()
        Me.App_6t_leggi_testo = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.App_5t_leggi_testo = New System.Windows.Forms.TextBox()
        Me.App_4t_leggi = New System.Windows.Forms.TextBox()
        Me.Panel_t1 = New System.Windows.Forms.Panel()
        Me.Label_t1 = New System.Windows.Forms.Label()
        Me.NumeroTEL = New System.Windows.Forms.Label()
        Me.Battute = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Tele_serial = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button_mod_tel = New System.Windows.Forms.Button()
        Me.Picture_Badge = New System.Windows.Forms.PictureBox()
        Me.Picture_Tele = New System.Windows.Forms.PictureBox()
        Me.Panel_Progetto = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_File = New System.Windows.Forms.Button()
        Me.Label386 = New System.Windows.Forms.Label()
        Me.Label388 = New System.Windows.Forms.Label()
        Me.Data_proget = New System.Windows.Forms.MaskedTextBox()
        Me.Open_File = New System.Windows.Forms.OpenFileDialog()
        Me.Save_File = New System.Windows.Forms.SaveFileDialog()
        Me.Button_nuovo = New System.Windows.Forms.Button()
        Me.GroupBox_Service_badge.SuspendLayout()
        Me.GroupBox_Badge.SuspendLayout()
        Me.Panel_scrivi.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Immagine_nodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Immag_messaggio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_cambio_pagina.SuspendLayout()
        Me.Panel_allarmi.SuspendLayout()
        Me.GroupBox_Impianti.SuspendLayout()
        CType(Me.Impianti_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DatiDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Servizio_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl_supporti.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel_scrivitel.SuspendLayout()
        Me.GroupBox_Service_Tele.SuspendLayout()
        Me.Panel_tc2.SuspendLayout()
        Me.Panel_tc1.SuspendLayout()
        Me.GroupBox_Telecomandi.SuspendLayout()
        Me.Panel_t2.SuspendLayout()
        Me.Panel_t1.SuspendLayout()
        CType(Me.Picture_Badge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_Tele, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Progetto.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_Service_badge
        '
        Me.GroupBox_Service_badge.Controls.Add(Me.ButtonAzzeraBadge)
        Me.GroupBox_Service_badge.Controls.Add(Me.Label_pwb)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_el_card5)
        Me.GroupBox_Service_badge.Controls.Add(Me.TextBox_pwb)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_el_card4)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_el_card3)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_el_card2)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_el_card1)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_code1c)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_code4c)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_code5c)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_code3c)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_code2c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_cardser_app1c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_cardser_app5c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_cardser_app4c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_cardser_app3c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Button_cardser_app2c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Label53)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_5c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Label51)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_4c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Label50)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_3c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Label49)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_2c)
        Me.GroupBox_Service_badge.Controls.Add(Me.Label39)
        Me.GroupBox_Service_badge.Controls.Add(Me.App_1c)
        Me.GroupBox_Service_badge.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Service_badge.Location = New System.Drawing.Point(830, 53)
        Me.GroupBox_Service_badge.Name = "GroupBox_Service_badge"
        Me.GroupBox_Service_badge.Size = New System.Drawing.Size(449, 258)
        Me.GroupBox_Service_badge.TabIndex = 351
        Me.GroupBox_Service_badge.TabStop = False
        Me.GroupBox_Service_badge.Text = "Card Service"
        '
        'ButtonAzzeraBadge
        '
        Me.ButtonAzzeraBadge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonAzzeraBadge.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAzzeraBadge.Image = My.Resources.Resources.KeyAccedi
        Me.ButtonAzzeraBadge.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonAzzeraBadge.Location = New System.Drawing.Point(374, 199)
        Me.ButtonAzzeraBadge.Name = "ButtonAzzeraBadge"
        Me.ButtonAzzeraBadge.Size = New System.Drawing.Size(45, 26)
        Me.ButtonAzzeraBadge.TabIndex = 813
        Me.ButtonAzzeraBadge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAzzeraBadge.UseVisualStyleBackColor = True
        '
        'Label_pwb
        '
        Me.Label_pwb.AutoSize = True
        Me.Label_pwb.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label_pwb.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_pwb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_pwb.Location = New System.Drawing.Point(169, 203)
        Me.Label_pwb.Name = "Label_pwb"
        Me.Label_pwb.Size = New System.Drawing.Size(148, 16)
        Me.Label_pwb.TabIndex = 816
        Me.Label_pwb.Text = "         Administrator Pass      "
        Me.Label_pwb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_el_card5
        '
        Me.Button_el_card5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card5.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card5.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card5.Location = New System.Drawing.Point(326, 168)
        Me.Button_el_card5.Name = "Button_el_card5"
        Me.Button_el_card5.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card5.TabIndex = 622
        Me.Button_el_card5.UseVisualStyleBackColor = False
        '
        'TextBox_pwb
        '
        Me.TextBox_pwb.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TextBox_pwb.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_pwb.Location = New System.Drawing.Point(81, 199)
        Me.TextBox_pwb.Name = "TextBox_pwb"
        Me.TextBox_pwb.Size = New System.Drawing.Size(77, 22)
        Me.TextBox_pwb.TabIndex = 815
        Me.TextBox_pwb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_pwb.UseSystemPasswordChar = True
        '
        'Button_el_card4
        '
        Me.Button_el_card4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card4.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card4.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card4.Location = New System.Drawing.Point(326, 136)
        Me.Button_el_card4.Name = "Button_el_card4"
        Me.Button_el_card4.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card4.TabIndex = 621
        Me.Button_el_card4.UseVisualStyleBackColor = False
        '
        'Button_el_card3
        '
        Me.Button_el_card3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card3.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card3.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card3.Location = New System.Drawing.Point(326, 109)
        Me.Button_el_card3.Name = "Button_el_card3"
        Me.Button_el_card3.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card3.TabIndex = 620
        Me.Button_el_card3.UseVisualStyleBackColor = False
        '
        'Button_el_card2
        '
        Me.Button_el_card2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card2.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card2.Location = New System.Drawing.Point(326, 82)
        Me.Button_el_card2.Name = "Button_el_card2"
        Me.Button_el_card2.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card2.TabIndex = 619
        Me.Button_el_card2.UseVisualStyleBackColor = False
        '
        'Button_el_card1
        '
        Me.Button_el_card1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card1.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card1.Location = New System.Drawing.Point(326, 52)
        Me.Button_el_card1.Name = "Button_el_card1"
        Me.Button_el_card1.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card1.TabIndex = 618
        Me.Button_el_card1.UseVisualStyleBackColor = False
        '
        'App_code1c
        '
        Me.App_code1c.BackColor = System.Drawing.Color.LightBlue
        Me.App_code1c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code1c.Location = New System.Drawing.Point(81, 55)
        Me.App_code1c.Name = "App_code1c"
        Me.App_code1c.ReadOnly = True
        Me.App_code1c.Size = New System.Drawing.Size(77, 21)
        Me.App_code1c.TabIndex = 603
        Me.App_code1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_code4c
        '
        Me.App_code4c.BackColor = System.Drawing.Color.LightBlue
        Me.App_code4c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code4c.Location = New System.Drawing.Point(81, 138)
        Me.App_code4c.Name = "App_code4c"
        Me.App_code4c.ReadOnly = True
        Me.App_code4c.Size = New System.Drawing.Size(77, 21)
        Me.App_code4c.TabIndex = 602
        Me.App_code4c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_code5c
        '
        Me.App_code5c.BackColor = System.Drawing.Color.LightBlue
        Me.App_code5c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code5c.Location = New System.Drawing.Point(81, 168)
        Me.App_code5c.Name = "App_code5c"
        Me.App_code5c.ReadOnly = True
        Me.App_code5c.Size = New System.Drawing.Size(77, 21)
        Me.App_code5c.TabIndex = 601
        Me.App_code5c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_code3c
        '
        Me.App_code3c.BackColor = System.Drawing.Color.LightBlue
        Me.App_code3c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code3c.Location = New System.Drawing.Point(81, 111)
        Me.App_code3c.Name = "App_code3c"
        Me.App_code3c.ReadOnly = True
        Me.App_code3c.Size = New System.Drawing.Size(77, 21)
        Me.App_code3c.TabIndex = 600
        Me.App_code3c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_code2c
        '
        Me.App_code2c.BackColor = System.Drawing.Color.LightBlue
        Me.App_code2c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code2c.Location = New System.Drawing.Point(81, 84)
        Me.App_code2c.Name = "App_code2c"
        Me.App_code2c.ReadOnly = True
        Me.App_code2c.Size = New System.Drawing.Size(77, 21)
        Me.App_code2c.TabIndex = 599
        Me.App_code2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_cardser_app1c
        '
        Me.Button_cardser_app1c.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app1c.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app1c.Location = New System.Drawing.Point(374, 46)
        Me.Button_cardser_app1c.Name = "Button_cardser_app1c"
        Me.Button_cardser_app1c.Size = New System.Drawing.Size(45, 29)
        Me.Button_cardser_app1c.TabIndex = 598
        Me.Button_cardser_app1c.UseVisualStyleBackColor = True
        '
        'Button_cardser_app5c
        '
        Me.Button_cardser_app5c.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app5c.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app5c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app5c.Location = New System.Drawing.Point(374, 167)
        Me.Button_cardser_app5c.Name = "Button_cardser_app5c"
        Me.Button_cardser_app5c.Size = New System.Drawing.Size(45, 28)
        Me.Button_cardser_app5c.TabIndex = 380
        Me.Button_cardser_app5c.UseVisualStyleBackColor = True
        '
        'Button_cardser_app4c
        '
        Me.Button_cardser_app4c.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app4c.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app4c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app4c.Location = New System.Drawing.Point(374, 138)
        Me.Button_cardser_app4c.Name = "Button_cardser_app4c"
        Me.Button_cardser_app4c.Size = New System.Drawing.Size(45, 28)
        Me.Button_cardser_app4c.TabIndex = 379
        Me.Button_cardser_app4c.UseVisualStyleBackColor = True
        '
        'Button_cardser_app3c
        '
        Me.Button_cardser_app3c.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app3c.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app3c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app3c.Location = New System.Drawing.Point(374, 108)
        Me.Button_cardser_app3c.Name = "Button_cardser_app3c"
        Me.Button_cardser_app3c.Size = New System.Drawing.Size(45, 29)
        Me.Button_cardser_app3c.TabIndex = 378
        Me.Button_cardser_app3c.UseVisualStyleBackColor = True
        '
        'Button_cardser_app2c
        '
        Me.Button_cardser_app2c.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app2c.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app2c.Location = New System.Drawing.Point(374, 77)
        Me.Button_cardser_app2c.Name = "Button_cardser_app2c"
        Me.Button_cardser_app2c.Size = New System.Drawing.Size(45, 29)
        Me.Button_cardser_app2c.TabIndex = 377
        Me.Button_cardser_app2c.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Teal
        Me.Label53.Location = New System.Drawing.Point(26, 171)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(39, 15)
        Me.Label53.TabIndex = 376
        Me.Label53.Text = "Ap - 5"
        '
        'App_5c
        '
        Me.App_5c.BackColor = System.Drawing.Color.AliceBlue
        Me.App_5c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_5c.Location = New System.Drawing.Point(164, 169)
        Me.App_5c.Name = "App_5c"
        Me.App_5c.ReadOnly = True
        Me.App_5c.Size = New System.Drawing.Size(156, 21)
        Me.App_5c.TabIndex = 375
        Me.App_5c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Teal
        Me.Label51.Location = New System.Drawing.Point(26, 140)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(39, 15)
        Me.Label51.TabIndex = 374
        Me.Label51.Text = "Ap - 4"
        '
        'App_4c
        '
        Me.App_4c.BackColor = System.Drawing.Color.AliceBlue
        Me.App_4c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_4c.Location = New System.Drawing.Point(164, 139)
        Me.App_4c.Name = "App_4c"
        Me.App_4c.ReadOnly = True
        Me.App_4c.Size = New System.Drawing.Size(156, 21)
        Me.App_4c.TabIndex = 373
        Me.App_4c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Teal
        Me.Label50.Location = New System.Drawing.Point(26, 113)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(39, 15)
        Me.Label50.TabIndex = 372
        Me.Label50.Text = "Ap - 3"
        '
        'App_3c
        '
        Me.App_3c.BackColor = System.Drawing.Color.AliceBlue
        Me.App_3c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_3c.Location = New System.Drawing.Point(164, 110)
        Me.App_3c.Name = "App_3c"
        Me.App_3c.ReadOnly = True
        Me.App_3c.Size = New System.Drawing.Size(156, 21)
        Me.App_3c.TabIndex = 371
        Me.App_3c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Teal
        Me.Label49.Location = New System.Drawing.Point(26, 86)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(39, 15)
        Me.Label49.TabIndex = 370
        Me.Label49.Text = "Ap - 2"
        '
        'App_2c
        '
        Me.App_2c.BackColor = System.Drawing.Color.AliceBlue
        Me.App_2c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_2c.Location = New System.Drawing.Point(164, 84)
        Me.App_2c.Name = "App_2c"
        Me.App_2c.ReadOnly = True
        Me.App_2c.Size = New System.Drawing.Size(156, 21)
        Me.App_2c.TabIndex = 369
        Me.App_2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Teal
        Me.Label39.Location = New System.Drawing.Point(26, 56)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(39, 15)
        Me.Label39.TabIndex = 366
        Me.Label39.Text = "Ap - 1"
        '
        'App_1c
        '
        Me.App_1c.BackColor = System.Drawing.Color.AliceBlue
        Me.App_1c.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_1c.Location = New System.Drawing.Point(164, 55)
        Me.App_1c.Name = "App_1c"
        Me.App_1c.ReadOnly = True
        Me.App_1c.Size = New System.Drawing.Size(156, 21)
        Me.App_1c.TabIndex = 365
        Me.App_1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox_Badge
        '
        Me.GroupBox_Badge.Controls.Add(Me.Calendario)
        Me.GroupBox_Badge.Controls.Add(Me.Panel_scrivi)
        Me.GroupBox_Badge.Controls.Add(Me.NumeroChiave)
        Me.GroupBox_Badge.Controls.Add(Me.Data_ritiro)
        Me.GroupBox_Badge.Controls.Add(Me.Badge_serial)
        Me.GroupBox_Badge.Controls.Add(Me.Label32)
        Me.GroupBox_Badge.Controls.Add(Me.Programma_badge_leggi)
        Me.GroupBox_Badge.Controls.Add(Me.Label31)
        Me.GroupBox_Badge.Controls.Add(Me.App_1c_leggi_testo)
        Me.GroupBox_Badge.Controls.Add(Me.Button_modifica_tag)
        Me.GroupBox_Badge.Controls.Add(Me.App_3c_leggi_testo)
        Me.GroupBox_Badge.Controls.Add(Me.App_2c_leggi_testo)
        Me.GroupBox_Badge.Controls.Add(Me.App_4c_leggi_testo)
        Me.GroupBox_Badge.Controls.Add(Me.Button_Azzera_card_nel1)
        Me.GroupBox_Badge.Controls.Add(Me.App_5c_leggi_testo)
        Me.GroupBox_Badge.Controls.Add(Me.Label79)
        Me.GroupBox_Badge.Controls.Add(Me.App_2c_leggi)
        Me.GroupBox_Badge.Controls.Add(Me.App_1c_leggi)
        Me.GroupBox_Badge.Controls.Add(Me.Label40)
        Me.GroupBox_Badge.Controls.Add(Me.Label46)
        Me.GroupBox_Badge.Controls.Add(Me.Button_Azzera_card_nel2)
        Me.GroupBox_Badge.Controls.Add(Me.App_3c_leggi)
        Me.GroupBox_Badge.Controls.Add(Me.Label64)
        Me.GroupBox_Badge.Controls.Add(Me.Button_Azzera_card_nel3)
        Me.GroupBox_Badge.Controls.Add(Me.Label62)
        Me.GroupBox_Badge.Controls.Add(Me.App_4c_leggi)
        Me.GroupBox_Badge.Controls.Add(Me.App_5c_leggi)
        Me.GroupBox_Badge.Controls.Add(Me.Button_Azzera_card_nel4)
        Me.GroupBox_Badge.Controls.Add(Me.Button_Azzera_card_nel5)
        Me.GroupBox_Badge.Controls.Add(Me.Label63)
        Me.GroupBox_Badge.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Badge.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox_Badge.Location = New System.Drawing.Point(19, 53)
        Me.GroupBox_Badge.Name = "GroupBox_Badge"
        Me.GroupBox_Badge.Size = New System.Drawing.Size(624, 258)
        Me.GroupBox_Badge.TabIndex = 628
        Me.GroupBox_Badge.TabStop = False
        Me.GroupBox_Badge.Text = "Badge"
        '
        'Calendario
        '
        Me.Calendario.Location = New System.Drawing.Point(165, 49)
        Me.Calendario.Name = "Calendario"
        Me.Calendario.TabIndex = 630
        Me.Calendario.Visible = False
        '
        'Panel_scrivi
        '
        Me.Panel_scrivi.Controls.Add(Me.Button_calendario)
        Me.Panel_scrivi.Controls.Add(Me.Numero_chiave_modifica)
        Me.Panel_scrivi.Controls.Add(Me.Button_azzera_data_prof)
        Me.Panel_scrivi.Controls.Add(Me.Textdata_modifica)
        Me.Panel_scrivi.Controls.Add(Me.Label43)
        Me.Panel_scrivi.Controls.Add(Me.Label3)
        Me.Panel_scrivi.Controls.Add(Me.Programma_badge_scrivi)
        Me.Panel_scrivi.Location = New System.Drawing.Point(417, 25)
        Me.Panel_scrivi.Name = "Panel_scrivi"
        Me.Panel_scrivi.Size = New System.Drawing.Size(185, 165)
        Me.Panel_scrivi.TabIndex = 629
        Me.Panel_scrivi.Visible = False
        '
        'Button_calendario
        '
        Me.Button_calendario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_calendario.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_calendario.ForeColor = System.Drawing.Color.Black
        Me.Button_calendario.Image = My.Resources.Resources.S_OROLOGIO
        Me.Button_calendario.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_calendario.Location = New System.Drawing.Point(79, 67)
        Me.Button_calendario.Name = "Button_calendario"
        Me.Button_calendario.Size = New System.Drawing.Size(86, 30)
        Me.Button_calendario.TabIndex = 629
        Me.Button_calendario.Text = "Data"
        Me.Button_calendario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_calendario.UseVisualStyleBackColor = False
        '
        'Numero_chiave_modifica
        '
        Me.Numero_chiave_modifica.BackColor = System.Drawing.Color.GreenYellow
        Me.Numero_chiave_modifica.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Numero_chiave_modifica.Location = New System.Drawing.Point(79, 11)
        Me.Numero_chiave_modifica.Name = "Numero_chiave_modifica"
        Me.Numero_chiave_modifica.Size = New System.Drawing.Size(86, 23)
        Me.Numero_chiave_modifica.TabIndex = 627
        Me.Numero_chiave_modifica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_azzera_data_prof
        '
        Me.Button_azzera_data_prof.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_azzera_data_prof.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_azzera_data_prof.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_azzera_data_prof.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_azzera_data_prof.Image = My.Resources.Resources.Delete
        Me.Button_azzera_data_prof.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_azzera_data_prof.Location = New System.Drawing.Point(79, 103)
        Me.Button_azzera_data_prof.Name = "Button_azzera_data_prof"
        Me.Button_azzera_data_prof.Size = New System.Drawing.Size(88, 27)
        Me.Button_azzera_data_prof.TabIndex = 628
        Me.Button_azzera_data_prof.Text = "Azzera"
        Me.Button_azzera_data_prof.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_azzera_data_prof.UseVisualStyleBackColor = False
        '
        'Textdata_modifica
        '
        Me.Textdata_modifica.BackColor = System.Drawing.Color.Yellow
        Me.Textdata_modifica.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Textdata_modifica.Location = New System.Drawing.Point(79, 40)
        Me.Textdata_modifica.Name = "Textdata_modifica"
        Me.Textdata_modifica.ReadOnly = True
        Me.Textdata_modifica.Size = New System.Drawing.Size(86, 22)
        Me.Textdata_modifica.TabIndex = 625
        Me.Textdata_modifica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label43.Location = New System.Drawing.Point(24, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(44, 13)
        Me.Label43.TabIndex = 361
        Me.Label43.Text = "N.Profilo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(18, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 624
        Me.Label3.Text = "Scadenza"
        '
        'Programma_badge_scrivi
        '
        Me.Programma_badge_scrivi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Programma_badge_scrivi.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Programma_badge_scrivi.ForeColor = System.Drawing.Color.Green
        Me.Programma_badge_scrivi.Image = My.Resources.Resources.S_INGRANAGGI
        Me.Programma_badge_scrivi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Programma_badge_scrivi.Location = New System.Drawing.Point(79, 134)
        Me.Programma_badge_scrivi.Name = "Programma_badge_scrivi"
        Me.Programma_badge_scrivi.Size = New System.Drawing.Size(88, 27)
        Me.Programma_badge_scrivi.TabIndex = 610
        Me.Programma_badge_scrivi.Text = "Scrivi"
        Me.Programma_badge_scrivi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Programma_badge_scrivi.UseVisualStyleBackColor = True
        '
        'NumeroChiave
        '
        Me.NumeroChiave.AutoSize = True
        Me.NumeroChiave.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroChiave.ForeColor = System.Drawing.Color.DarkGreen
        Me.NumeroChiave.Location = New System.Drawing.Point(522, 25)
        Me.NumeroChiave.Name = "NumeroChiave"
        Me.NumeroChiave.Size = New System.Drawing.Size(33, 16)
        Me.NumeroChiave.TabIndex = 628
        Me.NumeroChiave.Text = "-----"
        '
        'Data_ritiro
        '
        Me.Data_ritiro.AutoSize = True
        Me.Data_ritiro.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data_ritiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Data_ritiro.Location = New System.Drawing.Point(522, 47)
        Me.Data_ritiro.Name = "Data_ritiro"
        Me.Data_ritiro.Size = New System.Drawing.Size(60, 16)
        Me.Data_ritiro.TabIndex = 627
        Me.Data_ritiro.Text = "--/--/----"
        '
        'Badge_serial
        '
        Me.Badge_serial.AutoSize = True
        Me.Badge_serial.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Badge_serial.ForeColor = System.Drawing.Color.Red
        Me.Badge_serial.Location = New System.Drawing.Point(522, 72)
        Me.Badge_serial.Name = "Badge_serial"
        Me.Badge_serial.Size = New System.Drawing.Size(33, 16)
        Me.Badge_serial.TabIndex = 626
        Me.Badge_serial.Text = "-----"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(456, 49)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(51, 13)
        Me.Label32.TabIndex = 625
        Me.Label32.Text = "Scadenza"
        '
        'Programma_badge_leggi
        '
        Me.Programma_badge_leggi.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Programma_badge_leggi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Programma_badge_leggi.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Programma_badge_leggi.ForeColor = System.Drawing.Color.Red
        Me.Programma_badge_leggi.Image = My.Resources.Resources.S_INGRANAGGI
        Me.Programma_badge_leggi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Programma_badge_leggi.Location = New System.Drawing.Point(496, 193)
        Me.Programma_badge_leggi.Name = "Programma_badge_leggi"
        Me.Programma_badge_leggi.Size = New System.Drawing.Size(88, 27)
        Me.Programma_badge_leggi.TabIndex = 352
        Me.Programma_badge_leggi.Text = "Leggi"
        Me.Programma_badge_leggi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Programma_badge_leggi.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label31.Location = New System.Drawing.Point(463, 25)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 618
        Me.Label31.Text = "N.Profilo"
        '
        'App_1c_leggi_testo
        '
        Me.App_1c_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_1c_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_1c_leggi_testo.Location = New System.Drawing.Point(153, 56)
        Me.App_1c_leggi_testo.Name = "App_1c_leggi_testo"
        Me.App_1c_leggi_testo.ReadOnly = True
        Me.App_1c_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_1c_leggi_testo.TabIndex = 604
        Me.App_1c_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_modifica_tag
        '
        Me.Button_modifica_tag.BackColor = System.Drawing.Color.Gainsboro
        Me.Button_modifica_tag.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_modifica_tag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_modifica_tag.Image = My.Resources.Resources.S_INGRANAGGI
        Me.Button_modifica_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_modifica_tag.Location = New System.Drawing.Point(496, 163)
        Me.Button_modifica_tag.Name = "Button_modifica_tag"
        Me.Button_modifica_tag.Size = New System.Drawing.Size(88, 27)
        Me.Button_modifica_tag.TabIndex = 593
        Me.Button_modifica_tag.Text = "Modifica"
        Me.Button_modifica_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_modifica_tag.UseVisualStyleBackColor = False
        '
        'App_3c_leggi_testo
        '
        Me.App_3c_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_3c_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_3c_leggi_testo.Location = New System.Drawing.Point(153, 111)
        Me.App_3c_leggi_testo.Name = "App_3c_leggi_testo"
        Me.App_3c_leggi_testo.ReadOnly = True
        Me.App_3c_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_3c_leggi_testo.TabIndex = 606
        Me.App_3c_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_2c_leggi_testo
        '
        Me.App_2c_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_2c_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_2c_leggi_testo.Location = New System.Drawing.Point(153, 85)
        Me.App_2c_leggi_testo.Name = "App_2c_leggi_testo"
        Me.App_2c_leggi_testo.ReadOnly = True
        Me.App_2c_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_2c_leggi_testo.TabIndex = 605
        Me.App_2c_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_4c_leggi_testo
        '
        Me.App_4c_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_4c_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_4c_leggi_testo.Location = New System.Drawing.Point(153, 140)
        Me.App_4c_leggi_testo.Name = "App_4c_leggi_testo"
        Me.App_4c_leggi_testo.ReadOnly = True
        Me.App_4c_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_4c_leggi_testo.TabIndex = 607
        Me.App_4c_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Azzera_card_nel1
        '
        Me.Button_Azzera_card_nel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_card_nel1.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_card_nel1.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_card_nel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_card_nel1.Location = New System.Drawing.Point(317, 50)
        Me.Button_Azzera_card_nel1.Name = "Button_Azzera_card_nel1"
        Me.Button_Azzera_card_nel1.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_card_nel1.TabIndex = 609
        Me.Button_Azzera_card_nel1.Text = "Azzera"
        Me.Button_Azzera_card_nel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_card_nel1.UseVisualStyleBackColor = True
        '
        'App_5c_leggi_testo
        '
        Me.App_5c_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_5c_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_5c_leggi_testo.Location = New System.Drawing.Point(153, 168)
        Me.App_5c_leggi_testo.Name = "App_5c_leggi_testo"
        Me.App_5c_leggi_testo.ReadOnly = True
        Me.App_5c_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_5c_leggi_testo.TabIndex = 608
        Me.App_5c_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Teal
        Me.Label79.Location = New System.Drawing.Point(30, 56)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(39, 15)
        Me.Label79.TabIndex = 419
        Me.Label79.Text = "Ap - 1"
        '
        'App_2c_leggi
        '
        Me.App_2c_leggi.BackColor = System.Drawing.Color.LightBlue
        Me.App_2c_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_2c_leggi.Location = New System.Drawing.Point(77, 84)
        Me.App_2c_leggi.Name = "App_2c_leggi"
        Me.App_2c_leggi.ReadOnly = True
        Me.App_2c_leggi.Size = New System.Drawing.Size(60, 21)
        Me.App_2c_leggi.TabIndex = 406
        Me.App_2c_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_1c_leggi
        '
        Me.App_1c_leggi.BackColor = System.Drawing.Color.LightBlue
        Me.App_1c_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_1c_leggi.Location = New System.Drawing.Point(77, 55)
        Me.App_1c_leggi.Name = "App_1c_leggi"
        Me.App_1c_leggi.ReadOnly = True
        Me.App_1c_leggi.Size = New System.Drawing.Size(60, 21)
        Me.App_1c_leggi.TabIndex = 418
        Me.App_1c_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(469, 73)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(40, 13)
        Me.Label40.TabIndex = 357
        Me.Label40.Text = "Seriale "
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Teal
        Me.Label46.Location = New System.Drawing.Point(30, 86)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(39, 15)
        Me.Label46.TabIndex = 407
        Me.Label46.Text = "Ap - 2"
        '
        'Button_Azzera_card_nel2
        '
        Me.Button_Azzera_card_nel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_card_nel2.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_card_nel2.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_card_nel2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_card_nel2.Location = New System.Drawing.Point(317, 80)
        Me.Button_Azzera_card_nel2.Name = "Button_Azzera_card_nel2"
        Me.Button_Azzera_card_nel2.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_card_nel2.TabIndex = 611
        Me.Button_Azzera_card_nel2.Text = "Azzera"
        Me.Button_Azzera_card_nel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_card_nel2.UseVisualStyleBackColor = True
        '
        'App_3c_leggi
        '
        Me.App_3c_leggi.BackColor = System.Drawing.Color.LightBlue
        Me.App_3c_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_3c_leggi.Location = New System.Drawing.Point(77, 111)
        Me.App_3c_leggi.Name = "App_3c_leggi"
        Me.App_3c_leggi.ReadOnly = True
        Me.App_3c_leggi.Size = New System.Drawing.Size(60, 21)
        Me.App_3c_leggi.TabIndex = 408
        Me.App_3c_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Teal
        Me.Label64.Location = New System.Drawing.Point(30, 141)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(39, 15)
        Me.Label64.TabIndex = 413
        Me.Label64.Text = "Ap - 4"
        '
        'Button_Azzera_card_nel3
        '
        Me.Button_Azzera_card_nel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_card_nel3.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_card_nel3.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_card_nel3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_card_nel3.Location = New System.Drawing.Point(317, 107)
        Me.Button_Azzera_card_nel3.Name = "Button_Azzera_card_nel3"
        Me.Button_Azzera_card_nel3.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_card_nel3.TabIndex = 613
        Me.Button_Azzera_card_nel3.Text = "Azzera"
        Me.Button_Azzera_card_nel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_card_nel3.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Teal
        Me.Label62.Location = New System.Drawing.Point(30, 111)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(39, 15)
        Me.Label62.TabIndex = 409
        Me.Label62.Text = "Ap - 3"
        '
        'App_4c_leggi
        '
        Me.App_4c_leggi.BackColor = System.Drawing.Color.LightBlue
        Me.App_4c_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_4c_leggi.Location = New System.Drawing.Point(77, 140)
        Me.App_4c_leggi.Name = "App_4c_leggi"
        Me.App_4c_leggi.ReadOnly = True
        Me.App_4c_leggi.Size = New System.Drawing.Size(60, 21)
        Me.App_4c_leggi.TabIndex = 412
        Me.App_4c_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_5c_leggi
        '
        Me.App_5c_leggi.BackColor = System.Drawing.Color.LightBlue
        Me.App_5c_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_5c_leggi.Location = New System.Drawing.Point(77, 167)
        Me.App_5c_leggi.Name = "App_5c_leggi"
        Me.App_5c_leggi.ReadOnly = True
        Me.App_5c_leggi.Size = New System.Drawing.Size(60, 21)
        Me.App_5c_leggi.TabIndex = 410
        Me.App_5c_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Azzera_card_nel4
        '
        Me.Button_Azzera_card_nel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_card_nel4.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_card_nel4.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_card_nel4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_card_nel4.Location = New System.Drawing.Point(317, 135)
        Me.Button_Azzera_card_nel4.Name = "Button_Azzera_card_nel4"
        Me.Button_Azzera_card_nel4.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_card_nel4.TabIndex = 615
        Me.Button_Azzera_card_nel4.Text = "Azzera"
        Me.Button_Azzera_card_nel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_card_nel4.UseVisualStyleBackColor = True
        '
        'Button_Azzera_card_nel5
        '
        Me.Button_Azzera_card_nel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_card_nel5.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_card_nel5.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_card_nel5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_card_nel5.Location = New System.Drawing.Point(317, 166)
        Me.Button_Azzera_card_nel5.Name = "Button_Azzera_card_nel5"
        Me.Button_Azzera_card_nel5.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_card_nel5.TabIndex = 617
        Me.Button_Azzera_card_nel5.Text = "Azzera"
        Me.Button_Azzera_card_nel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_card_nel5.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Teal
        Me.Label63.Location = New System.Drawing.Point(30, 168)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(39, 15)
        Me.Label63.TabIndex = 411
        Me.Label63.Text = "Ap - 5"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.seriale_setup)
        Me.Panel1.Controls.Add(Me.Button_com)
        Me.Panel1.Controls.Add(Me.Immagine_nodo)
        Me.Panel1.Controls.Add(Me.Label_ID_nodo)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.Label84)
        Me.Panel1.Controls.Add(Me.Codice_Tag)
        Me.Panel1.Controls.Add(Me.Immag_messaggio)
        Me.Panel1.Controls.Add(Me.Messaggio)
        Me.Panel1.Location = New System.Drawing.Point(1, 703)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1353, 30)
        Me.Panel1.TabIndex = 352
        '
        'seriale_setup
        '
        Me.seriale_setup.BackColor = System.Drawing.Color.LightCyan
        Me.seriale_setup.Cursor = System.Windows.Forms.Cursors.Default
        Me.seriale_setup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.seriale_setup.DropDownWidth = 200
        Me.seriale_setup.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.seriale_setup.FormattingEnabled = True
        Me.seriale_setup.Location = New System.Drawing.Point(218, 3)
        Me.seriale_setup.Name = "seriale_setup"
        Me.seriale_setup.Size = New System.Drawing.Size(19, 23)
        Me.seriale_setup.TabIndex = 1043
        '
        'Button_com
        '
        Me.Button_com.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_com.BackgroundImage = My.Resources.Resources.S_SCENARI
        Me.Button_com.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_com.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_com.Location = New System.Drawing.Point(238, 2)
        Me.Button_com.Name = "Button_com"
        Me.Button_com.Size = New System.Drawing.Size(25, 26)
        Me.Button_com.TabIndex = 1044
        Me.Button_com.UseVisualStyleBackColor = False
        '
        'Immagine_nodo
        '
        Me.Immagine_nodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Immagine_nodo.Image = My.Resources.Resources.connessione
        Me.Immagine_nodo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Immagine_nodo.Location = New System.Drawing.Point(8, 13)
        Me.Immagine_nodo.Name = "Immagine_nodo"
        Me.Immagine_nodo.Size = New System.Drawing.Size(94, 6)
        Me.Immagine_nodo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Immagine_nodo.TabIndex = 1042
        Me.Immagine_nodo.TabStop = False
        '
        'Label_ID_nodo
        '
        Me.Label_ID_nodo.AutoSize = True
        Me.Label_ID_nodo.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_ID_nodo.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold)
        Me.Label_ID_nodo.ForeColor = System.Drawing.Color.Red
        Me.Label_ID_nodo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_ID_nodo.Location = New System.Drawing.Point(110, 9)
        Me.Label_ID_nodo.Name = "Label_ID_nodo"
        Me.Label_ID_nodo.Size = New System.Drawing.Size(83, 13)
        Me.Label_ID_nodo.TabIndex = 1041
        Me.Label_ID_nodo.Text = "NODO USB N 233"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Image = My.Resources.Resources.cyvirix_trasp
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
        'Codice_Tag
        '
        Me.Codice_Tag.BackColor = System.Drawing.Color.Black
        Me.Codice_Tag.Location = New System.Drawing.Point(960, 7)
        Me.Codice_Tag.Name = "Codice_Tag"
        Me.Codice_Tag.Size = New System.Drawing.Size(95, 20)
        Me.Codice_Tag.TabIndex = 353
        Me.Codice_Tag.Text = "431314905"
        Me.Codice_Tag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Codice_Tag.Visible = False
        '
        'Immag_messaggio
        '
        Me.Immag_messaggio.BackgroundImage = My.Resources.Resources._Error
        Me.Immag_messaggio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Immag_messaggio.Location = New System.Drawing.Point(269, 5)
        Me.Immag_messaggio.Name = "Immag_messaggio"
        Me.Immag_messaggio.Size = New System.Drawing.Size(22, 20)
        Me.Immag_messaggio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Immag_messaggio.TabIndex = 274
        Me.Immag_messaggio.TabStop = False
        Me.Immag_messaggio.Visible = False
        '
        'Messaggio
        '
        Me.Messaggio.AutoSize = True
        Me.Messaggio.BackColor = System.Drawing.Color.Gainsboro
        Me.Messaggio.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Messaggio.ForeColor = System.Drawing.Color.Navy
        Me.Messaggio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Messaggio.Location = New System.Drawing.Point(298, 8)
        Me.Messaggio.Name = "Messaggio"
        Me.Messaggio.Size = New System.Drawing.Size(65, 15)
        Me.Messaggio.TabIndex = 548
        Me.Messaggio.Text = "Messaggio"
        '
        'Button_scrivi_tel_profili
        '
        Me.Button_scrivi_tel_profili.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_scrivi_tel_profili.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_scrivi_tel_profili.ForeColor = System.Drawing.Color.Green
        Me.Button_scrivi_tel_profili.Image = My.Resources.Resources.S_INGRANAGGI
        Me.Button_scrivi_tel_profili.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_scrivi_tel_profili.Location = New System.Drawing.Point(50, 111)
        Me.Button_scrivi_tel_profili.Name = "Button_scrivi_tel_profili"
        Me.Button_scrivi_tel_profili.Size = New System.Drawing.Size(86, 27)
        Me.Button_scrivi_tel_profili.TabIndex = 771
        Me.Button_scrivi_tel_profili.Text = "S/Profilo"
        Me.Button_scrivi_tel_profili.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_scrivi_tel_profili.UseVisualStyleBackColor = True
        '
        'Button_el_card8
        '
        Me.Button_el_card8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card8.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card8.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card8.Location = New System.Drawing.Point(332, 74)
        Me.Button_el_card8.Name = "Button_el_card8"
        Me.Button_el_card8.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card8.TabIndex = 770
        Me.Button_el_card8.UseVisualStyleBackColor = False
        '
        'Button_el_card7
        '
        Me.Button_el_card7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card7.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card7.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card7.Location = New System.Drawing.Point(332, 47)
        Me.Button_el_card7.Name = "Button_el_card7"
        Me.Button_el_card7.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card7.TabIndex = 769
        Me.Button_el_card7.UseVisualStyleBackColor = False
        '
        'Button_el_card6
        '
        Me.Button_el_card6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card6.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card6.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card6.Location = New System.Drawing.Point(332, 17)
        Me.Button_el_card6.Name = "Button_el_card6"
        Me.Button_el_card6.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card6.TabIndex = 768
        Me.Button_el_card6.UseVisualStyleBackColor = False
        '
        'Button_Azzera_cardtel_nel3
        '
        Me.Button_Azzera_cardtel_nel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_cardtel_nel3.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_cardtel_nel3.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_cardtel_nel3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_cardtel_nel3.Location = New System.Drawing.Point(340, 82)
        Me.Button_Azzera_cardtel_nel3.Name = "Button_Azzera_cardtel_nel3"
        Me.Button_Azzera_cardtel_nel3.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_cardtel_nel3.TabIndex = 767
        Me.Button_Azzera_cardtel_nel3.Text = "Azzera"
        Me.Button_Azzera_cardtel_nel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_cardtel_nel3.UseVisualStyleBackColor = True
        '
        'Button_Azzera_cardtel_nel2
        '
        Me.Button_Azzera_cardtel_nel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_cardtel_nel2.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_cardtel_nel2.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_cardtel_nel2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_cardtel_nel2.Location = New System.Drawing.Point(340, 55)
        Me.Button_Azzera_cardtel_nel2.Name = "Button_Azzera_cardtel_nel2"
        Me.Button_Azzera_cardtel_nel2.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_cardtel_nel2.TabIndex = 766
        Me.Button_Azzera_cardtel_nel2.Text = "Azzera"
        Me.Button_Azzera_cardtel_nel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_cardtel_nel2.UseVisualStyleBackColor = True
        '
        'Button_Azzera_cardtel_nel1
        '
        Me.Button_Azzera_cardtel_nel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_cardtel_nel1.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_cardtel_nel1.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_cardtel_nel1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_cardtel_nel1.Location = New System.Drawing.Point(340, 25)
        Me.Button_Azzera_cardtel_nel1.Name = "Button_Azzera_cardtel_nel1"
        Me.Button_Azzera_cardtel_nel1.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_cardtel_nel1.TabIndex = 765
        Me.Button_Azzera_cardtel_nel1.Text = "Azzera"
        Me.Button_Azzera_cardtel_nel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_cardtel_nel1.UseVisualStyleBackColor = True
        '
        'NumeroTEL_modifica
        '
        Me.NumeroTEL_modifica.BackColor = System.Drawing.Color.GreenYellow
        Me.NumeroTEL_modifica.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroTEL_modifica.Location = New System.Drawing.Point(50, 52)
        Me.NumeroTEL_modifica.Name = "NumeroTEL_modifica"
        Me.NumeroTEL_modifica.Size = New System.Drawing.Size(86, 21)
        Me.NumeroTEL_modifica.TabIndex = 764
        Me.NumeroTEL_modifica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Programma_Tel_Scrivi
        '
        Me.Programma_Tel_Scrivi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Programma_Tel_Scrivi.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Programma_Tel_Scrivi.ForeColor = System.Drawing.Color.Green
        Me.Programma_Tel_Scrivi.Image = My.Resources.Resources.S_INGRANAGGI
        Me.Programma_Tel_Scrivi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Programma_Tel_Scrivi.Location = New System.Drawing.Point(50, 141)
        Me.Programma_Tel_Scrivi.Name = "Programma_Tel_Scrivi"
        Me.Programma_Tel_Scrivi.Size = New System.Drawing.Size(86, 27)
        Me.Programma_Tel_Scrivi.TabIndex = 762
        Me.Programma_Tel_Scrivi.Text = "S/App"
        Me.Programma_Tel_Scrivi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Programma_Tel_Scrivi.UseVisualStyleBackColor = True
        '
        'App_code1t
        '
        Me.App_code1t.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_code1t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code1t.Location = New System.Drawing.Point(80, 23)
        Me.App_code1t.Name = "App_code1t"
        Me.App_code1t.ReadOnly = True
        Me.App_code1t.Size = New System.Drawing.Size(85, 21)
        Me.App_code1t.TabIndex = 760
        Me.App_code1t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_code2t
        '
        Me.App_code2t.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_code2t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code2t.Location = New System.Drawing.Point(80, 50)
        Me.App_code2t.Name = "App_code2t"
        Me.App_code2t.ReadOnly = True
        Me.App_code2t.Size = New System.Drawing.Size(85, 21)
        Me.App_code2t.TabIndex = 759
        Me.App_code2t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_code3t
        '
        Me.App_code3t.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_code3t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code3t.Location = New System.Drawing.Point(80, 74)
        Me.App_code3t.Name = "App_code3t"
        Me.App_code3t.ReadOnly = True
        Me.App_code3t.Size = New System.Drawing.Size(85, 21)
        Me.App_code3t.TabIndex = 758
        Me.App_code3t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_3t_leggi_testo
        '
        Me.App_3t_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_3t_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_3t_leggi_testo.Location = New System.Drawing.Point(178, 86)
        Me.App_3t_leggi_testo.Name = "App_3t_leggi_testo"
        Me.App_3t_leggi_testo.ReadOnly = True
        Me.App_3t_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_3t_leggi_testo.TabIndex = 757
        Me.App_3t_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_2t_leggi_testo
        '
        Me.App_2t_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_2t_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_2t_leggi_testo.Location = New System.Drawing.Point(178, 58)
        Me.App_2t_leggi_testo.Name = "App_2t_leggi_testo"
        Me.App_2t_leggi_testo.ReadOnly = True
        Me.App_2t_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_2t_leggi_testo.TabIndex = 756
        Me.App_2t_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_1t_leggi_testo
        '
        Me.App_1t_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_1t_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_1t_leggi_testo.Location = New System.Drawing.Point(178, 31)
        Me.App_1t_leggi_testo.Name = "App_1t_leggi_testo"
        Me.App_1t_leggi_testo.ReadOnly = True
        Me.App_1t_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_1t_leggi_testo.TabIndex = 755
        Me.App_1t_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_cardser_app1t
        '
        Me.Button_cardser_app1t.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app1t.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app1t.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app1t.Location = New System.Drawing.Point(375, 44)
        Me.Button_cardser_app1t.Name = "Button_cardser_app1t"
        Me.Button_cardser_app1t.Size = New System.Drawing.Size(45, 29)
        Me.Button_cardser_app1t.TabIndex = 754
        Me.Button_cardser_app1t.UseVisualStyleBackColor = True
        '
        'Programma_Tel_Leggi
        '
        Me.Programma_Tel_Leggi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Programma_Tel_Leggi.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Programma_Tel_Leggi.ForeColor = System.Drawing.Color.Red
        Me.Programma_Tel_Leggi.Image = My.Resources.Resources.S_INGRANAGGI
        Me.Programma_Tel_Leggi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Programma_Tel_Leggi.Location = New System.Drawing.Point(494, 221)
        Me.Programma_Tel_Leggi.Name = "Programma_Tel_Leggi"
        Me.Programma_Tel_Leggi.Size = New System.Drawing.Size(85, 27)
        Me.Programma_Tel_Leggi.TabIndex = 761
        Me.Programma_Tel_Leggi.Text = "Leggi"
        Me.Programma_Tel_Leggi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Programma_Tel_Leggi.UseVisualStyleBackColor = True
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Teal
        Me.Label80.Location = New System.Drawing.Point(58, 35)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(39, 15)
        Me.Label80.TabIndex = 423
        Me.Label80.Text = "Ap - 1"
        '
        'App_1t_leggi
        '
        Me.App_1t_leggi.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_1t_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_1t_leggi.Location = New System.Drawing.Point(108, 32)
        Me.App_1t_leggi.Name = "App_1t_leggi"
        Me.App_1t_leggi.ReadOnly = True
        Me.App_1t_leggi.Size = New System.Drawing.Size(64, 21)
        Me.App_1t_leggi.TabIndex = 422
        Me.App_1t_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Teal
        Me.Label66.Location = New System.Drawing.Point(58, 62)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(39, 15)
        Me.Label66.TabIndex = 406
        Me.Label66.Text = "Ap - 2"
        '
        'App_2t_leggi
        '
        Me.App_2t_leggi.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_2t_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_2t_leggi.Location = New System.Drawing.Point(108, 59)
        Me.App_2t_leggi.Name = "App_2t_leggi"
        Me.App_2t_leggi.ReadOnly = True
        Me.App_2t_leggi.Size = New System.Drawing.Size(64, 21)
        Me.App_2t_leggi.TabIndex = 405
        Me.App_2t_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Teal
        Me.Label65.Location = New System.Drawing.Point(58, 86)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(39, 15)
        Me.Label65.TabIndex = 404
        Me.Label65.Text = "Ap - 3"
        '
        'App_3t_leggi
        '
        Me.App_3t_leggi.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_3t_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_3t_leggi.Location = New System.Drawing.Point(108, 86)
        Me.App_3t_leggi.Name = "App_3t_leggi"
        Me.App_3t_leggi.ReadOnly = True
        Me.App_3t_leggi.Size = New System.Drawing.Size(64, 21)
        Me.App_3t_leggi.TabIndex = 403
        Me.App_3t_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_cardser_app3t
        '
        Me.Button_cardser_app3t.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app3t.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app3t.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app3t.Location = New System.Drawing.Point(375, 101)
        Me.Button_cardser_app3t.Name = "Button_cardser_app3t"
        Me.Button_cardser_app3t.Size = New System.Drawing.Size(45, 28)
        Me.Button_cardser_app3t.TabIndex = 398
        Me.Button_cardser_app3t.UseVisualStyleBackColor = True
        '
        'Button_cardser_app2t
        '
        Me.Button_cardser_app2t.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app2t.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app2t.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app2t.Location = New System.Drawing.Point(375, 73)
        Me.Button_cardser_app2t.Name = "Button_cardser_app2t"
        Me.Button_cardser_app2t.Size = New System.Drawing.Size(45, 28)
        Me.Button_cardser_app2t.TabIndex = 397
        Me.Button_cardser_app2t.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Teal
        Me.Label67.Location = New System.Drawing.Point(32, 75)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(39, 15)
        Me.Label67.TabIndex = 392
        Me.Label67.Text = "Ap - 3"
        '
        'App_3t
        '
        Me.App_3t.BackColor = System.Drawing.Color.AliceBlue
        Me.App_3t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_3t.Location = New System.Drawing.Point(170, 75)
        Me.App_3t.Name = "App_3t"
        Me.App_3t.ReadOnly = True
        Me.App_3t.Size = New System.Drawing.Size(156, 21)
        Me.App_3t.TabIndex = 391
        Me.App_3t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Teal
        Me.Label68.Location = New System.Drawing.Point(32, 49)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(39, 15)
        Me.Label68.TabIndex = 390
        Me.Label68.Text = "Ap - 2"
        '
        'App_2t
        '
        Me.App_2t.BackColor = System.Drawing.Color.AliceBlue
        Me.App_2t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_2t.Location = New System.Drawing.Point(170, 49)
        Me.App_2t.Name = "App_2t"
        Me.App_2t.ReadOnly = True
        Me.App_2t.Size = New System.Drawing.Size(156, 21)
        Me.App_2t.TabIndex = 389
        Me.App_2t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Teal
        Me.Label45.Location = New System.Drawing.Point(32, 23)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(39, 15)
        Me.Label45.TabIndex = 374
        Me.Label45.Text = "Ap - 1"
        '
        'App_1t
        '
        Me.App_1t.BackColor = System.Drawing.Color.AliceBlue
        Me.App_1t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_1t.Location = New System.Drawing.Point(170, 22)
        Me.App_1t.Name = "App_1t"
        Me.App_1t.ReadOnly = True
        Me.App_1t.Size = New System.Drawing.Size(156, 21)
        Me.App_1t.TabIndex = 373
        Me.App_1t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel_cambio_pagina
        '
        Me.Panel_cambio_pagina.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel_cambio_pagina.Controls.Add(Me.Button_riduci)
        Me.Panel_cambio_pagina.Controls.Add(Me.ParametriSW)
        Me.Panel_cambio_pagina.Controls.Add(Me.Label_progetto)
        Me.Panel_cambio_pagina.Controls.Add(Me.Button_Esporta_file)
        Me.Panel_cambio_pagina.Controls.Add(Me.Button_Importa_file)
        Me.Panel_cambio_pagina.Controls.Add(Me.Barra_parameter)
        Me.Panel_cambio_pagina.Controls.Add(Me.Stop_prog)
        Me.Panel_cambio_pagina.Controls.Add(Me.Esci)
        Me.Panel_cambio_pagina.Location = New System.Drawing.Point(110, 3)
        Me.Panel_cambio_pagina.Name = "Panel_cambio_pagina"
        Me.Panel_cambio_pagina.Size = New System.Drawing.Size(1249, 27)
        Me.Panel_cambio_pagina.TabIndex = 748
        '
        'Button_riduci
        '
        Me.Button_riduci.BackColor = System.Drawing.Color.Gainsboro
        Me.Button_riduci.BackgroundImage = My.Resources.Resources.RiduciSchermo
        Me.Button_riduci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_riduci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_riduci.ForeColor = System.Drawing.Color.Gainsboro
        Me.Button_riduci.Location = New System.Drawing.Point(1165, 4)
        Me.Button_riduci.Name = "Button_riduci"
        Me.Button_riduci.Size = New System.Drawing.Size(20, 20)
        Me.Button_riduci.TabIndex = 814
        Me.Button_riduci.UseVisualStyleBackColor = False
        '
        'ParametriSW
        '
        Me.ParametriSW.BackgroundImage = My.Resources.Resources.S_INGRANAGGI
        Me.ParametriSW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ParametriSW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ParametriSW.ForeColor = System.Drawing.Color.Gainsboro
        Me.ParametriSW.Location = New System.Drawing.Point(1193, 2)
        Me.ParametriSW.Name = "ParametriSW"
        Me.ParametriSW.Size = New System.Drawing.Size(23, 23)
        Me.ParametriSW.TabIndex = 813
        Me.ParametriSW.UseVisualStyleBackColor = True
        '
        'Label_progetto
        '
        Me.Label_progetto.AutoSize = True
        Me.Label_progetto.Font = New System.Drawing.Font("Century Gothic", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_progetto.ForeColor = System.Drawing.Color.Navy
        Me.Label_progetto.Location = New System.Drawing.Point(765, 6)
        Me.Label_progetto.Name = "Label_progetto"
        Me.Label_progetto.Size = New System.Drawing.Size(21, 13)
        Me.Label_progetto.TabIndex = 811
        Me.Label_progetto.Text = "File"
        '
        'Button_Esporta_file
        '
        Me.Button_Esporta_file.BackColor = System.Drawing.Color.LightGray
        Me.Button_Esporta_file.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_Esporta_file.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Esporta_file.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_Esporta_file.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Esporta_file.Location = New System.Drawing.Point(4, 1)
        Me.Button_Esporta_file.Name = "Button_Esporta_file"
        Me.Button_Esporta_file.Size = New System.Drawing.Size(72, 22)
        Me.Button_Esporta_file.TabIndex = 809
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
        Me.Button_Importa_file.Location = New System.Drawing.Point(76, 1)
        Me.Button_Importa_file.Name = "Button_Importa_file"
        Me.Button_Importa_file.Size = New System.Drawing.Size(72, 22)
        Me.Button_Importa_file.TabIndex = 810
        Me.Button_Importa_file.Text = "Importa File"
        Me.Button_Importa_file.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Importa_file.UseVisualStyleBackColor = False
        '
        'Barra_parameter
        '
        Me.Barra_parameter.BackColor = System.Drawing.Color.Silver
        Me.Barra_parameter.ForeColor = System.Drawing.Color.DarkRed
        Me.Barra_parameter.Location = New System.Drawing.Point(415, 8)
        Me.Barra_parameter.Name = "Barra_parameter"
        Me.Barra_parameter.RightToLeftLayout = True
        Me.Barra_parameter.Size = New System.Drawing.Size(342, 10)
        Me.Barra_parameter.TabIndex = 812
        Me.Barra_parameter.UseWaitCursor = True
        Me.Barra_parameter.Visible = False
        '
        'Stop_prog
        '
        Me.Stop_prog.BackColor = System.Drawing.Color.Red
        Me.Stop_prog.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Stop_prog.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stop_prog.ForeColor = System.Drawing.Color.White
        Me.Stop_prog.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Stop_prog.Location = New System.Drawing.Point(154, 0)
        Me.Stop_prog.Name = "Stop_prog"
        Me.Stop_prog.Size = New System.Drawing.Size(60, 25)
        Me.Stop_prog.TabIndex = 808
        Me.Stop_prog.Text = "Stop"
        Me.Stop_prog.UseVisualStyleBackColor = False
        '
        'Esci
        '
        Me.Esci.BackColor = System.Drawing.Color.Gainsboro
        Me.Esci.BackgroundImage = My.Resources.Resources.EsciN
        Me.Esci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Esci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Esci.ForeColor = System.Drawing.Color.Gainsboro
        Me.Esci.Location = New System.Drawing.Point(1222, 4)
        Me.Esci.Name = "Esci"
        Me.Esci.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Esci.Size = New System.Drawing.Size(19, 19)
        Me.Esci.TabIndex = 286
        Me.Esci.UseVisualStyleBackColor = False
        '
        'Panel_allarmi
        '
        Me.Panel_allarmi.BackColor = System.Drawing.Color.Silver
        Me.Panel_allarmi.Controls.Add(Me.Label4)
        Me.Panel_allarmi.Location = New System.Drawing.Point(1, 2)
        Me.Panel_allarmi.Name = "Panel_allarmi"
        Me.Panel_allarmi.Size = New System.Drawing.Size(107, 27)
        Me.Panel_allarmi.TabIndex = 749
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(12, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 15)
        Me.Label4.TabIndex = 555
        Me.Label4.Text = "Programmatore"
        '
        'GroupBox_Impianti
        '
        Me.GroupBox_Impianti.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox_Impianti.Controls.Add(Me.Label6)
        Me.GroupBox_Impianti.Controls.Add(Me.TextBox_ID_Impianto)
        Me.GroupBox_Impianti.Controls.Add(Me.Label7)
        Me.GroupBox_Impianti.Controls.Add(Me.Testo_Codice)
        Me.GroupBox_Impianti.Controls.Add(Me.Tasto_modifica)
        Me.GroupBox_Impianti.Controls.Add(Me.Testo_Installatore)
        Me.GroupBox_Impianti.Controls.Add(Me.Tasto_nuovo)
        Me.GroupBox_Impianti.Controls.Add(Me.Ricerca_impianti)
        Me.GroupBox_Impianti.Controls.Add(Me.Label8)
        Me.GroupBox_Impianti.Controls.Add(Me.Label9)
        Me.GroupBox_Impianti.Controls.Add(Me.Testo_Impianto)
        Me.GroupBox_Impianti.Controls.Add(Me.Testo_Localita)
        Me.GroupBox_Impianti.Controls.Add(Me.Tasto_salva)
        Me.GroupBox_Impianti.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Impianti.Location = New System.Drawing.Point(12, 68)
        Me.GroupBox_Impianti.Name = "GroupBox_Impianti"
        Me.GroupBox_Impianti.Size = New System.Drawing.Size(651, 167)
        Me.GroupBox_Impianti.TabIndex = 754
        Me.GroupBox_Impianti.TabStop = False
        Me.GroupBox_Impianti.Text = "Impianto"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(42, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 15)
        Me.Label6.TabIndex = 811
        Me.Label6.Text = "Codice"
        '
        'TextBox_ID_Impianto
        '
        Me.TextBox_ID_Impianto.BackColor = System.Drawing.Color.Yellow
        Me.TextBox_ID_Impianto.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_ID_Impianto.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TextBox_ID_Impianto.Location = New System.Drawing.Point(471, 69)
        Me.TextBox_ID_Impianto.Name = "TextBox_ID_Impianto"
        Me.TextBox_ID_Impianto.Size = New System.Drawing.Size(16, 27)
        Me.TextBox_ID_Impianto.TabIndex = 810
        Me.TextBox_ID_Impianto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_ID_Impianto.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(25, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 15)
        Me.Label7.TabIndex = 752
        Me.Label7.Text = "Installatore"
        '
        'Testo_Codice
        '
        Me.Testo_Codice.BackColor = System.Drawing.Color.Gold
        Me.Testo_Codice.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Testo_Codice.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Testo_Codice.Location = New System.Drawing.Point(98, 33)
        Me.Testo_Codice.Name = "Testo_Codice"
        Me.Testo_Codice.Size = New System.Drawing.Size(80, 26)
        Me.Testo_Codice.TabIndex = 755
        Me.Testo_Codice.Text = "1452"
        Me.Testo_Codice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tasto_modifica
        '
        Me.Tasto_modifica.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Tasto_modifica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Tasto_modifica.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto_modifica.ForeColor = System.Drawing.Color.Blue
        Me.Tasto_modifica.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tasto_modifica.Location = New System.Drawing.Point(529, 88)
        Me.Tasto_modifica.Name = "Tasto_modifica"
        Me.Tasto_modifica.Size = New System.Drawing.Size(82, 27)
        Me.Tasto_modifica.TabIndex = 808
        Me.Tasto_modifica.Text = "Modifica"
        Me.Tasto_modifica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tasto_modifica.UseVisualStyleBackColor = False
        '
        'Testo_Installatore
        '
        Me.Testo_Installatore.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Testo_Installatore.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Testo_Installatore.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Testo_Installatore.Location = New System.Drawing.Point(98, 123)
        Me.Testo_Installatore.MaxLength = 60
        Me.Testo_Installatore.Name = "Testo_Installatore"
        Me.Testo_Installatore.Size = New System.Drawing.Size(163, 22)
        Me.Testo_Installatore.TabIndex = 751
        Me.Testo_Installatore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tasto_nuovo
        '
        Me.Tasto_nuovo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Tasto_nuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Tasto_nuovo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto_nuovo.ForeColor = System.Drawing.Color.Green
        Me.Tasto_nuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tasto_nuovo.Location = New System.Drawing.Point(529, 53)
        Me.Tasto_nuovo.Name = "Tasto_nuovo"
        Me.Tasto_nuovo.Size = New System.Drawing.Size(82, 29)
        Me.Tasto_nuovo.TabIndex = 807
        Me.Tasto_nuovo.Text = "Nuovo"
        Me.Tasto_nuovo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tasto_nuovo.UseVisualStyleBackColor = False
        '
        'Ricerca_impianti
        '
        Me.Ricerca_impianti.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Ricerca_impianti.ArrowColor = System.Drawing.Color.Black
        Me.Ricerca_impianti.BindedControl = CType(resources.GetObject("Ricerca_impianti.BindedControl"), MTGCComboBox.ControlloAssociato)
        Me.Ricerca_impianti.BorderStyle = MTGCComboBox.TipiBordi.Fisso3D
        Me.Ricerca_impianti.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Ricerca_impianti.ColumnNum = 3
        Me.Ricerca_impianti.ColumnWidth = "100;100;0"
        Me.Ricerca_impianti.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Ricerca_impianti.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Ricerca_impianti.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Ricerca_impianti.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Ricerca_impianti.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Ricerca_impianti.DisplayMember = "Text"
        Me.Ricerca_impianti.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Ricerca_impianti.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Ricerca_impianti.DropDownForeColor = System.Drawing.Color.Black
        Me.Ricerca_impianti.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDown
        Me.Ricerca_impianti.DropDownWidth = 220
        Me.Ricerca_impianti.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ricerca_impianti.GridLineColor = System.Drawing.Color.LightGray
        Me.Ricerca_impianti.GridLineHorizontal = False
        Me.Ricerca_impianti.GridLineVertical = False
        Me.Ricerca_impianti.LoadingType = MTGCComboBox.CaricamentoCombo.ComboBoxItem
        Me.Ricerca_impianti.Location = New System.Drawing.Point(375, 66)
        Me.Ricerca_impianti.ManagingFastMouseMoving = True
        Me.Ricerca_impianti.ManagingFastMouseMovingInterval = 30
        Me.Ricerca_impianti.Name = "Ricerca_impianti"
        Me.Ricerca_impianti.SelectedItem = Nothing
        Me.Ricerca_impianti.SelectedValue = Nothing
        Me.Ricerca_impianti.Size = New System.Drawing.Size(18, 22)
        Me.Ricerca_impianti.TabIndex = 801
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(37, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 15)
        Me.Label8.TabIndex = 741
        Me.Label8.Text = "Impianto"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label9.Location = New System.Drawing.Point(39, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 15)
        Me.Label9.TabIndex = 743
        Me.Label9.Text = "Localita"
        '
        'Testo_Impianto
        '
        Me.Testo_Impianto.BackColor = System.Drawing.Color.LightGray
        Me.Testo_Impianto.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Testo_Impianto.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Testo_Impianto.Location = New System.Drawing.Point(98, 66)
        Me.Testo_Impianto.Name = "Testo_Impianto"
        Me.Testo_Impianto.Size = New System.Drawing.Size(271, 23)
        Me.Testo_Impianto.TabIndex = 739
        '
        'Testo_Localita
        '
        Me.Testo_Localita.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Testo_Localita.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Testo_Localita.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Testo_Localita.Location = New System.Drawing.Point(98, 95)
        Me.Testo_Localita.Name = "Testo_Localita"
        Me.Testo_Localita.Size = New System.Drawing.Size(185, 22)
        Me.Testo_Localita.TabIndex = 740
        '
        'Tasto_salva
        '
        Me.Tasto_salva.BackColor = System.Drawing.SystemColors.Control
        Me.Tasto_salva.BackgroundImage = My.Resources.Resources.Save
        Me.Tasto_salva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Tasto_salva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto_salva.Location = New System.Drawing.Point(334, 101)
        Me.Tasto_salva.Name = "Tasto_salva"
        Me.Tasto_salva.Size = New System.Drawing.Size(47, 44)
        Me.Tasto_salva.TabIndex = 800
        Me.Tasto_salva.UseVisualStyleBackColor = False
        '
        'Impianti_BindingSource
        '
        Me.Impianti_BindingSource.DataMember = "Impianti"
        Me.Impianti_BindingSource.DataSource = Me.DatiDataSet
        '
        'DatiDataSet
        '
        Me.DatiDataSet.DataSetName = "DatiDataSet"
        Me.DatiDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Servizio_BindingSource
        '
        Me.Servizio_BindingSource.DataMember = "Servizio"
        Me.Servizio_BindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ImpiantiTableAdapter
        '
        Me.ImpiantiTableAdapter.ClearBeforeFill = True
        '
        'ServizioTableAdapter
        '
        Me.ServizioTableAdapter.ClearBeforeFill = True
        '
        'Timer_messaggio
        '
        Me.Timer_messaggio.Interval = 2000
        '
        'TabControl_supporti
        '
        Me.TabControl_supporti.Controls.Add(Me.TabPage1)
        Me.TabControl_supporti.Controls.Add(Me.TabPage2)
        Me.TabControl_supporti.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl_supporti.Location = New System.Drawing.Point(16, 253)
        Me.TabControl_supporti.Name = "TabControl_supporti"
        Me.TabControl_supporti.SelectedIndex = 0
        Me.TabControl_supporti.Size = New System.Drawing.Size(1326, 376)
        Me.TabControl_supporti.TabIndex = 755
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.Button_nuovo)
        Me.TabPage1.Controls.Add(Me.GroupBox_Badge)
        Me.TabPage1.Controls.Add(Me.GroupBox_Service_badge)
        Me.TabPage1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1318, 348)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Badge"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.Panel_scrivitel)
        Me.TabPage2.Controls.Add(Me.GroupBox_Service_Tele)
        Me.TabPage2.Controls.Add(Me.GroupBox_Telecomandi)
        Me.TabPage2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1318, 348)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Telecomandi"
        '
        'Panel_scrivitel
        '
        Me.Panel_scrivitel.Controls.Add(Me.Label5)
        Me.Panel_scrivitel.Controls.Add(Me.Programma_Tel_Scrivi)
        Me.Panel_scrivitel.Controls.Add(Me.NumeroTEL_modifica)
        Me.Panel_scrivitel.Controls.Add(Me.Button_scrivi_tel_profili)
        Me.Panel_scrivitel.Location = New System.Drawing.Point(463, 63)
        Me.Panel_scrivitel.Name = "Panel_scrivitel"
        Me.Panel_scrivitel.Size = New System.Drawing.Size(161, 172)
        Me.Panel_scrivitel.TabIndex = 775
        Me.Panel_scrivitel.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label5.Location = New System.Drawing.Point(4, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 361
        Me.Label5.Text = "N.Profilo"
        '
        'GroupBox_Service_Tele
        '
        Me.GroupBox_Service_Tele.Controls.Add(Me.ButtonAzzeraTel)
        Me.GroupBox_Service_Tele.Controls.Add(Me.Label_pwt)
        Me.GroupBox_Service_Tele.Controls.Add(Me.TextBox_pwt)
        Me.GroupBox_Service_Tele.Controls.Add(Me.Panel_tc2)
        Me.GroupBox_Service_Tele.Controls.Add(Me.Panel_tc1)
        Me.GroupBox_Service_Tele.Controls.Add(Me.Button_cardser_app1t)
        Me.GroupBox_Service_Tele.Controls.Add(Me.Button_cardser_app5t)
        Me.GroupBox_Service_Tele.Controls.Add(Me.Button_cardser_app2t)
        Me.GroupBox_Service_Tele.Controls.Add(Me.Button_cardser_app3t)
        Me.GroupBox_Service_Tele.Controls.Add(Me.Button_cardser_app4t)
        Me.GroupBox_Service_Tele.Controls.Add(Me.Button_cardser_app6t)
        Me.GroupBox_Service_Tele.Location = New System.Drawing.Point(833, 17)
        Me.GroupBox_Service_Tele.Name = "GroupBox_Service_Tele"
        Me.GroupBox_Service_Tele.Size = New System.Drawing.Size(456, 308)
        Me.GroupBox_Service_Tele.TabIndex = 775
        Me.GroupBox_Service_Tele.TabStop = False
        Me.GroupBox_Service_Tele.Text = "Card Service"
        '
        'ButtonAzzeraTel
        '
        Me.ButtonAzzeraTel.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAzzeraTel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonAzzeraTel.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAzzeraTel.Image = My.Resources.Resources.KeyAccedi
        Me.ButtonAzzeraTel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonAzzeraTel.Location = New System.Drawing.Point(375, 141)
        Me.ButtonAzzeraTel.Name = "ButtonAzzeraTel"
        Me.ButtonAzzeraTel.Size = New System.Drawing.Size(44, 26)
        Me.ButtonAzzeraTel.TabIndex = 812
        Me.ButtonAzzeraTel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAzzeraTel.UseVisualStyleBackColor = False
        '
        'Label_pwt
        '
        Me.Label_pwt.AutoSize = True
        Me.Label_pwt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label_pwt.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_pwt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_pwt.Location = New System.Drawing.Point(187, 147)
        Me.Label_pwt.Name = "Label_pwt"
        Me.Label_pwt.Size = New System.Drawing.Size(148, 16)
        Me.Label_pwt.TabIndex = 817
        Me.Label_pwt.Text = "         Administrator Pass      "
        Me.Label_pwt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_pwt
        '
        Me.TextBox_pwt.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TextBox_pwt.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_pwt.Location = New System.Drawing.Point(92, 144)
        Me.TextBox_pwt.Name = "TextBox_pwt"
        Me.TextBox_pwt.Size = New System.Drawing.Size(84, 22)
        Me.TextBox_pwt.TabIndex = 813
        Me.TextBox_pwt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_pwt.UseSystemPasswordChar = True
        '
        'Panel_tc2
        '
        Me.Panel_tc2.Controls.Add(Me.Label10)
        Me.Panel_tc2.Controls.Add(Me.App_4t)
        Me.Panel_tc2.Controls.Add(Me.Label11)
        Me.Panel_tc2.Controls.Add(Me.Button_el_card11)
        Me.Panel_tc2.Controls.Add(Me.App_code4t)
        Me.Panel_tc2.Controls.Add(Me.Label29)
        Me.Panel_tc2.Controls.Add(Me.App_5t)
        Me.Panel_tc2.Controls.Add(Me.Button_el_card9)
        Me.Panel_tc2.Controls.Add(Me.Button_el_card10)
        Me.Panel_tc2.Controls.Add(Me.App_code6t)
        Me.Panel_tc2.Controls.Add(Me.App_6t)
        Me.Panel_tc2.Controls.Add(Me.Label34)
        Me.Panel_tc2.Controls.Add(Me.App_code5t)
        Me.Panel_tc2.Location = New System.Drawing.Point(14, 173)
        Me.Panel_tc2.Name = "Panel_tc2"
        Me.Panel_tc2.Size = New System.Drawing.Size(355, 113)
        Me.Panel_tc2.TabIndex = 772
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(3, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 15)
        Me.Label10.TabIndex = 771
        Me.Label10.Text = "TASTO 2"
        '
        'App_4t
        '
        Me.App_4t.BackColor = System.Drawing.Color.AliceBlue
        Me.App_4t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_4t.Location = New System.Drawing.Point(168, 20)
        Me.App_4t.Name = "App_4t"
        Me.App_4t.ReadOnly = True
        Me.App_4t.Size = New System.Drawing.Size(156, 21)
        Me.App_4t.TabIndex = 373
        Me.App_4t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Teal
        Me.Label11.Location = New System.Drawing.Point(31, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 15)
        Me.Label11.TabIndex = 374
        Me.Label11.Text = "Ap - 1"
        '
        'Button_el_card11
        '
        Me.Button_el_card11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card11.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card11.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card11.Location = New System.Drawing.Point(330, 72)
        Me.Button_el_card11.Name = "Button_el_card11"
        Me.Button_el_card11.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card11.TabIndex = 770
        Me.Button_el_card11.UseVisualStyleBackColor = False
        '
        'App_code4t
        '
        Me.App_code4t.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_code4t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code4t.Location = New System.Drawing.Point(78, 21)
        Me.App_code4t.Name = "App_code4t"
        Me.App_code4t.ReadOnly = True
        Me.App_code4t.Size = New System.Drawing.Size(85, 21)
        Me.App_code4t.TabIndex = 760
        Me.App_code4t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Teal
        Me.Label29.Location = New System.Drawing.Point(30, 73)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(39, 15)
        Me.Label29.TabIndex = 392
        Me.Label29.Text = "Ap - 3"
        '
        'App_5t
        '
        Me.App_5t.BackColor = System.Drawing.Color.AliceBlue
        Me.App_5t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_5t.Location = New System.Drawing.Point(168, 47)
        Me.App_5t.Name = "App_5t"
        Me.App_5t.ReadOnly = True
        Me.App_5t.Size = New System.Drawing.Size(156, 21)
        Me.App_5t.TabIndex = 389
        Me.App_5t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_el_card9
        '
        Me.Button_el_card9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card9.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card9.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card9.Location = New System.Drawing.Point(330, 15)
        Me.Button_el_card9.Name = "Button_el_card9"
        Me.Button_el_card9.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card9.TabIndex = 768
        Me.Button_el_card9.UseVisualStyleBackColor = False
        '
        'Button_el_card10
        '
        Me.Button_el_card10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_el_card10.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_card10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_el_card10.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_el_card10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_el_card10.Location = New System.Drawing.Point(330, 45)
        Me.Button_el_card10.Name = "Button_el_card10"
        Me.Button_el_card10.Size = New System.Drawing.Size(25, 25)
        Me.Button_el_card10.TabIndex = 769
        Me.Button_el_card10.UseVisualStyleBackColor = False
        '
        'App_code6t
        '
        Me.App_code6t.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_code6t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code6t.Location = New System.Drawing.Point(78, 72)
        Me.App_code6t.Name = "App_code6t"
        Me.App_code6t.ReadOnly = True
        Me.App_code6t.Size = New System.Drawing.Size(85, 21)
        Me.App_code6t.TabIndex = 758
        Me.App_code6t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_6t
        '
        Me.App_6t.BackColor = System.Drawing.Color.AliceBlue
        Me.App_6t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_6t.Location = New System.Drawing.Point(168, 73)
        Me.App_6t.Name = "App_6t"
        Me.App_6t.ReadOnly = True
        Me.App_6t.Size = New System.Drawing.Size(156, 21)
        Me.App_6t.TabIndex = 391
        Me.App_6t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Teal
        Me.Label34.Location = New System.Drawing.Point(30, 47)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(39, 15)
        Me.Label34.TabIndex = 390
        Me.Label34.Text = "Ap - 2"
        '
        'App_code5t
        '
        Me.App_code5t.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_code5t.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_code5t.Location = New System.Drawing.Point(78, 48)
        Me.App_code5t.Name = "App_code5t"
        Me.App_code5t.ReadOnly = True
        Me.App_code5t.Size = New System.Drawing.Size(85, 21)
        Me.App_code5t.TabIndex = 759
        Me.App_code5t.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel_tc1
        '
        Me.Panel_tc1.Controls.Add(Me.Label1)
        Me.Panel_tc1.Controls.Add(Me.App_1t)
        Me.Panel_tc1.Controls.Add(Me.Label45)
        Me.Panel_tc1.Controls.Add(Me.Button_el_card8)
        Me.Panel_tc1.Controls.Add(Me.App_code1t)
        Me.Panel_tc1.Controls.Add(Me.Label67)
        Me.Panel_tc1.Controls.Add(Me.App_2t)
        Me.Panel_tc1.Controls.Add(Me.Button_el_card6)
        Me.Panel_tc1.Controls.Add(Me.Button_el_card7)
        Me.Panel_tc1.Controls.Add(Me.App_code3t)
        Me.Panel_tc1.Controls.Add(Me.App_3t)
        Me.Panel_tc1.Controls.Add(Me.Label68)
        Me.Panel_tc1.Controls.Add(Me.App_code2t)
        Me.Panel_tc1.Location = New System.Drawing.Point(12, 29)
        Me.Panel_tc1.Name = "Panel_tc1"
        Me.Panel_tc1.Size = New System.Drawing.Size(357, 109)
        Me.Panel_tc1.TabIndex = 771
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(4, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 771
        Me.Label1.Text = "TASTO 1"
        '
        'Button_cardser_app5t
        '
        Me.Button_cardser_app5t.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app5t.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app5t.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app5t.Location = New System.Drawing.Point(375, 212)
        Me.Button_cardser_app5t.Name = "Button_cardser_app5t"
        Me.Button_cardser_app5t.Size = New System.Drawing.Size(45, 28)
        Me.Button_cardser_app5t.TabIndex = 397
        Me.Button_cardser_app5t.UseVisualStyleBackColor = True
        '
        'Button_cardser_app4t
        '
        Me.Button_cardser_app4t.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app4t.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app4t.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app4t.Location = New System.Drawing.Point(375, 183)
        Me.Button_cardser_app4t.Name = "Button_cardser_app4t"
        Me.Button_cardser_app4t.Size = New System.Drawing.Size(45, 29)
        Me.Button_cardser_app4t.TabIndex = 754
        Me.Button_cardser_app4t.UseVisualStyleBackColor = True
        '
        'Button_cardser_app6t
        '
        Me.Button_cardser_app6t.BackgroundImage = My.Resources.Resources.Cardservice
        Me.Button_cardser_app6t.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_cardser_app6t.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_cardser_app6t.Location = New System.Drawing.Point(375, 240)
        Me.Button_cardser_app6t.Name = "Button_cardser_app6t"
        Me.Button_cardser_app6t.Size = New System.Drawing.Size(45, 28)
        Me.Button_cardser_app6t.TabIndex = 398
        Me.Button_cardser_app6t.UseVisualStyleBackColor = True
        '
        'GroupBox_Telecomandi
        '
        Me.GroupBox_Telecomandi.Controls.Add(Me.Label_Tasto)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Label47)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Panel_t2)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Panel_t1)
        Me.GroupBox_Telecomandi.Controls.Add(Me.NumeroTEL)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Battute)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Label37)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Tele_serial)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Label36)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Label41)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Programma_Tel_Leggi)
        Me.GroupBox_Telecomandi.Controls.Add(Me.Button_mod_tel)
        Me.GroupBox_Telecomandi.Location = New System.Drawing.Point(19, 17)
        Me.GroupBox_Telecomandi.Name = "GroupBox_Telecomandi"
        Me.GroupBox_Telecomandi.Size = New System.Drawing.Size(624, 308)
        Me.GroupBox_Telecomandi.TabIndex = 774
        Me.GroupBox_Telecomandi.TabStop = False
        Me.GroupBox_Telecomandi.Text = "Telecomandi"
        '
        'Label_Tasto
        '
        Me.Label_Tasto.AutoSize = True
        Me.Label_Tasto.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tasto.ForeColor = System.Drawing.Color.Navy
        Me.Label_Tasto.Location = New System.Drawing.Point(553, 148)
        Me.Label_Tasto.Name = "Label_Tasto"
        Me.Label_Tasto.Size = New System.Drawing.Size(13, 16)
        Me.Label_Tasto.TabIndex = 780
        Me.Label_Tasto.Text = "-"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label47.Location = New System.Drawing.Point(502, 151)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(30, 13)
        Me.Label47.TabIndex = 779
        Me.Label47.Text = "Tasto"
        '
        'Panel_t2
        '
        Me.Panel_t2.Controls.Add(Me.Label_t2)
        Me.Panel_t2.Controls.Add(Me.Button_Azzera_cardtel_nel4)
        Me.Panel_t2.Controls.Add(Me.Button_Azzera_cardtel_nel6)
        Me.Panel_t2.Controls.Add(Me.Button_Azzera_cardtel_nel5)
        Me.Panel_t2.Controls.Add(Me.App_4t_leggi_testo)
        Me.Panel_t2.Controls.Add(Me.App_6t_leggi)
        Me.Panel_t2.Controls.Add(Me.Label35)
        Me.Panel_t2.Controls.Add(Me.App_5t_leggi)
        Me.Panel_t2.Controls.Add(Me.App_6t_leggi_testo)
        Me.Panel_t2.Controls.Add(Me.Label38)
        Me.Panel_t2.Controls.Add(Me.Label42)
        Me.Panel_t2.Controls.Add(Me.App_5t_leggi_testo)
        Me.Panel_t2.Controls.Add(Me.App_4t_leggi)
        Me.Panel_t2.Location = New System.Drawing.Point(7, 156)
        Me.Panel_t2.Name = "Panel_t2"
        Me.Panel_t2.Size = New System.Drawing.Size(411, 120)
        Me.Panel_t2.TabIndex = 778
        '
        'Label_t2
        '
        Me.Label_t2.AutoSize = True
        Me.Label_t2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_t2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_t2.Location = New System.Drawing.Point(4, 7)
        Me.Label_t2.Name = "Label_t2"
        Me.Label_t2.Size = New System.Drawing.Size(49, 15)
        Me.Label_t2.TabIndex = 772
        Me.Label_t2.Text = "TASTO 2"
        '
        'Button_Azzera_cardtel_nel4
        '
        Me.Button_Azzera_cardtel_nel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_cardtel_nel4.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_cardtel_nel4.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_cardtel_nel4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_cardtel_nel4.Location = New System.Drawing.Point(340, 20)
        Me.Button_Azzera_cardtel_nel4.Name = "Button_Azzera_cardtel_nel4"
        Me.Button_Azzera_cardtel_nel4.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_cardtel_nel4.TabIndex = 765
        Me.Button_Azzera_cardtel_nel4.Text = "Azzera"
        Me.Button_Azzera_cardtel_nel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_cardtel_nel4.UseVisualStyleBackColor = True
        '
        'Button_Azzera_cardtel_nel6
        '
        Me.Button_Azzera_cardtel_nel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_cardtel_nel6.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_cardtel_nel6.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_cardtel_nel6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_cardtel_nel6.Location = New System.Drawing.Point(340, 77)
        Me.Button_Azzera_cardtel_nel6.Name = "Button_Azzera_cardtel_nel6"
        Me.Button_Azzera_cardtel_nel6.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_cardtel_nel6.TabIndex = 767
        Me.Button_Azzera_cardtel_nel6.Text = "Azzera"
        Me.Button_Azzera_cardtel_nel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_cardtel_nel6.UseVisualStyleBackColor = True
        '
        'Button_Azzera_cardtel_nel5
        '
        Me.Button_Azzera_cardtel_nel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Azzera_cardtel_nel5.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Azzera_cardtel_nel5.Image = My.Resources.Resources.Delete
        Me.Button_Azzera_cardtel_nel5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Azzera_cardtel_nel5.Location = New System.Drawing.Point(340, 50)
        Me.Button_Azzera_cardtel_nel5.Name = "Button_Azzera_cardtel_nel5"
        Me.Button_Azzera_cardtel_nel5.Size = New System.Drawing.Size(61, 26)
        Me.Button_Azzera_cardtel_nel5.TabIndex = 766
        Me.Button_Azzera_cardtel_nel5.Text = "Azzera"
        Me.Button_Azzera_cardtel_nel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Azzera_cardtel_nel5.UseVisualStyleBackColor = True
        '
        'App_4t_leggi_testo
        '
        Me.App_4t_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_4t_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_4t_leggi_testo.Location = New System.Drawing.Point(178, 26)
        Me.App_4t_leggi_testo.Name = "App_4t_leggi_testo"
        Me.App_4t_leggi_testo.ReadOnly = True
        Me.App_4t_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_4t_leggi_testo.TabIndex = 755
        Me.App_4t_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_6t_leggi
        '
        Me.App_6t_leggi.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_6t_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_6t_leggi.Location = New System.Drawing.Point(108, 81)
        Me.App_6t_leggi.Name = "App_6t_leggi"
        Me.App_6t_leggi.ReadOnly = True
        Me.App_6t_leggi.Size = New System.Drawing.Size(64, 21)
        Me.App_6t_leggi.TabIndex = 403
        Me.App_6t_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Teal
        Me.Label35.Location = New System.Drawing.Point(58, 81)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 15)
        Me.Label35.TabIndex = 404
        Me.Label35.Text = "Ap - 3"
        '
        'App_5t_leggi
        '
        Me.App_5t_leggi.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_5t_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_5t_leggi.Location = New System.Drawing.Point(108, 54)
        Me.App_5t_leggi.Name = "App_5t_leggi"
        Me.App_5t_leggi.ReadOnly = True
        Me.App_5t_leggi.Size = New System.Drawing.Size(64, 21)
        Me.App_5t_leggi.TabIndex = 405
        Me.App_5t_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_6t_leggi_testo
        '
        Me.App_6t_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_6t_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_6t_leggi_testo.Location = New System.Drawing.Point(178, 81)
        Me.App_6t_leggi_testo.Name = "App_6t_leggi_testo"
        Me.App_6t_leggi_testo.ReadOnly = True
        Me.App_6t_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_6t_leggi_testo.TabIndex = 757
        Me.App_6t_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Teal
        Me.Label38.Location = New System.Drawing.Point(58, 57)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(39, 15)
        Me.Label38.TabIndex = 406
        Me.Label38.Text = "Ap - 2"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Teal
        Me.Label42.Location = New System.Drawing.Point(58, 30)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(39, 15)
        Me.Label42.TabIndex = 423
        Me.Label42.Text = "Ap - 1"
        '
        'App_5t_leggi_testo
        '
        Me.App_5t_leggi_testo.BackColor = System.Drawing.Color.AliceBlue
        Me.App_5t_leggi_testo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_5t_leggi_testo.Location = New System.Drawing.Point(178, 53)
        Me.App_5t_leggi_testo.Name = "App_5t_leggi_testo"
        Me.App_5t_leggi_testo.ReadOnly = True
        Me.App_5t_leggi_testo.Size = New System.Drawing.Size(156, 21)
        Me.App_5t_leggi_testo.TabIndex = 756
        Me.App_5t_leggi_testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'App_4t_leggi
        '
        Me.App_4t_leggi.BackColor = System.Drawing.Color.LightSkyBlue
        Me.App_4t_leggi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.App_4t_leggi.Location = New System.Drawing.Point(108, 27)
        Me.App_4t_leggi.Name = "App_4t_leggi"
        Me.App_4t_leggi.ReadOnly = True
        Me.App_4t_leggi.Size = New System.Drawing.Size(64, 21)
        Me.App_4t_leggi.TabIndex = 422
        Me.App_4t_leggi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel_t1
        '
        Me.Panel_t1.Controls.Add(Me.Label_t1)
        Me.Panel_t1.Controls.Add(Me.Button_Azzera_cardtel_nel1)
        Me.Panel_t1.Controls.Add(Me.Button_Azzera_cardtel_nel3)
        Me.Panel_t1.Controls.Add(Me.Button_Azzera_cardtel_nel2)
        Me.Panel_t1.Controls.Add(Me.App_1t_leggi_testo)
        Me.Panel_t1.Controls.Add(Me.App_3t_leggi)
        Me.Panel_t1.Controls.Add(Me.Label65)
        Me.Panel_t1.Controls.Add(Me.App_2t_leggi)
        Me.Panel_t1.Controls.Add(Me.App_3t_leggi_testo)
        Me.Panel_t1.Controls.Add(Me.Label66)
        Me.Panel_t1.Controls.Add(Me.Label80)
        Me.Panel_t1.Controls.Add(Me.App_2t_leggi_testo)
        Me.Panel_t1.Controls.Add(Me.App_1t_leggi)
        Me.Panel_t1.Location = New System.Drawing.Point(7, 35)
        Me.Panel_t1.Name = "Panel_t1"
        Me.Panel_t1.Size = New System.Drawing.Size(412, 115)
        Me.Panel_t1.TabIndex = 777
        '
        'Label_t1
        '
        Me.Label_t1.AutoSize = True
        Me.Label_t1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_t1.ForeColor = System.Drawing.Color.Red
        Me.Label_t1.Location = New System.Drawing.Point(3, 9)
        Me.Label_t1.Name = "Label_t1"
        Me.Label_t1.Size = New System.Drawing.Size(49, 15)
        Me.Label_t1.TabIndex = 772
        Me.Label_t1.Text = "TASTO 1"
        '
        'NumeroTEL
        '
        Me.NumeroTEL.AutoSize = True
        Me.NumeroTEL.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroTEL.ForeColor = System.Drawing.Color.DarkGreen
        Me.NumeroTEL.Location = New System.Drawing.Point(553, 88)
        Me.NumeroTEL.Name = "NumeroTEL"
        Me.NumeroTEL.Size = New System.Drawing.Size(33, 16)
        Me.NumeroTEL.TabIndex = 773
        Me.NumeroTEL.Text = "-----"
        '
        'Battute
        '
        Me.Battute.AutoSize = True
        Me.Battute.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Battute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Battute.Location = New System.Drawing.Point(552, 105)
        Me.Battute.Name = "Battute"
        Me.Battute.Size = New System.Drawing.Size(33, 16)
        Me.Battute.TabIndex = 772
        Me.Battute.Text = "-----"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label37.Location = New System.Drawing.Point(492, 88)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 13)
        Me.Label37.TabIndex = 769
        Me.Label37.Text = "N.Profilo"
        '
        'Tele_serial
        '
        Me.Tele_serial.AutoSize = True
        Me.Tele_serial.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tele_serial.ForeColor = System.Drawing.Color.Red
        Me.Tele_serial.Location = New System.Drawing.Point(552, 126)
        Me.Tele_serial.Name = "Tele_serial"
        Me.Tele_serial.Size = New System.Drawing.Size(33, 16)
        Me.Tele_serial.TabIndex = 771
        Me.Tele_serial.Text = "-----"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(486, 107)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 13)
        Me.Label36.TabIndex = 770
        Me.Label36.Text = "N.Battute"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Red
        Me.Label41.Location = New System.Drawing.Point(496, 129)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 13)
        Me.Label41.TabIndex = 768
        Me.Label41.Text = "Seriale "
        '
        'Button_mod_tel
        '
        Me.Button_mod_tel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button_mod_tel.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_mod_tel.ForeColor = System.Drawing.Color.Navy
        Me.Button_mod_tel.Image = My.Resources.Resources.S_INGRANAGGI
        Me.Button_mod_tel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_mod_tel.Location = New System.Drawing.Point(494, 191)
        Me.Button_mod_tel.Name = "Button_mod_tel"
        Me.Button_mod_tel.Size = New System.Drawing.Size(85, 27)
        Me.Button_mod_tel.TabIndex = 776
        Me.Button_mod_tel.Text = "Modifica"
        Me.Button_mod_tel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_mod_tel.UseVisualStyleBackColor = False
        '
        'Picture_Badge
        '
        Me.Picture_Badge.Image = My.Resources.Resources.BadgeOFF
        Me.Picture_Badge.Location = New System.Drawing.Point(1101, 77)
        Me.Picture_Badge.Name = "Picture_Badge"
        Me.Picture_Badge.Size = New System.Drawing.Size(162, 108)
        Me.Picture_Badge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture_Badge.TabIndex = 629
        Me.Picture_Badge.TabStop = False
        '
        'Picture_Tele
        '
        Me.Picture_Tele.Image = My.Resources.Resources.TELECOFF
        Me.Picture_Tele.Location = New System.Drawing.Point(1101, 77)
        Me.Picture_Tele.Name = "Picture_Tele"
        Me.Picture_Tele.Size = New System.Drawing.Size(162, 108)
        Me.Picture_Tele.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture_Tele.TabIndex = 776
        Me.Picture_Tele.TabStop = False
        '
        'Panel_Progetto
        '
        Me.Panel_Progetto.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel_Progetto.Controls.Add(Me.Label2)
        Me.Panel_Progetto.Controls.Add(Me.Button_File)
        Me.Panel_Progetto.Controls.Add(Me.Label386)
        Me.Panel_Progetto.Controls.Add(Me.Label388)
        Me.Panel_Progetto.Controls.Add(Me.Data_proget)
        Me.Panel_Progetto.Location = New System.Drawing.Point(772, 79)
        Me.Panel_Progetto.Name = "Panel_Progetto"
        Me.Panel_Progetto.Size = New System.Drawing.Size(266, 89)
        Me.Panel_Progetto.TabIndex = 816
        Me.Panel_Progetto.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label2.Location = New System.Drawing.Point(86, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 15)
        Me.Label2.TabIndex = 801
        Me.Label2.Text = "Back-Up Applicativi Impianti"
        '
        'Button_File
        '
        Me.Button_File.BackColor = System.Drawing.Color.LightGray
        Me.Button_File.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_File.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_File.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_File.Image = My.Resources.Resources.Filerx
        Me.Button_File.Location = New System.Drawing.Point(228, 15)
        Me.Button_File.Name = "Button_File"
        Me.Button_File.Size = New System.Drawing.Size(28, 25)
        Me.Button_File.TabIndex = 800
        Me.Button_File.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_File.UseVisualStyleBackColor = False
        '
        'Label386
        '
        Me.Label386.AutoSize = True
        Me.Label386.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label386.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label386.Location = New System.Drawing.Point(12, 57)
        Me.Label386.Name = "Label386"
        Me.Label386.Size = New System.Drawing.Size(68, 15)
        Me.Label386.TabIndex = 799
        Me.Label386.Text = "Applicativo"
        '
        'Label388
        '
        Me.Label388.AutoSize = True
        Me.Label388.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label388.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label388.Location = New System.Drawing.Point(48, 20)
        Me.Label388.Name = "Label388"
        Me.Label388.Size = New System.Drawing.Size(32, 15)
        Me.Label388.TabIndex = 797
        Me.Label388.Text = "Data"
        '
        'Data_proget
        '
        Me.Data_proget.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Data_proget.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Data_proget.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data_proget.ForeColor = System.Drawing.Color.MediumBlue
        Me.Data_proget.Location = New System.Drawing.Point(88, 20)
        Me.Data_proget.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.Data_proget.Mask = "00/00/0000"
        Me.Data_proget.Name = "Data_proget"
        Me.Data_proget.ReadOnly = True
        Me.Data_proget.Size = New System.Drawing.Size(120, 15)
        Me.Data_proget.TabIndex = 794
        Me.Data_proget.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Data_proget.ValidatingType = GetType(Date)
        '
        'Open_File
        '
        Me.Open_File.FileName = "Open_File"
        '
        'Button_nuovo
        '
        Me.Button_nuovo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button_nuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_nuovo.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_nuovo.ForeColor = System.Drawing.Color.Green
        Me.Button_nuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_nuovo.Location = New System.Drawing.Point(683, 119)
        Me.Button_nuovo.Name = "Button_nuovo"
        Me.Button_nuovo.Size = New System.Drawing.Size(82, 29)
        Me.Button_nuovo.TabIndex = 808
        Me.Button_nuovo.Text = "Nuovo"
        Me.Button_nuovo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_nuovo.UseVisualStyleBackColor = False
        '
        'Form_Programmatore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1360, 736)
        Me.Controls.Add(Me.Panel_Progetto)
        Me.Controls.Add(Me.TabControl_supporti)
        Me.Controls.Add(Me.GroupBox_Impianti)
        Me.Controls.Add(Me.Panel_allarmi)
        Me.Controls.Add(Me.Panel_cambio_pagina)
        Me.Controls.Add(Me.Picture_Badge)
        Me.Controls.Add(Me.Picture_Tele)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form_Programmatore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox_Service_badge.ResumeLayout(False)
        Me.GroupBox_Service_badge.PerformLayout()
        Me.GroupBox_Badge.ResumeLayout(False)
        Me.GroupBox_Badge.PerformLayout()
        Me.Panel_scrivi.ResumeLayout(False)
        Me.Panel_scrivi.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Immagine_nodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Immag_messaggio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_cambio_pagina.ResumeLayout(False)
        Me.Panel_cambio_pagina.PerformLayout()
        Me.Panel_allarmi.ResumeLayout(False)
        Me.Panel_allarmi.PerformLayout()
        Me.GroupBox_Impianti.ResumeLayout(False)
        Me.GroupBox_Impianti.PerformLayout()
        CType(Me.Impianti_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DatiDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Servizio_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl_supporti.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel_scrivitel.ResumeLayout(False)
        Me.Panel_scrivitel.PerformLayout()
        Me.GroupBox_Service_Tele.ResumeLayout(False)
        Me.GroupBox_Service_Tele.PerformLayout()
        Me.Panel_tc2.ResumeLayout(False)
        Me.Panel_tc2.PerformLayout()
        Me.Panel_tc1.ResumeLayout(False)
        Me.Panel_tc1.PerformLayout()
        Me.GroupBox_Telecomandi.ResumeLayout(False)
        Me.GroupBox_Telecomandi.PerformLayout()
        Me.Panel_t2.ResumeLayout(False)
        Me.Panel_t2.PerformLayout()
        Me.Panel_t1.ResumeLayout(False)
        Me.Panel_t1.PerformLayout()
        CType(Me.Picture_Badge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Tele, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Progetto.ResumeLayout(False)
        Me.Panel_Progetto.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
