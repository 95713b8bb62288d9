Partial Class Form_Scenari
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Scenari))
        Me.Timer_messaggio = New System.Windows.Forms.Timer(Me.components)
        Me.Esci = New System.Windows.Forms.Button()
        Me.Set7 = New System.Windows.Forms.CheckBox()
        Me.Set6 = New System.Windows.Forms.CheckBox()
        Me.Set5 = New System.Windows.Forms.CheckBox()
        Me.Set4 = New System.Windows.Forms.CheckBox()
        Me.Set3 = New System.Windows.Forms.CheckBox()
        Me.Set2 = New System.Windows.Forms.CheckBox()
        Me.Set1 = New System.Windows.Forms.CheckBox()
        Me.Button_invia_data = New System.Windows.Forms.Button()
        Me.Orario = New System.Windows.Forms.MaskedTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.seriale_setup = New System.Windows.Forms.ComboBox()
        Me.Button_com = New System.Windows.Forms.Button()
        Me.Immagine_nodo = New System.Windows.Forms.PictureBox()
        Me.Label_ID_nodo = New System.Windows.Forms.Label()
        Me.Immag_messaggio = New System.Windows.Forms.PictureBox()
        Me.Messaggio = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_online = New System.Windows.Forms.Label()
        Me.Button_test_master = New System.Windows.Forms.Button()
        Me.Button_test_nodo = New System.Windows.Forms.Button()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button_riduci = New System.Windows.Forms.Button()
        Me.ParametriSW = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox_Inserisci_Azioni = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_delete_time = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonSalva_scenario = New System.Windows.Forms.Button()
        Me.Etichetta_Scenario = New System.Windows.Forms.TextBox()
        Me.ComboBox_tipo_scenario = New System.Windows.Forms.ComboBox()
        Me.Imag_tipo_scen = New System.Windows.Forms.PictureBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Etichetta_Numero_scenario = New System.Windows.Forms.Label()
        Me.Chiudi_scenari = New System.Windows.Forms.Button()
        Me.Modifica_Elim_Azione = New System.Windows.Forms.Button()
        Me.Text_dato_L_10 = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_9 = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_8 = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_7 = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_6 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_10 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_9 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_8 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_7 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_6 = New System.Windows.Forms.TextBox()
        Me.Text_perif_10 = New System.Windows.Forms.TextBox()
        Me.Text_perif_9 = New System.Windows.Forms.TextBox()
        Me.Text_perif_8 = New System.Windows.Forms.TextBox()
        Me.Text_perif_7 = New System.Windows.Forms.TextBox()
        Me.Text_perif_6 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_10 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_9 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_8 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_7 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_6 = New System.Windows.Forms.TextBox()
        Me.Button_AZ10 = New System.Windows.Forms.Button()
        Me.Button_AZ9 = New System.Windows.Forms.Button()
        Me.Button_AZ8 = New System.Windows.Forms.Button()
        Me.Button_AZ7 = New System.Windows.Forms.Button()
        Me.Button_AZ6 = New System.Windows.Forms.Button()
        Me.Sal_Elim_Azione = New System.Windows.Forms.Button()
        Me.Text_dato_H_5 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_4 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_3 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_2 = New System.Windows.Forms.TextBox()
        Me.Text_dato_H_1 = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_5 = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_4 = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_3 = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_2 = New System.Windows.Forms.TextBox()
        Me.Text_dato_L_1 = New System.Windows.Forms.TextBox()
        Me.Text_perif_5 = New System.Windows.Forms.TextBox()
        Me.Text_perif_4 = New System.Windows.Forms.TextBox()
        Me.Text_perif_3 = New System.Windows.Forms.TextBox()
        Me.Text_perif_2 = New System.Windows.Forms.TextBox()
        Me.Text_perif_1 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_5 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_4 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_3 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_2 = New System.Windows.Forms.TextBox()
        Me.Text_nodo_1 = New System.Windows.Forms.TextBox()
        Me.Button_AZ5 = New System.Windows.Forms.Button()
        Me.Button_AZ4 = New System.Windows.Forms.Button()
        Me.Button_AZ3 = New System.Windows.Forms.Button()
        Me.Button_AZ2 = New System.Windows.Forms.Button()
        Me.Button_AZ1 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Periferica_Edit1 = New MTGCComboBox()
        Me.Nodo_edit1 = New MTGCComboBox()
        Me.Dato_H_Edit1 = New MTGCComboBox()
        Me.Dato_L_Edit1 = New MTGCComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.DatiDataSet = New WelneRen.DatiDataSet()
        Me.Elenco_ScenariTableAdapter = New WelneRen.DatiDataSetTableAdapters.Elenco_ScenariTableAdapter()
        Me.Elenco_Scenari_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Periferiche_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PerifericheTableAdapter = New WelneRen.DatiDataSetTableAdapters.PerifericheTableAdapter()
        Me.Nodo_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.NodoTableAdapter = New WelneRen.DatiDataSetTableAdapters.NodoTableAdapter()
        Me.Scenari_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ScenariTableAdapter = New WelneRen.DatiDataSetTableAdapters.ScenariTableAdapter()
        Me.Panel_allarmi = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Scegli_sedi = New MTGCComboBox()
        Me.Sedi_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SediTableAdapter = New WelneRen.DatiDataSetTableAdapters.SediTableAdapter()
        Me.TextBox_sede = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        CType(Me.Immagine_nodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Immag_messaggio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Inserisci_Azioni.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Imag_tipo_scen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.DatiDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Elenco_Scenari_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Periferiche_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nodo_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scenari_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_allarmi.SuspendLayout()
        CType(Me.Sedi_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer_messaggio
        '
        Me.Timer_messaggio.Interval = 3000
        '
        'Esci
        '
        Me.Esci.BackColor = System.Drawing.Color.Gainsboro
        Me.Esci.BackgroundImage = My.Resources.Resources.EsciN
        Me.Esci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Esci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Esci.ForeColor = System.Drawing.Color.Gainsboro
        Me.Esci.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Esci.Location = New System.Drawing.Point(1336, 5)
        Me.Esci.Name = "Esci"
        Me.Esci.Size = New System.Drawing.Size(19, 19)
        Me.Esci.TabIndex = 548
        Me.Esci.UseVisualStyleBackColor = False
        '
        'Set7
        '
        Me.Set7.AutoSize = True
        Me.Set7.BackColor = System.Drawing.Color.Transparent
        Me.Set7.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set7.ForeColor = System.Drawing.Color.Red
        Me.Set7.Location = New System.Drawing.Point(418, 29)
        Me.Set7.Name = "Set7"
        Me.Set7.Size = New System.Drawing.Size(15, 14)
        Me.Set7.TabIndex = 567
        Me.Set7.UseVisualStyleBackColor = False
        '
        'Set6
        '
        Me.Set6.AutoSize = True
        Me.Set6.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set6.ForeColor = System.Drawing.Color.Navy
        Me.Set6.Location = New System.Drawing.Point(398, 29)
        Me.Set6.Name = "Set6"
        Me.Set6.Size = New System.Drawing.Size(15, 14)
        Me.Set6.TabIndex = 566
        Me.Set6.UseVisualStyleBackColor = True
        '
        'Set5
        '
        Me.Set5.AutoSize = True
        Me.Set5.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set5.ForeColor = System.Drawing.Color.Navy
        Me.Set5.Location = New System.Drawing.Point(378, 29)
        Me.Set5.Name = "Set5"
        Me.Set5.Size = New System.Drawing.Size(15, 14)
        Me.Set5.TabIndex = 565
        Me.Set5.UseVisualStyleBackColor = True
        '
        'Set4
        '
        Me.Set4.AutoSize = True
        Me.Set4.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set4.ForeColor = System.Drawing.Color.Navy
        Me.Set4.Location = New System.Drawing.Point(358, 29)
        Me.Set4.Name = "Set4"
        Me.Set4.Size = New System.Drawing.Size(15, 14)
        Me.Set4.TabIndex = 564
        Me.Set4.UseVisualStyleBackColor = True
        '
        'Set3
        '
        Me.Set3.AutoSize = True
        Me.Set3.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set3.ForeColor = System.Drawing.Color.Navy
        Me.Set3.Location = New System.Drawing.Point(338, 29)
        Me.Set3.Name = "Set3"
        Me.Set3.Size = New System.Drawing.Size(15, 14)
        Me.Set3.TabIndex = 563
        Me.Set3.UseVisualStyleBackColor = True
        '
        'Set2
        '
        Me.Set2.AutoSize = True
        Me.Set2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set2.ForeColor = System.Drawing.Color.Navy
        Me.Set2.Location = New System.Drawing.Point(318, 29)
        Me.Set2.Name = "Set2"
        Me.Set2.Size = New System.Drawing.Size(15, 14)
        Me.Set2.TabIndex = 562
        Me.Set2.UseVisualStyleBackColor = True
        '
        'Set1
        '
        Me.Set1.AutoSize = True
        Me.Set1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set1.ForeColor = System.Drawing.Color.Navy
        Me.Set1.Location = New System.Drawing.Point(298, 29)
        Me.Set1.Name = "Set1"
        Me.Set1.Size = New System.Drawing.Size(15, 14)
        Me.Set1.TabIndex = 561
        Me.Set1.UseVisualStyleBackColor = True
        '
        'Button_invia_data
        '
        Me.Button_invia_data.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_invia_data.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_invia_data.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_invia_data.ForeColor = System.Drawing.Color.White
        Me.Button_invia_data.Location = New System.Drawing.Point(62, 16)
        Me.Button_invia_data.Name = "Button_invia_data"
        Me.Button_invia_data.Size = New System.Drawing.Size(56, 25)
        Me.Button_invia_data.TabIndex = 379
        Me.Button_invia_data.Text = "Aggiorna "
        Me.Button_invia_data.UseVisualStyleBackColor = False
        '
        'Orario
        '
        Me.Orario.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Orario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Orario.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Orario.Location = New System.Drawing.Point(186, 20)
        Me.Orario.Mask = "00:00"
        Me.Orario.Name = "Orario"
        Me.Orario.Size = New System.Drawing.Size(82, 16)
        Me.Orario.TabIndex = 232
        Me.Orario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Orario.ValidatingType = GetType(Date)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.seriale_setup)
        Me.Panel2.Controls.Add(Me.Button_com)
        Me.Panel2.Controls.Add(Me.Immagine_nodo)
        Me.Panel2.Controls.Add(Me.Label_ID_nodo)
        Me.Panel2.Controls.Add(Me.Immag_messaggio)
        Me.Panel2.Controls.Add(Me.Messaggio)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label_online)
        Me.Panel2.Controls.Add(Me.Button_test_master)
        Me.Panel2.Controls.Add(Me.Button_test_nodo)
        Me.Panel2.Controls.Add(Me.PictureBox6)
        Me.Panel2.Controls.Add(Me.Label84)
        Me.Panel2.Location = New System.Drawing.Point(1, 711)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1358, 25)
        Me.Panel2.TabIndex = 554
        '
        'seriale_setup
        '
        Me.seriale_setup.BackColor = System.Drawing.Color.LightCyan
        Me.seriale_setup.Cursor = System.Windows.Forms.Cursors.Default
        Me.seriale_setup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.seriale_setup.DropDownWidth = 200
        Me.seriale_setup.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.seriale_setup.FormattingEnabled = True
        Me.seriale_setup.Location = New System.Drawing.Point(297, 1)
        Me.seriale_setup.Name = "seriale_setup"
        Me.seriale_setup.Size = New System.Drawing.Size(19, 23)
        Me.seriale_setup.TabIndex = 1041
        '
        'Button_com
        '
        Me.Button_com.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_com.BackgroundImage = My.Resources.Resources.S_SCENARI
        Me.Button_com.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_com.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_com.Location = New System.Drawing.Point(317, 0)
        Me.Button_com.Name = "Button_com"
        Me.Button_com.Size = New System.Drawing.Size(25, 26)
        Me.Button_com.TabIndex = 1042
        Me.Button_com.UseVisualStyleBackColor = False
        '
        'Immagine_nodo
        '
        Me.Immagine_nodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Immagine_nodo.Image = My.Resources.Resources.connessione
        Me.Immagine_nodo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Immagine_nodo.Location = New System.Drawing.Point(102, 11)
        Me.Immagine_nodo.Name = "Immagine_nodo"
        Me.Immagine_nodo.Size = New System.Drawing.Size(94, 6)
        Me.Immagine_nodo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Immagine_nodo.TabIndex = 1040
        Me.Immagine_nodo.TabStop = False
        '
        'Label_ID_nodo
        '
        Me.Label_ID_nodo.AutoSize = True
        Me.Label_ID_nodo.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_ID_nodo.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold)
        Me.Label_ID_nodo.ForeColor = System.Drawing.Color.Red
        Me.Label_ID_nodo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_ID_nodo.Location = New System.Drawing.Point(204, 7)
        Me.Label_ID_nodo.Name = "Label_ID_nodo"
        Me.Label_ID_nodo.Size = New System.Drawing.Size(83, 13)
        Me.Label_ID_nodo.TabIndex = 1039
        Me.Label_ID_nodo.Text = "NODO USB N 233"
        '
        'Immag_messaggio
        '
        Me.Immag_messaggio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Immag_messaggio.Image = My.Resources.Resources._Error
        Me.Immag_messaggio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Immag_messaggio.Location = New System.Drawing.Point(355, 3)
        Me.Immag_messaggio.Name = "Immag_messaggio"
        Me.Immag_messaggio.Size = New System.Drawing.Size(23, 20)
        Me.Immag_messaggio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Immag_messaggio.TabIndex = 1037
        Me.Immag_messaggio.TabStop = False
        Me.Immag_messaggio.Visible = False
        '
        'Messaggio
        '
        Me.Messaggio.AutoSize = True
        Me.Messaggio.BackColor = System.Drawing.Color.Transparent
        Me.Messaggio.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Messaggio.ForeColor = System.Drawing.Color.Navy
        Me.Messaggio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Messaggio.Location = New System.Drawing.Point(387, 5)
        Me.Messaggio.Name = "Messaggio"
        Me.Messaggio.Size = New System.Drawing.Size(65, 15)
        Me.Messaggio.TabIndex = 1038
        Me.Messaggio.Text = "Messaggio"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(962, 715)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 1036
        Me.Label2.Text = "Connesso"
        '
        'Label_online
        '
        Me.Label_online.AutoSize = True
        Me.Label_online.BackColor = System.Drawing.Color.LightGray
        Me.Label_online.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label_online.ForeColor = System.Drawing.Color.Navy
        Me.Label_online.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_online.Location = New System.Drawing.Point(962, 714)
        Me.Label_online.Name = "Label_online"
        Me.Label_online.Size = New System.Drawing.Size(60, 15)
        Me.Label_online.TabIndex = 1031
        Me.Label_online.Text = "Connesso"
        '
        'Button_test_master
        '
        Me.Button_test_master.BackColor = System.Drawing.Color.Silver
        Me.Button_test_master.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_test_master.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold)
        Me.Button_test_master.ForeColor = System.Drawing.Color.White
        Me.Button_test_master.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_test_master.Location = New System.Drawing.Point(49, 2)
        Me.Button_test_master.Name = "Button_test_master"
        Me.Button_test_master.Size = New System.Drawing.Size(47, 22)
        Me.Button_test_master.TabIndex = 1029
        Me.Button_test_master.Text = "Master"
        Me.Button_test_master.UseVisualStyleBackColor = False
        '
        'Button_test_nodo
        '
        Me.Button_test_nodo.BackColor = System.Drawing.Color.Teal
        Me.Button_test_nodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_test_nodo.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold)
        Me.Button_test_nodo.ForeColor = System.Drawing.Color.White
        Me.Button_test_nodo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_test_nodo.Location = New System.Drawing.Point(2, 2)
        Me.Button_test_nodo.Name = "Button_test_nodo"
        Me.Button_test_nodo.Size = New System.Drawing.Size(47, 22)
        Me.Button_test_nodo.TabIndex = 1028
        Me.Button_test_nodo.Text = "Nodo"
        Me.Button_test_nodo.UseVisualStyleBackColor = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Image = My.Resources.Resources.vimag_trasp
        Me.PictureBox6.Location = New System.Drawing.Point(1274, 5)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(73, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 1027
        Me.PictureBox6.TabStop = False
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Century Gothic", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label84.Location = New System.Drawing.Point(1201, 7)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(60, 13)
        Me.Label84.TabIndex = 1026
        Me.Label84.Text = "Software by"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.Controls.Add(Me.Button_riduci)
        Me.Panel3.Controls.Add(Me.ParametriSW)
        Me.Panel3.Location = New System.Drawing.Point(1, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1360, 26)
        Me.Panel3.TabIndex = 556
        '
        'Button_riduci
        '
        Me.Button_riduci.BackColor = System.Drawing.Color.Gainsboro
        Me.Button_riduci.BackgroundImage = My.Resources.Resources.RiduciSchermo
        Me.Button_riduci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_riduci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_riduci.ForeColor = System.Drawing.Color.Gainsboro
        Me.Button_riduci.Location = New System.Drawing.Point(1278, 2)
        Me.Button_riduci.Name = "Button_riduci"
        Me.Button_riduci.Size = New System.Drawing.Size(20, 20)
        Me.Button_riduci.TabIndex = 816
        Me.Button_riduci.UseVisualStyleBackColor = False
        '
        'ParametriSW
        '
        Me.ParametriSW.BackgroundImage = My.Resources.Resources.S_INGRANAGGI
        Me.ParametriSW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ParametriSW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ParametriSW.ForeColor = System.Drawing.Color.Gainsboro
        Me.ParametriSW.Location = New System.Drawing.Point(1306, 1)
        Me.ParametriSW.Name = "ParametriSW"
        Me.ParametriSW.Size = New System.Drawing.Size(23, 23)
        Me.ParametriSW.TabIndex = 815
        Me.ParametriSW.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.icona_sinottico
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(85, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 23)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 768
        Me.PictureBox1.TabStop = False
        '
        'GroupBox_Inserisci_Azioni
        '
        Me.GroupBox_Inserisci_Azioni.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Panel4)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Label42)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Panel1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Panel7)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Modifica_Elim_Azione)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_10)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_9)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_8)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_7)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_6)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_10)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_9)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_8)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_7)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_6)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_10)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_9)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_8)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_7)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_6)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_10)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_9)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_8)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_7)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_6)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ10)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ9)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ8)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ7)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ6)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Sal_Elim_Azione)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_5)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_4)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_3)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_2)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_H_1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_5)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_4)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_3)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_2)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_dato_L_1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_5)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_4)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_3)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_2)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_perif_1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_5)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_4)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_3)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_2)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Text_nodo_1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ5)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ4)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ3)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ2)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Button_AZ1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Label39)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Periferica_Edit1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Nodo_edit1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Dato_H_Edit1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Dato_L_Edit1)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Label40)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Label41)
        Me.GroupBox_Inserisci_Azioni.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_Inserisci_Azioni.ForeColor = System.Drawing.Color.Black
        Me.GroupBox_Inserisci_Azioni.Location = New System.Drawing.Point(266, 99)
        Me.GroupBox_Inserisci_Azioni.Name = "GroupBox_Inserisci_Azioni"
        Me.GroupBox_Inserisci_Azioni.Size = New System.Drawing.Size(748, 445)
        Me.GroupBox_Inserisci_Azioni.TabIndex = 668
        Me.GroupBox_Inserisci_Azioni.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.Set7)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Set1)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Set5)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Set4)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Set6)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Set3)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Set2)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Orario)
        Me.Panel4.Controls.Add(Me.Button_delete_time)
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Controls.Add(Me.Button_invia_data)
        Me.Panel4.Location = New System.Drawing.Point(292, 34)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(447, 59)
        Me.Panel4.TabIndex = 780
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(417, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 15)
        Me.Label10.TabIndex = 778
        Me.Label10.Text = "D"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(378, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 15)
        Me.Label8.TabIndex = 777
        Me.Label8.Text = "V"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(398, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 15)
        Me.Label7.TabIndex = 776
        Me.Label7.Text = "S"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(357, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 15)
        Me.Label6.TabIndex = 775
        Me.Label6.Text = "G"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(337, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 15)
        Me.Label5.TabIndex = 774
        Me.Label5.Text = "M"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(315, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 15)
        Me.Label4.TabIndex = 773
        Me.Label4.Text = "M"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(295, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 15)
        Me.Label3.TabIndex = 772
        Me.Label3.Text = "L"
        '
        'Button_delete_time
        '
        Me.Button_delete_time.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_delete_time.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_delete_time.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_delete_time.ForeColor = System.Drawing.Color.Black
        Me.Button_delete_time.Location = New System.Drawing.Point(122, 16)
        Me.Button_delete_time.Name = "Button_delete_time"
        Me.Button_delete_time.Size = New System.Drawing.Size(53, 25)
        Me.Button_delete_time.TabIndex = 570
        Me.Button_delete_time.Text = "Azzera "
        Me.Button_delete_time.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.S_OROLOGIO
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(12, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox2.TabIndex = 771
        Me.PictureBox2.TabStop = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label42.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(480, 107)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(41, 16)
        Me.Label42.TabIndex = 222
        Me.Label42.Text = "Par-1 "
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.TextBox_sede)
        Me.Panel1.Controls.Add(Me.Scegli_sedi)
        Me.Panel1.Controls.Add(Me.ButtonSalva_scenario)
        Me.Panel1.Controls.Add(Me.Etichetta_Scenario)
        Me.Panel1.Controls.Add(Me.ComboBox_tipo_scenario)
        Me.Panel1.Controls.Add(Me.Imag_tipo_scen)
        Me.Panel1.Location = New System.Drawing.Point(22, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(254, 60)
        Me.Panel1.TabIndex = 779
        '
        'ButtonSalva_scenario
        '
        Me.ButtonSalva_scenario.BackgroundImage = My.Resources.Resources.Save
        Me.ButtonSalva_scenario.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSalva_scenario.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonSalva_scenario.Location = New System.Drawing.Point(217, 13)
        Me.ButtonSalva_scenario.Name = "ButtonSalva_scenario"
        Me.ButtonSalva_scenario.Size = New System.Drawing.Size(28, 29)
        Me.ButtonSalva_scenario.TabIndex = 768
        Me.ButtonSalva_scenario.UseVisualStyleBackColor = True
        Me.ButtonSalva_scenario.Visible = False
        '
        'Etichetta_Scenario
        '
        Me.Etichetta_Scenario.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Etichetta_Scenario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etichetta_Scenario.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Etichetta_Scenario.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Etichetta_Scenario.Location = New System.Drawing.Point(56, 11)
        Me.Etichetta_Scenario.MaxLength = 16
        Me.Etichetta_Scenario.Name = "Etichetta_Scenario"
        Me.Etichetta_Scenario.Size = New System.Drawing.Size(120, 14)
        Me.Etichetta_Scenario.TabIndex = 763
        Me.Etichetta_Scenario.Tag = ""
        Me.Etichetta_Scenario.Text = "-"
        Me.Etichetta_Scenario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBox_tipo_scenario
        '
        Me.ComboBox_tipo_scenario.DisplayMember = "Nodo"
        Me.ComboBox_tipo_scenario.DropDownWidth = 130
        Me.ComboBox_tipo_scenario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_tipo_scenario.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_tipo_scenario.FormattingEnabled = True
        Me.ComboBox_tipo_scenario.IntegralHeight = False
        Me.ComboBox_tipo_scenario.ItemHeight = 13
        Me.ComboBox_tipo_scenario.Items.AddRange(New Object() {"Non in Uso", "Automazione", "Clima", "Luce", "Sicurezza", "Tecnologico"})
        Me.ComboBox_tipo_scenario.Location = New System.Drawing.Point(187, 6)
        Me.ComboBox_tipo_scenario.MaxDropDownItems = 7
        Me.ComboBox_tipo_scenario.Name = "ComboBox_tipo_scenario"
        Me.ComboBox_tipo_scenario.Size = New System.Drawing.Size(19, 21)
        Me.ComboBox_tipo_scenario.TabIndex = 765
        Me.ComboBox_tipo_scenario.ValueMember = "Nodo"
        '
        'Imag_tipo_scen
        '
        Me.Imag_tipo_scen.BackgroundImage = My.Resources.Resources.icona_sinottico
        Me.Imag_tipo_scen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Imag_tipo_scen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Imag_tipo_scen.Location = New System.Drawing.Point(9, 13)
        Me.Imag_tipo_scen.Name = "Imag_tipo_scen"
        Me.Imag_tipo_scen.Size = New System.Drawing.Size(30, 30)
        Me.Imag_tipo_scen.TabIndex = 767
        Me.Imag_tipo_scen.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.Etichetta_Numero_scenario)
        Me.Panel7.Controls.Add(Me.Chiudi_scenari)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(748, 24)
        Me.Panel7.TabIndex = 770
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label9.ForeColor = System.Drawing.Color.LightGray
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(5, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 15)
        Me.Label9.TabIndex = 409
        Me.Label9.Text = "Azione Scenario"
        '
        'Etichetta_Numero_scenario
        '
        Me.Etichetta_Numero_scenario.AutoSize = True
        Me.Etichetta_Numero_scenario.BackColor = System.Drawing.Color.Transparent
        Me.Etichetta_Numero_scenario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Etichetta_Numero_scenario.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Etichetta_Numero_scenario.ForeColor = System.Drawing.Color.DarkGreen
        Me.Etichetta_Numero_scenario.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Etichetta_Numero_scenario.Location = New System.Drawing.Point(105, 2)
        Me.Etichetta_Numero_scenario.Name = "Etichetta_Numero_scenario"
        Me.Etichetta_Numero_scenario.Size = New System.Drawing.Size(36, 19)
        Me.Etichetta_Numero_scenario.TabIndex = 588
        Me.Etichetta_Numero_scenario.Text = "250"
        '
        'Chiudi_scenari
        '
        Me.Chiudi_scenari.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Chiudi_scenari.BackgroundImage = My.Resources.Resources.EsciN
        Me.Chiudi_scenari.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Chiudi_scenari.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chiudi_scenari.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.Chiudi_scenari.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Chiudi_scenari.Location = New System.Drawing.Point(726, 3)
        Me.Chiudi_scenari.Name = "Chiudi_scenari"
        Me.Chiudi_scenari.Size = New System.Drawing.Size(18, 18)
        Me.Chiudi_scenari.TabIndex = 656
        Me.Chiudi_scenari.UseVisualStyleBackColor = False
        '
        'Modifica_Elim_Azione
        '
        Me.Modifica_Elim_Azione.BackgroundImage = My.Resources.Resources.Nuovo
        Me.Modifica_Elim_Azione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Modifica_Elim_Azione.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Modifica_Elim_Azione.Location = New System.Drawing.Point(715, 126)
        Me.Modifica_Elim_Azione.Name = "Modifica_Elim_Azione"
        Me.Modifica_Elim_Azione.Size = New System.Drawing.Size(28, 29)
        Me.Modifica_Elim_Azione.TabIndex = 769
        Me.Modifica_Elim_Azione.UseVisualStyleBackColor = True
        '
        'Text_dato_L_10
        '
        Me.Text_dato_L_10.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_10.Location = New System.Drawing.Point(591, 404)
        Me.Text_dato_L_10.Name = "Text_dato_L_10"
        Me.Text_dato_L_10.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_10.TabIndex = 762
        Me.Text_dato_L_10.Text = "-"
        Me.Text_dato_L_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_9
        '
        Me.Text_dato_L_9.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_9.Location = New System.Drawing.Point(591, 374)
        Me.Text_dato_L_9.Name = "Text_dato_L_9"
        Me.Text_dato_L_9.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_9.TabIndex = 761
        Me.Text_dato_L_9.Text = "-"
        Me.Text_dato_L_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_8
        '
        Me.Text_dato_L_8.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_8.Location = New System.Drawing.Point(591, 344)
        Me.Text_dato_L_8.Name = "Text_dato_L_8"
        Me.Text_dato_L_8.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_8.TabIndex = 760
        Me.Text_dato_L_8.Text = "-"
        Me.Text_dato_L_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_7
        '
        Me.Text_dato_L_7.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_7.Location = New System.Drawing.Point(591, 314)
        Me.Text_dato_L_7.Name = "Text_dato_L_7"
        Me.Text_dato_L_7.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_7.TabIndex = 759
        Me.Text_dato_L_7.Text = "-"
        Me.Text_dato_L_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_6
        '
        Me.Text_dato_L_6.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_6.Location = New System.Drawing.Point(591, 284)
        Me.Text_dato_L_6.Name = "Text_dato_L_6"
        Me.Text_dato_L_6.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_6.TabIndex = 758
        Me.Text_dato_L_6.Text = "-"
        Me.Text_dato_L_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_10
        '
        Me.Text_dato_H_10.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_10.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_10.Location = New System.Drawing.Point(447, 404)
        Me.Text_dato_H_10.Name = "Text_dato_H_10"
        Me.Text_dato_H_10.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_10.TabIndex = 757
        Me.Text_dato_H_10.Text = "-"
        Me.Text_dato_H_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_9
        '
        Me.Text_dato_H_9.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_9.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_9.Location = New System.Drawing.Point(447, 374)
        Me.Text_dato_H_9.Name = "Text_dato_H_9"
        Me.Text_dato_H_9.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_9.TabIndex = 756
        Me.Text_dato_H_9.Text = "-"
        Me.Text_dato_H_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_8
        '
        Me.Text_dato_H_8.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_8.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_8.Location = New System.Drawing.Point(447, 344)
        Me.Text_dato_H_8.Name = "Text_dato_H_8"
        Me.Text_dato_H_8.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_8.TabIndex = 755
        Me.Text_dato_H_8.Text = "-"
        Me.Text_dato_H_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_7
        '
        Me.Text_dato_H_7.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_7.Location = New System.Drawing.Point(447, 314)
        Me.Text_dato_H_7.Name = "Text_dato_H_7"
        Me.Text_dato_H_7.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_7.TabIndex = 754
        Me.Text_dato_H_7.Text = "-"
        Me.Text_dato_H_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_6
        '
        Me.Text_dato_H_6.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_6.Location = New System.Drawing.Point(447, 284)
        Me.Text_dato_H_6.Name = "Text_dato_H_6"
        Me.Text_dato_H_6.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_6.TabIndex = 753
        Me.Text_dato_H_6.Text = "-"
        Me.Text_dato_H_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_10
        '
        Me.Text_perif_10.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_10.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_10.Location = New System.Drawing.Point(227, 404)
        Me.Text_perif_10.Name = "Text_perif_10"
        Me.Text_perif_10.ReadOnly = True
        Me.Text_perif_10.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_10.TabIndex = 752
        Me.Text_perif_10.Tag = ""
        Me.Text_perif_10.Text = "-"
        Me.Text_perif_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_9
        '
        Me.Text_perif_9.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_9.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_9.Location = New System.Drawing.Point(227, 374)
        Me.Text_perif_9.Name = "Text_perif_9"
        Me.Text_perif_9.ReadOnly = True
        Me.Text_perif_9.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_9.TabIndex = 751
        Me.Text_perif_9.Tag = ""
        Me.Text_perif_9.Text = "-"
        Me.Text_perif_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_8
        '
        Me.Text_perif_8.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_8.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_8.Location = New System.Drawing.Point(227, 344)
        Me.Text_perif_8.Name = "Text_perif_8"
        Me.Text_perif_8.ReadOnly = True
        Me.Text_perif_8.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_8.TabIndex = 750
        Me.Text_perif_8.Tag = ""
        Me.Text_perif_8.Text = "-"
        Me.Text_perif_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_7
        '
        Me.Text_perif_7.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_7.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_7.Location = New System.Drawing.Point(227, 314)
        Me.Text_perif_7.Name = "Text_perif_7"
        Me.Text_perif_7.ReadOnly = True
        Me.Text_perif_7.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_7.TabIndex = 749
        Me.Text_perif_7.Tag = ""
        Me.Text_perif_7.Text = "-"
        Me.Text_perif_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_6
        '
        Me.Text_perif_6.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_6.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_6.Location = New System.Drawing.Point(227, 284)
        Me.Text_perif_6.Name = "Text_perif_6"
        Me.Text_perif_6.ReadOnly = True
        Me.Text_perif_6.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_6.TabIndex = 748
        Me.Text_perif_6.Tag = ""
        Me.Text_perif_6.Text = "-"
        Me.Text_perif_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_10
        '
        Me.Text_nodo_10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_10.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_10.Location = New System.Drawing.Point(78, 404)
        Me.Text_nodo_10.Name = "Text_nodo_10"
        Me.Text_nodo_10.ReadOnly = True
        Me.Text_nodo_10.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_10.TabIndex = 747
        Me.Text_nodo_10.Text = "-"
        Me.Text_nodo_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_9
        '
        Me.Text_nodo_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_9.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_9.Location = New System.Drawing.Point(78, 374)
        Me.Text_nodo_9.Name = "Text_nodo_9"
        Me.Text_nodo_9.ReadOnly = True
        Me.Text_nodo_9.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_9.TabIndex = 746
        Me.Text_nodo_9.Text = "-"
        Me.Text_nodo_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_8
        '
        Me.Text_nodo_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_8.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_8.Location = New System.Drawing.Point(78, 344)
        Me.Text_nodo_8.Name = "Text_nodo_8"
        Me.Text_nodo_8.ReadOnly = True
        Me.Text_nodo_8.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_8.TabIndex = 745
        Me.Text_nodo_8.Text = "-"
        Me.Text_nodo_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_7
        '
        Me.Text_nodo_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_7.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_7.Location = New System.Drawing.Point(78, 314)
        Me.Text_nodo_7.Name = "Text_nodo_7"
        Me.Text_nodo_7.ReadOnly = True
        Me.Text_nodo_7.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_7.TabIndex = 744
        Me.Text_nodo_7.Text = "-"
        Me.Text_nodo_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_6
        '
        Me.Text_nodo_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_6.Location = New System.Drawing.Point(78, 284)
        Me.Text_nodo_6.Name = "Text_nodo_6"
        Me.Text_nodo_6.ReadOnly = True
        Me.Text_nodo_6.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_6.TabIndex = 743
        Me.Text_nodo_6.Text = "-"
        Me.Text_nodo_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_AZ10
        '
        Me.Button_AZ10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ10.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ10.ForeColor = System.Drawing.Color.White
        Me.Button_AZ10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ10.Location = New System.Drawing.Point(21, 396)
        Me.Button_AZ10.Name = "Button_AZ10"
        Me.Button_AZ10.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ10.TabIndex = 742
        Me.Button_AZ10.Text = "10"
        Me.Button_AZ10.UseVisualStyleBackColor = False
        '
        'Button_AZ9
        '
        Me.Button_AZ9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ9.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ9.ForeColor = System.Drawing.Color.White
        Me.Button_AZ9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ9.Location = New System.Drawing.Point(21, 366)
        Me.Button_AZ9.Name = "Button_AZ9"
        Me.Button_AZ9.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ9.TabIndex = 741
        Me.Button_AZ9.Text = "09"
        Me.Button_AZ9.UseVisualStyleBackColor = False
        '
        'Button_AZ8
        '
        Me.Button_AZ8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ8.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ8.ForeColor = System.Drawing.Color.White
        Me.Button_AZ8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ8.Location = New System.Drawing.Point(21, 336)
        Me.Button_AZ8.Name = "Button_AZ8"
        Me.Button_AZ8.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ8.TabIndex = 740
        Me.Button_AZ8.Text = "08"
        Me.Button_AZ8.UseVisualStyleBackColor = False
        '
        'Button_AZ7
        '
        Me.Button_AZ7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ7.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ7.ForeColor = System.Drawing.Color.White
        Me.Button_AZ7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ7.Location = New System.Drawing.Point(21, 306)
        Me.Button_AZ7.Name = "Button_AZ7"
        Me.Button_AZ7.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ7.TabIndex = 739
        Me.Button_AZ7.Text = "07"
        Me.Button_AZ7.UseVisualStyleBackColor = False
        '
        'Button_AZ6
        '
        Me.Button_AZ6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ6.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ6.ForeColor = System.Drawing.Color.White
        Me.Button_AZ6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ6.Location = New System.Drawing.Point(21, 276)
        Me.Button_AZ6.Name = "Button_AZ6"
        Me.Button_AZ6.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ6.TabIndex = 738
        Me.Button_AZ6.Text = "06"
        Me.Button_AZ6.UseVisualStyleBackColor = False
        '
        'Sal_Elim_Azione
        '
        Me.Sal_Elim_Azione.BackgroundImage = My.Resources.Resources.Save
        Me.Sal_Elim_Azione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Sal_Elim_Azione.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Sal_Elim_Azione.Location = New System.Drawing.Point(684, 126)
        Me.Sal_Elim_Azione.Name = "Sal_Elim_Azione"
        Me.Sal_Elim_Azione.Size = New System.Drawing.Size(28, 29)
        Me.Sal_Elim_Azione.TabIndex = 737
        Me.Sal_Elim_Azione.UseVisualStyleBackColor = True
        '
        'Text_dato_H_5
        '
        Me.Text_dato_H_5.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_5.Location = New System.Drawing.Point(448, 254)
        Me.Text_dato_H_5.Name = "Text_dato_H_5"
        Me.Text_dato_H_5.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_5.TabIndex = 736
        Me.Text_dato_H_5.Text = "-"
        Me.Text_dato_H_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_4
        '
        Me.Text_dato_H_4.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_4.Location = New System.Drawing.Point(448, 224)
        Me.Text_dato_H_4.Name = "Text_dato_H_4"
        Me.Text_dato_H_4.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_4.TabIndex = 735
        Me.Text_dato_H_4.Text = "-"
        Me.Text_dato_H_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_3
        '
        Me.Text_dato_H_3.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_3.Location = New System.Drawing.Point(448, 194)
        Me.Text_dato_H_3.Name = "Text_dato_H_3"
        Me.Text_dato_H_3.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_3.TabIndex = 734
        Me.Text_dato_H_3.Text = "-"
        Me.Text_dato_H_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_2
        '
        Me.Text_dato_H_2.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_2.Location = New System.Drawing.Point(448, 164)
        Me.Text_dato_H_2.Name = "Text_dato_H_2"
        Me.Text_dato_H_2.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_2.TabIndex = 733
        Me.Text_dato_H_2.Text = "-"
        Me.Text_dato_H_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_1
        '
        Me.Text_dato_H_1.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_H_1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_1.Location = New System.Drawing.Point(448, 134)
        Me.Text_dato_H_1.Name = "Text_dato_H_1"
        Me.Text_dato_H_1.Size = New System.Drawing.Size(109, 15)
        Me.Text_dato_H_1.TabIndex = 732
        Me.Text_dato_H_1.Text = "-"
        Me.Text_dato_H_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_5
        '
        Me.Text_dato_L_5.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_5.Location = New System.Drawing.Point(591, 254)
        Me.Text_dato_L_5.Name = "Text_dato_L_5"
        Me.Text_dato_L_5.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_5.TabIndex = 731
        Me.Text_dato_L_5.Text = "-"
        Me.Text_dato_L_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_4
        '
        Me.Text_dato_L_4.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_4.Location = New System.Drawing.Point(591, 224)
        Me.Text_dato_L_4.Name = "Text_dato_L_4"
        Me.Text_dato_L_4.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_4.TabIndex = 730
        Me.Text_dato_L_4.Text = "-"
        Me.Text_dato_L_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_3
        '
        Me.Text_dato_L_3.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_3.Location = New System.Drawing.Point(591, 194)
        Me.Text_dato_L_3.Name = "Text_dato_L_3"
        Me.Text_dato_L_3.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_3.TabIndex = 729
        Me.Text_dato_L_3.Text = "-"
        Me.Text_dato_L_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_2
        '
        Me.Text_dato_L_2.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_2.Location = New System.Drawing.Point(591, 164)
        Me.Text_dato_L_2.Name = "Text_dato_L_2"
        Me.Text_dato_L_2.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_2.TabIndex = 728
        Me.Text_dato_L_2.Text = "-"
        Me.Text_dato_L_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_1
        '
        Me.Text_dato_L_1.BackColor = System.Drawing.Color.LightGray
        Me.Text_dato_L_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_dato_L_1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_1.Location = New System.Drawing.Point(591, 134)
        Me.Text_dato_L_1.Name = "Text_dato_L_1"
        Me.Text_dato_L_1.Size = New System.Drawing.Size(57, 15)
        Me.Text_dato_L_1.TabIndex = 727
        Me.Text_dato_L_1.Text = "-"
        Me.Text_dato_L_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_5
        '
        Me.Text_perif_5.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_5.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_5.Location = New System.Drawing.Point(227, 254)
        Me.Text_perif_5.Name = "Text_perif_5"
        Me.Text_perif_5.ReadOnly = True
        Me.Text_perif_5.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_5.TabIndex = 726
        Me.Text_perif_5.Tag = ""
        Me.Text_perif_5.Text = "-"
        Me.Text_perif_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_4
        '
        Me.Text_perif_4.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_4.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_4.Location = New System.Drawing.Point(227, 224)
        Me.Text_perif_4.Name = "Text_perif_4"
        Me.Text_perif_4.ReadOnly = True
        Me.Text_perif_4.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_4.TabIndex = 725
        Me.Text_perif_4.Tag = ""
        Me.Text_perif_4.Text = "-"
        Me.Text_perif_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_3
        '
        Me.Text_perif_3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_3.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_3.Location = New System.Drawing.Point(227, 194)
        Me.Text_perif_3.Name = "Text_perif_3"
        Me.Text_perif_3.ReadOnly = True
        Me.Text_perif_3.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_3.TabIndex = 724
        Me.Text_perif_3.Tag = ""
        Me.Text_perif_3.Text = "-"
        Me.Text_perif_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_2
        '
        Me.Text_perif_2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_2.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_2.Location = New System.Drawing.Point(227, 164)
        Me.Text_perif_2.Name = "Text_perif_2"
        Me.Text_perif_2.ReadOnly = True
        Me.Text_perif_2.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_2.TabIndex = 723
        Me.Text_perif_2.Tag = ""
        Me.Text_perif_2.Text = "-"
        Me.Text_perif_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_perif_1
        '
        Me.Text_perif_1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_perif_1.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_1.Location = New System.Drawing.Point(227, 134)
        Me.Text_perif_1.Name = "Text_perif_1"
        Me.Text_perif_1.ReadOnly = True
        Me.Text_perif_1.Size = New System.Drawing.Size(187, 15)
        Me.Text_perif_1.TabIndex = 722
        Me.Text_perif_1.Tag = ""
        Me.Text_perif_1.Text = "-"
        Me.Text_perif_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_5
        '
        Me.Text_nodo_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_5.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_5.Location = New System.Drawing.Point(77, 254)
        Me.Text_nodo_5.Name = "Text_nodo_5"
        Me.Text_nodo_5.ReadOnly = True
        Me.Text_nodo_5.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_5.TabIndex = 721
        Me.Text_nodo_5.Text = "-"
        Me.Text_nodo_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_4
        '
        Me.Text_nodo_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_4.Location = New System.Drawing.Point(77, 224)
        Me.Text_nodo_4.Name = "Text_nodo_4"
        Me.Text_nodo_4.ReadOnly = True
        Me.Text_nodo_4.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_4.TabIndex = 720
        Me.Text_nodo_4.Text = "-"
        Me.Text_nodo_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_3
        '
        Me.Text_nodo_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_3.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_3.Location = New System.Drawing.Point(77, 194)
        Me.Text_nodo_3.Name = "Text_nodo_3"
        Me.Text_nodo_3.ReadOnly = True
        Me.Text_nodo_3.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_3.TabIndex = 719
        Me.Text_nodo_3.Text = "-"
        Me.Text_nodo_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_2
        '
        Me.Text_nodo_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_2.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_2.Location = New System.Drawing.Point(77, 164)
        Me.Text_nodo_2.Name = "Text_nodo_2"
        Me.Text_nodo_2.ReadOnly = True
        Me.Text_nodo_2.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_2.TabIndex = 718
        Me.Text_nodo_2.Text = "-"
        Me.Text_nodo_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_nodo_1
        '
        Me.Text_nodo_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_nodo_1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_1.Location = New System.Drawing.Point(77, 134)
        Me.Text_nodo_1.Name = "Text_nodo_1"
        Me.Text_nodo_1.ReadOnly = True
        Me.Text_nodo_1.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_1.TabIndex = 717
        Me.Text_nodo_1.Text = "-"
        Me.Text_nodo_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_AZ5
        '
        Me.Button_AZ5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ5.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ5.ForeColor = System.Drawing.Color.White
        Me.Button_AZ5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ5.Location = New System.Drawing.Point(20, 246)
        Me.Button_AZ5.Name = "Button_AZ5"
        Me.Button_AZ5.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ5.TabIndex = 716
        Me.Button_AZ5.Text = "05"
        Me.Button_AZ5.UseVisualStyleBackColor = False
        '
        'Button_AZ4
        '
        Me.Button_AZ4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ4.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ4.ForeColor = System.Drawing.Color.White
        Me.Button_AZ4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ4.Location = New System.Drawing.Point(20, 216)
        Me.Button_AZ4.Name = "Button_AZ4"
        Me.Button_AZ4.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ4.TabIndex = 715
        Me.Button_AZ4.Text = "04"
        Me.Button_AZ4.UseVisualStyleBackColor = False
        '
        'Button_AZ3
        '
        Me.Button_AZ3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ3.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ3.ForeColor = System.Drawing.Color.White
        Me.Button_AZ3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ3.Location = New System.Drawing.Point(20, 186)
        Me.Button_AZ3.Name = "Button_AZ3"
        Me.Button_AZ3.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ3.TabIndex = 714
        Me.Button_AZ3.Text = "03"
        Me.Button_AZ3.UseVisualStyleBackColor = False
        '
        'Button_AZ2
        '
        Me.Button_AZ2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ2.ForeColor = System.Drawing.Color.White
        Me.Button_AZ2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ2.Location = New System.Drawing.Point(20, 156)
        Me.Button_AZ2.Name = "Button_AZ2"
        Me.Button_AZ2.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ2.TabIndex = 713
        Me.Button_AZ2.Text = "02"
        Me.Button_AZ2.UseVisualStyleBackColor = False
        '
        'Button_AZ1
        '
        Me.Button_AZ1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_AZ1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AZ1.ForeColor = System.Drawing.Color.White
        Me.Button_AZ1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_AZ1.Location = New System.Drawing.Point(20, 126)
        Me.Button_AZ1.Name = "Button_AZ1"
        Me.Button_AZ1.Size = New System.Drawing.Size(30, 26)
        Me.Button_AZ1.TabIndex = 712
        Me.Button_AZ1.Text = "01"
        Me.Button_AZ1.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label39.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(129, 107)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(36, 16)
        Me.Label39.TabIndex = 224
        Me.Label39.Text = "Nodi"
        '
        'Periferica_Edit1
        '
        Me.Periferica_Edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit1.ArrowColor = System.Drawing.Color.Black
        Me.Periferica_Edit1.BindedControl = Nothing
        Me.Periferica_Edit1.BorderStyle = MTGCComboBox.TipiBordi.XP
        Me.Periferica_Edit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Periferica_Edit1.ColumnNum = 3
        Me.Periferica_Edit1.ColumnWidth = "40; 100; 90"
        Me.Periferica_Edit1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Periferica_Edit1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Periferica_Edit1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Periferica_Edit1.DisplayMember = "Text"
        Me.Periferica_Edit1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Periferica_Edit1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Periferica_Edit1.DropDownForeColor = System.Drawing.Color.Black
        Me.Periferica_Edit1.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDownList
        Me.Periferica_Edit1.DropDownWidth = 400
        Me.Periferica_Edit1.Enabled = False
        Me.Periferica_Edit1.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Periferica_Edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Periferica_Edit1.GridLineHorizontal = False
        Me.Periferica_Edit1.GridLineVertical = False
        Me.Periferica_Edit1.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
        Me.Periferica_Edit1.Location = New System.Drawing.Point(421, 133)
        Me.Periferica_Edit1.ManagingFastMouseMoving = True
        Me.Periferica_Edit1.ManagingFastMouseMovingInterval = 30
        Me.Periferica_Edit1.Name = "Periferica_Edit1"
        Me.Periferica_Edit1.SelectedItem = Nothing
        Me.Periferica_Edit1.SelectedValue = Nothing
        Me.Periferica_Edit1.Size = New System.Drawing.Size(19, 22)
        Me.Periferica_Edit1.TabIndex = 21
        '
        'Nodo_edit1
        '
        Me.Nodo_edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodo_edit1.ArrowColor = System.Drawing.Color.DeepSkyBlue
        Me.Nodo_edit1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Nodo_edit1.BindedControl = Nothing
        Me.Nodo_edit1.BorderStyle = MTGCComboBox.TipiBordi.XP
        Me.Nodo_edit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Nodo_edit1.ColumnNum = 4
        Me.Nodo_edit1.ColumnWidth = "35; 150; 90;0"
        Me.Nodo_edit1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodo_edit1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Nodo_edit1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Nodo_edit1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Nodo_edit1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Nodo_edit1.DisplayMember = "Text"
        Me.Nodo_edit1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Nodo_edit1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Nodo_edit1.DropDownForeColor = System.Drawing.Color.Black
        Me.Nodo_edit1.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDownList
        Me.Nodo_edit1.DropDownWidth = 295
        Me.Nodo_edit1.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Nodo_edit1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Nodo_edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Nodo_edit1.GridLineHorizontal = False
        Me.Nodo_edit1.GridLineVertical = False
        Me.Nodo_edit1.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
        Me.Nodo_edit1.Location = New System.Drawing.Point(194, 131)
        Me.Nodo_edit1.ManagingFastMouseMoving = True
        Me.Nodo_edit1.ManagingFastMouseMovingInterval = 30
        Me.Nodo_edit1.Name = "Nodo_edit1"
        Me.Nodo_edit1.SelectedItem = Nothing
        Me.Nodo_edit1.SelectedValue = Nothing
        Me.Nodo_edit1.Size = New System.Drawing.Size(19, 22)
        Me.Nodo_edit1.TabIndex = 376
        '
        'Dato_H_Edit1
        '
        Me.Dato_H_Edit1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.Dato_H_Edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit1.ArrowColor = System.Drawing.Color.Black
        Me.Dato_H_Edit1.BindedControl = Nothing
        Me.Dato_H_Edit1.BorderStyle = MTGCComboBox.TipiBordi.XP
        Me.Dato_H_Edit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Dato_H_Edit1.ColumnNum = 3
        Me.Dato_H_Edit1.ColumnWidth = "80;20; 110"
        Me.Dato_H_Edit1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Dato_H_Edit1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Dato_H_Edit1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Dato_H_Edit1.DisplayMember = "Text"
        Me.Dato_H_Edit1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Dato_H_Edit1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Dato_H_Edit1.DropDownForeColor = System.Drawing.Color.Black
        Me.Dato_H_Edit1.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDownList
        Me.Dato_H_Edit1.DropDownWidth = 350
        Me.Dato_H_Edit1.Enabled = False
        Me.Dato_H_Edit1.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Dato_H_Edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Dato_H_Edit1.GridLineHorizontal = False
        Me.Dato_H_Edit1.GridLineVertical = False
        Me.Dato_H_Edit1.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
        Me.Dato_H_Edit1.Location = New System.Drawing.Point(563, 131)
        Me.Dato_H_Edit1.ManagingFastMouseMoving = True
        Me.Dato_H_Edit1.ManagingFastMouseMovingInterval = 30
        Me.Dato_H_Edit1.Name = "Dato_H_Edit1"
        Me.Dato_H_Edit1.SelectedItem = Nothing
        Me.Dato_H_Edit1.SelectedValue = Nothing
        Me.Dato_H_Edit1.Size = New System.Drawing.Size(19, 22)
        Me.Dato_H_Edit1.TabIndex = 22
        '
        'Dato_L_Edit1
        '
        Me.Dato_L_Edit1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.Dato_L_Edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit1.ArrowColor = System.Drawing.Color.Black
        Me.Dato_L_Edit1.BindedControl = Nothing
        Me.Dato_L_Edit1.BorderStyle = MTGCComboBox.TipiBordi.XP
        Me.Dato_L_Edit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Dato_L_Edit1.ColumnNum = 2
        Me.Dato_L_Edit1.ColumnWidth = "80; 110"
        Me.Dato_L_Edit1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Dato_L_Edit1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Dato_L_Edit1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Dato_L_Edit1.DisplayMember = "Text"
        Me.Dato_L_Edit1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Dato_L_Edit1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Dato_L_Edit1.DropDownForeColor = System.Drawing.Color.Black
        Me.Dato_L_Edit1.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDownList
        Me.Dato_L_Edit1.DropDownWidth = 210
        Me.Dato_L_Edit1.Enabled = False
        Me.Dato_L_Edit1.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Dato_L_Edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Dato_L_Edit1.GridLineHorizontal = False
        Me.Dato_L_Edit1.GridLineVertical = False
        Me.Dato_L_Edit1.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
        Me.Dato_L_Edit1.Location = New System.Drawing.Point(655, 130)
        Me.Dato_L_Edit1.ManagingFastMouseMoving = True
        Me.Dato_L_Edit1.ManagingFastMouseMovingInterval = 30
        Me.Dato_L_Edit1.Name = "Dato_L_Edit1"
        Me.Dato_L_Edit1.SelectedItem = Nothing
        Me.Dato_L_Edit1.SelectedValue = Nothing
        Me.Dato_L_Edit1.Size = New System.Drawing.Size(19, 22)
        Me.Dato_L_Edit1.TabIndex = 23
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label40.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(289, 109)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(64, 16)
        Me.Label40.TabIndex = 221
        Me.Label40.Text = "Periferica"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label41.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(600, 106)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, 16)
        Me.Label41.TabIndex = 223
        Me.Label41.Text = "Par-2"
        '
        'DatiDataSet
        '
        Me.DatiDataSet.DataSetName = "DatiDataSet"
        Me.DatiDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Elenco_ScenariTableAdapter
        '
        Me.Elenco_ScenariTableAdapter.ClearBeforeFill = True
        '
        'Elenco_Scenari_BindingSource
        '
        Me.Elenco_Scenari_BindingSource.DataMember = "Elenco_Scenari"
        Me.Elenco_Scenari_BindingSource.DataSource = Me.DatiDataSet
        '
        'Periferiche_BindingSource
        '
        Me.Periferiche_BindingSource.DataMember = "Periferiche"
        Me.Periferiche_BindingSource.DataSource = Me.DatiDataSet
        '
        'PerifericheTableAdapter
        '
        Me.PerifericheTableAdapter.ClearBeforeFill = True
        '
        'Nodo_BindingSource
        '
        Me.Nodo_BindingSource.DataMember = "Nodo"
        Me.Nodo_BindingSource.DataSource = Me.DatiDataSet
        '
        'NodoTableAdapter
        '
        Me.NodoTableAdapter.ClearBeforeFill = True
        '
        'Scenari_BindingSource
        '
        Me.Scenari_BindingSource.DataMember = "Scenari"
        Me.Scenari_BindingSource.DataSource = Me.DatiDataSet
        '
        'ScenariTableAdapter
        '
        Me.ScenariTableAdapter.ClearBeforeFill = True
        '
        'Panel_allarmi
        '
        Me.Panel_allarmi.BackColor = System.Drawing.Color.Silver
        Me.Panel_allarmi.Controls.Add(Me.PictureBox1)
        Me.Panel_allarmi.Controls.Add(Me.Label1)
        Me.Panel_allarmi.Location = New System.Drawing.Point(1, 2)
        Me.Panel_allarmi.Name = "Panel_allarmi"
        Me.Panel_allarmi.Size = New System.Drawing.Size(119, 26)
        Me.Panel_allarmi.TabIndex = 558
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 555
        Me.Label1.Text = "Scenari Set"
        '
        'Scegli_sedi
        '
        Me.Scegli_sedi.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Scegli_sedi.ArrowColor = System.Drawing.Color.Black
        Me.Scegli_sedi.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Scegli_sedi.BindedControl = CType(resources.GetObject("Scegli_sedi.BindedControl"), MTGCComboBox.ControlloAssociato)
        Me.Scegli_sedi.BorderStyle = MTGCComboBox.TipiBordi.XP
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
        Me.Scegli_sedi.DropDownHeight = 110
        Me.Scegli_sedi.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDownList
        Me.Scegli_sedi.DropDownWidth = 220
        Me.Scegli_sedi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Scegli_sedi.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scegli_sedi.FormattingEnabled = True
        Me.Scegli_sedi.GridLineColor = System.Drawing.Color.LightGray
        Me.Scegli_sedi.GridLineHorizontal = False
        Me.Scegli_sedi.GridLineVertical = False
        Me.Scegli_sedi.IntegralHeight = False
        Me.Scegli_sedi.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
        Me.Scegli_sedi.Location = New System.Drawing.Point(187, 32)
        Me.Scegli_sedi.ManagingFastMouseMoving = True
        Me.Scegli_sedi.ManagingFastMouseMovingInterval = 30
        Me.Scegli_sedi.Name = "Scegli_sedi"
        Me.Scegli_sedi.SelectedItem = Nothing
        Me.Scegli_sedi.SelectedValue = Nothing
        Me.Scegli_sedi.Size = New System.Drawing.Size(19, 22)
        Me.Scegli_sedi.TabIndex = 783
        '
        'Sedi_BindingSource
        '
        Me.Sedi_BindingSource.DataMember = "Sedi"
        Me.Sedi_BindingSource.DataSource = Me.DatiDataSet
        '
        'SediTableAdapter
        '
        Me.SediTableAdapter.ClearBeforeFill = True
        '
        'TextBox_sede
        '
        Me.TextBox_sede.BackColor = System.Drawing.Color.LightCyan
        Me.TextBox_sede.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_sede.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_sede.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox_sede.Location = New System.Drawing.Point(56, 32)
        Me.TextBox_sede.MaxLength = 16
        Me.TextBox_sede.Name = "TextBox_sede"
        Me.TextBox_sede.Size = New System.Drawing.Size(120, 14)
        Me.TextBox_sede.TabIndex = 769
        Me.TextBox_sede.Tag = ""
        Me.TextBox_sede.Text = "-"
        Me.TextBox_sede.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form_Scenari
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1360, 736)
        Me.Controls.Add(Me.GroupBox_Inserisci_Azioni)
        Me.Controls.Add(Me.Panel_allarmi)
        Me.Controls.Add(Me.Esci)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form_Scenari"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scenari"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Immagine_nodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Immag_messaggio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Inserisci_Azioni.ResumeLayout(False)
        Me.GroupBox_Inserisci_Azioni.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Imag_tipo_scen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.DatiDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Elenco_Scenari_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Periferiche_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nodo_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scenari_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_allarmi.ResumeLayout(False)
        Me.Panel_allarmi.PerformLayout()
        CType(Me.Sedi_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
