Partial Class Form_Mappe
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Mappe))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Lista_Comandi = New System.Windows.Forms.DataGridView()
        Me.Periferica_Edit_Test = New MTGCComboBox()
        Me.Chiudi_pannello_periferica = New System.Windows.Forms.Button()
        Me.Label_Parametro1 = New System.Windows.Forms.Label()
        Me.Classe_periferica = New MTGCComboBox()
        Me.Immag_messaggio = New System.Windows.Forms.PictureBox()
        Me.Timer_messaggio = New System.Windows.Forms.Timer(Me.components)
        Me.InserisciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MappeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PosizioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImmagineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElencoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esci = New System.Windows.Forms.Button()
        Me.Open_File = New System.Windows.Forms.OpenFileDialog()
        Me.Chiudi_pannello_sic = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Batteria = New System.Windows.Forms.PictureBox()
        Me.Rete220 = New System.Windows.Forms.PictureBox()
        Me.Relemanomissione = New System.Windows.Forms.PictureBox()
        Me.ReleAllarme = New System.Windows.Forms.PictureBox()
        Me.Timer_Manomissione = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_allarme = New System.Windows.Forms.Timer(Me.components)
        Me.Messaggio = New System.Windows.Forms.Label()
        Me.Panel_Allarmi = New System.Windows.Forms.Panel()
        Me.Panel_tecnico_sic = New System.Windows.Forms.Panel()
        Me.Button_invio_sms = New System.Windows.Forms.Button()
        Me.TextBox_pwb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox_utente_sic = New System.Windows.Forms.ComboBox()
        Me.Button_Compila_Etichette = New System.Windows.Forms.Button()
        Me.ComboBox_Sms = New System.Windows.Forms.ComboBox()
        Me.Label_invio_sms = New System.Windows.Forms.Label()
        Me.Label_cambio_code = New System.Windows.Forms.Label()
        Me.Dis_Tot = New System.Windows.Forms.PictureBox()
        Me.Ins_Tot = New System.Windows.Forms.PictureBox()
        Me.PictureBox_chiave_sic = New System.Windows.Forms.PictureBox()
        Me.Ricevi_invia_allarmi = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_ora_allarm = New System.Windows.Forms.Label()
        Me.Centrale_tipo = New System.Windows.Forms.Label()
        Me.GroupBox_area_1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_area_2 = New System.Windows.Forms.GroupBox()
        Me.Picture_connect = New System.Windows.Forms.PictureBox()
        Me.Panel_Periferiche1 = New System.Windows.Forms.Panel()
        Me.Ricevi_invia_periferiche = New System.Windows.Forms.Button()
        Me.Label_periferica_test = New System.Windows.Forms.Label()
        Me.Imag_par1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label_ora_periferica = New System.Windows.Forms.Label()
        Me.Label_0_Parametro = New System.Windows.Forms.Label()
        Me.Barra_scan = New System.Windows.Forms.ProgressBar()
        Me.Mex_comando = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.seriale_setup = New System.Windows.Forms.ComboBox()
        Me.Button_com = New System.Windows.Forms.Button()
        Me.Immagine_nodo = New System.Windows.Forms.PictureBox()
        Me.Label_ID_nodo = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Button_test_master = New System.Windows.Forms.Button()
        Me.Button_test_nodo = New System.Windows.Forms.Button()
        Me.Button_inserisci_nuove = New System.Windows.Forms.Button()
        Me.Barra_icone = New System.Windows.Forms.ProgressBar()
        Me.Button_elenco = New System.Windows.Forms.Button()
        Me.Button_modifica_etichette = New System.Windows.Forms.Button()
        Me.InserisciStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MappeStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PosizioneStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImmagineStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElencoStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label_6_Parametro = New System.Windows.Forms.Label()
        Me.Label_5_Parametro = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label_53_Parametro = New System.Windows.Forms.Label()
        Me.Label_26_Parametro = New System.Windows.Forms.Label()
        Me.Label_4_Parametro = New System.Windows.Forms.Label()
        Me.Label_3_Parametro = New System.Windows.Forms.Label()
        Me.Label_2_Parametro = New System.Windows.Forms.Label()
        Me.Label_1_Parametro = New System.Windows.Forms.Label()
        Me.Timer_periferica = New System.Windows.Forms.Timer(Me.components)
        Me.Icone = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovaPerifericaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerifericaInElencoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Elimina = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mappe = New System.Windows.Forms.ToolStripMenuItem()
        Me.Posizionamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.Immagine = New System.Windows.Forms.ToolStripMenuItem()
        Me.Elenco = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaDati = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lista_Periferiche = New System.Windows.Forms.DataGridView()
        Me.Panel_comandi = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label_tipo = New System.Windows.Forms.Label()
        Me.Panel_line1 = New System.Windows.Forms.Panel()
        Me.Label_periferica_menu = New System.Windows.Forms.Label()
        Me.Button_test = New System.Windows.Forms.Button()
        Me.Button_Elimina = New System.Windows.Forms.Button()
        Me.Button_Azioni = New System.Windows.Forms.Button()
        Me.Panel_line2 = New System.Windows.Forms.Panel()
        Me.GroupBox_Inserisci_Azioni = New System.Windows.Forms.GroupBox()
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
        Me.Modifica_Elim_Azione = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label_tipoper_azioni = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label_periferica_azioni = New System.Windows.Forms.Label()
        Me.Chiudi_azioni = New System.Windows.Forms.Button()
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
        Me.Label42 = New System.Windows.Forms.Label()
        Me.LineaOR = New System.Windows.Forms.Panel()
        Me.LineaVER = New System.Windows.Forms.Panel()
        Me.GroupBox_periferiche_elenco = New System.Windows.Forms.GroupBox()
        Me.Button_salva_etichette = New System.Windows.Forms.Button()
        Me.Chiudi_elenco_perif = New System.Windows.Forms.Button()
        Me.Panel_Periferiche7 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Parametro7A = New System.Windows.Forms.Label()
        Me.Group_comand = New System.Windows.Forms.GroupBox()
        Me.Dato_H_Edit_Test = New MTGCComboBox()
        Me.Dato_L_Edit_Test = New MTGCComboBox()
        Me.Sostituisci_ID = New System.Windows.Forms.Button()
        Me.Cambia_ID_elenco = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label_1_invio_avanz = New System.Windows.Forms.Label()
        Me.Stop_scansione = New System.Windows.Forms.Button()
        Me.Reset_ID_Periferica = New System.Windows.Forms.Button()
        Me.Cambia_ID_Periferica = New System.Windows.Forms.Button()
        Me.Rileva_Periferiche = New System.Windows.Forms.Button()
        Me.Label_Parametro6A = New System.Windows.Forms.Label()
        Me.Label_Parametro4A = New System.Windows.Forms.Label()
        Me.Label_Parametro5A = New System.Windows.Forms.Label()
        Me.Label_Parametro3A = New System.Windows.Forms.Label()
        Me.Label_Parametro2A = New System.Windows.Forms.Label()
        Me.Rileva_Periferiche_tipo = New System.Windows.Forms.Button()
        Me.Timer_Assegna_ID_Periferiche = New System.Windows.Forms.Timer(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Button_riduci = New System.Windows.Forms.Button()
        Me.ParametriSW = New System.Windows.Forms.Button()
        Me.Timer_pulsante_comando = New System.Windows.Forms.Timer(Me.components)
        Me.DatiDataSet = New WelneRen.DatiDataSet()
        Me.PerifericheTableAdapter = New WelneRen.DatiDataSetTableAdapters.PerifericheTableAdapter()
        Me.Periferiche_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Nodo_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.NodoTableAdapter = New WelneRen.DatiDataSetTableAdapters.NodoTableAdapter()
        Me.Ingressi_ALL_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Sicurezza_IngressiTableAdapter = New WelneRen.DatiDataSetTableAdapters.Sicurezza_IngressiTableAdapter()
        Me.Settori_ALL_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Sicurezza_SettoriTableAdapter = New WelneRen.DatiDataSetTableAdapters.Sicurezza_SettoriTableAdapter()
        Me.Azioni_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AzioneTableAdapter = New WelneRen.DatiDataSetTableAdapters.AzioneTableAdapter()
        Me.Sedi_BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SediTableAdapter = New WelneRen.DatiDataSetTableAdapters.SediTableAdapter()
        CType(Me.Lista_Comandi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Immag_messaggio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Batteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rete220, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Relemanomissione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReleAllarme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Allarmi.SuspendLayout()
        Me.Panel_tecnico_sic.SuspendLayout()
        CType(Me.Dis_Tot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ins_Tot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_chiave_sic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox_area_1.SuspendLayout()
        Me.GroupBox_area_2.SuspendLayout()
        CType(Me.Picture_connect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Periferiche1.SuspendLayout()
        CType(Me.Imag_par1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Immagine_nodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lista_Periferiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_comandi.SuspendLayout()
        Me.GroupBox_Inserisci_Azioni.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox_periferiche_elenco.SuspendLayout()
        Me.Panel_Periferiche7.SuspendLayout()
        Me.Group_comand.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.DatiDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Periferiche_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nodo_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ingressi_ALL_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Settori_ALL_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Azioni_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sedi_BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lista_Comandi
        '
        Me.Lista_Comandi.AllowUserToAddRows = False
        Me.Lista_Comandi.AllowUserToDeleteRows = False
        Me.Lista_Comandi.AllowUserToResizeColumns = False
        Me.Lista_Comandi.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lista_Comandi.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Lista_Comandi.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.Lista_Comandi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lista_Comandi.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Lista_Comandi.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_Comandi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Lista_Comandi, "Lista_Comandi")
        Me.Lista_Comandi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Lista_Comandi.ColumnHeadersVisible = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lista_Comandi.DefaultCellStyle = DataGridViewCellStyle6
        Me.Lista_Comandi.GridColor = System.Drawing.SystemColors.ButtonShadow
        Me.Lista_Comandi.Name = "Lista_Comandi"
        Me.Lista_Comandi.ReadOnly = True
        Me.Lista_Comandi.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_Comandi.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Lista_Comandi.RowHeadersVisible = False
        Me.Lista_Comandi.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Lista_Comandi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Lista_Comandi.ShowCellToolTips = False
        '
        'Periferica_Edit_Test
        '
        Me.Periferica_Edit_Test.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit_Test.ArrowColor = System.Drawing.Color.Black
        Me.Periferica_Edit_Test.BindedControl = Nothing
        Me.Periferica_Edit_Test.BorderStyle = CType(0, MTGCComboBox.TipiBordi)
        Me.Periferica_Edit_Test.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Periferica_Edit_Test.ColumnNum = 3
        Me.Periferica_Edit_Test.ColumnWidth = "40; 100; 90"
        Me.Periferica_Edit_Test.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit_Test.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Periferica_Edit_Test.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit_Test.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Periferica_Edit_Test.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Periferica_Edit_Test.DisplayMember = "Text"
        Me.Periferica_Edit_Test.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Periferica_Edit_Test.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Periferica_Edit_Test.DropDownForeColor = System.Drawing.Color.Black
        Me.Periferica_Edit_Test.DropDownStyle = CType(0, MTGCComboBox.CustomDropDownStyle)
        Me.Periferica_Edit_Test.DropDownWidth = 400
        resources.ApplyResources(Me.Periferica_Edit_Test, "Periferica_Edit_Test")
        Me.Periferica_Edit_Test.GridLineColor = System.Drawing.Color.LightGray
        Me.Periferica_Edit_Test.GridLineHorizontal = False
        Me.Periferica_Edit_Test.GridLineVertical = False
        Me.Periferica_Edit_Test.LoadingType = CType(0, MTGCComboBox.CaricamentoCombo)
        Me.Periferica_Edit_Test.ManagingFastMouseMoving = True
        Me.Periferica_Edit_Test.ManagingFastMouseMovingInterval = 30
        Me.Periferica_Edit_Test.Name = "Periferica_Edit_Test"
        Me.Periferica_Edit_Test.SelectedItem = Nothing
        Me.Periferica_Edit_Test.SelectedValue = Nothing
        '
        'Chiudi_pannello_periferica
        '
        Me.Chiudi_pannello_periferica.BackColor = System.Drawing.Color.LightGreen
        resources.ApplyResources(Me.Chiudi_pannello_periferica, "Chiudi_pannello_periferica")
        Me.Chiudi_pannello_periferica.ForeColor = System.Drawing.Color.LightGreen
        Me.Chiudi_pannello_periferica.Name = "Chiudi_pannello_periferica"
        Me.Chiudi_pannello_periferica.UseVisualStyleBackColor = False
        '
        'Label_Parametro1
        '
        resources.ApplyResources(Me.Label_Parametro1, "Label_Parametro1")
        Me.Label_Parametro1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label_Parametro1.Name = "Label_Parametro1"
        '
        'Classe_periferica
        '
        Me.Classe_periferica.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.Classe_periferica.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Classe_periferica.ArrowColor = System.Drawing.Color.Black
        Me.Classe_periferica.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Classe_periferica.BindedControl = Nothing
        Me.Classe_periferica.BorderStyle = CType(0, MTGCComboBox.TipiBordi)
        Me.Classe_periferica.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Classe_periferica.ColumnNum = 2
        Me.Classe_periferica.ColumnWidth = "100; 90"
        Me.Classe_periferica.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Classe_periferica.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Classe_periferica.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Classe_periferica.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Classe_periferica.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Classe_periferica.DisplayMember = "Text"
        Me.Classe_periferica.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Classe_periferica.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Classe_periferica.DropDownForeColor = System.Drawing.Color.Black
        Me.Classe_periferica.DropDownStyle = CType(0, MTGCComboBox.CustomDropDownStyle)
        Me.Classe_periferica.DropDownWidth = 210
        resources.ApplyResources(Me.Classe_periferica, "Classe_periferica")
        Me.Classe_periferica.GridLineColor = System.Drawing.Color.LightGray
        Me.Classe_periferica.GridLineHorizontal = False
        Me.Classe_periferica.GridLineVertical = False
        Me.Classe_periferica.LoadingType = CType(0, MTGCComboBox.CaricamentoCombo)
        Me.Classe_periferica.ManagingFastMouseMoving = True
        Me.Classe_periferica.ManagingFastMouseMovingInterval = 30
        Me.Classe_periferica.Name = "Classe_periferica"
        Me.Classe_periferica.SelectedItem = Nothing
        Me.Classe_periferica.SelectedValue = Nothing
        '
        'Immag_messaggio
        '
        resources.ApplyResources(Me.Immag_messaggio, "Immag_messaggio")
        Me.Immag_messaggio.Image = My.Resources.Resources._Error
        Me.Immag_messaggio.Name = "Immag_messaggio"
        Me.Immag_messaggio.TabStop = False
        '
        'Timer_messaggio
        '
        Me.Timer_messaggio.Interval = 1000
        '
        'InserisciToolStripMenuItem
        '
        Me.InserisciToolStripMenuItem.Name = "InserisciToolStripMenuItem"
        resources.ApplyResources(Me.InserisciToolStripMenuItem, "InserisciToolStripMenuItem")
        '
        'EliminaToolStripMenuItem
        '
        Me.EliminaToolStripMenuItem.Name = "EliminaToolStripMenuItem"
        resources.ApplyResources(Me.EliminaToolStripMenuItem, "EliminaToolStripMenuItem")
        '
        'MappeToolStripMenuItem
        '
        Me.MappeToolStripMenuItem.Name = "MappeToolStripMenuItem"
        resources.ApplyResources(Me.MappeToolStripMenuItem, "MappeToolStripMenuItem")
        '
        'PosizioneToolStripMenuItem
        '
        Me.PosizioneToolStripMenuItem.Name = "PosizioneToolStripMenuItem"
        resources.ApplyResources(Me.PosizioneToolStripMenuItem, "PosizioneToolStripMenuItem")
        '
        'ImmagineToolStripMenuItem
        '
        Me.ImmagineToolStripMenuItem.Name = "ImmagineToolStripMenuItem"
        resources.ApplyResources(Me.ImmagineToolStripMenuItem, "ImmagineToolStripMenuItem")
        '
        'ElencoToolStripMenuItem
        '
        Me.ElencoToolStripMenuItem.Name = "ElencoToolStripMenuItem"
        resources.ApplyResources(Me.ElencoToolStripMenuItem, "ElencoToolStripMenuItem")
        '
        'SalvaToolStripMenuItem
        '
        Me.SalvaToolStripMenuItem.Image = My.Resources.Resources.Save
        resources.ApplyResources(Me.SalvaToolStripMenuItem, "SalvaToolStripMenuItem")
        Me.SalvaToolStripMenuItem.Name = "SalvaToolStripMenuItem"
        '
        'Esci
        '
        Me.Esci.BackColor = System.Drawing.Color.Gainsboro
        Me.Esci.BackgroundImage = My.Resources.Resources.EsciN
        resources.ApplyResources(Me.Esci, "Esci")
        Me.Esci.ForeColor = System.Drawing.Color.Gainsboro
        Me.Esci.Name = "Esci"
        Me.Esci.UseVisualStyleBackColor = False
        '
        'Open_File
        '
        '
        'Chiudi_pannello_sic
        '
        Me.Chiudi_pannello_sic.BackColor = System.Drawing.Color.Gold
        resources.ApplyResources(Me.Chiudi_pannello_sic, "Chiudi_pannello_sic")
        Me.Chiudi_pannello_sic.ForeColor = System.Drawing.Color.Gold
        Me.Chiudi_pannello_sic.Name = "Chiudi_pannello_sic"
        Me.Chiudi_pannello_sic.UseVisualStyleBackColor = False
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Name = "Label33"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Gray
        Me.Label34.Name = "Label34"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.Gray
        Me.Label35.Name = "Label35"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.Gray
        Me.Label36.Name = "Label36"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Gray
        Me.Label32.Name = "Label32"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Name = "Label31"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'Batteria
        '
        Me.Batteria.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Batteria, "Batteria")
        Me.Batteria.Name = "Batteria"
        Me.Batteria.TabStop = False
        '
        'Rete220
        '
        Me.Rete220.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Rete220, "Rete220")
        Me.Rete220.Name = "Rete220"
        Me.Rete220.TabStop = False
        '
        'Relemanomissione
        '
        Me.Relemanomissione.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Relemanomissione, "Relemanomissione")
        Me.Relemanomissione.Name = "Relemanomissione"
        Me.Relemanomissione.TabStop = False
        '
        'ReleAllarme
        '
        Me.ReleAllarme.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ReleAllarme, "ReleAllarme")
        Me.ReleAllarme.Name = "ReleAllarme"
        Me.ReleAllarme.TabStop = False
        '
        'Timer_Manomissione
        '
        Me.Timer_Manomissione.Interval = 500
        '
        'Timer_allarme
        '
        Me.Timer_allarme.Interval = 600
        '
        'Messaggio
        '
        resources.ApplyResources(Me.Messaggio, "Messaggio")
        Me.Messaggio.BackColor = System.Drawing.Color.Transparent
        Me.Messaggio.ForeColor = System.Drawing.Color.Navy
        Me.Messaggio.Name = "Messaggio"
        '
        'Panel_Allarmi
        '
        Me.Panel_Allarmi.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel_Allarmi.Controls.Add(Me.Panel_tecnico_sic)
        Me.Panel_Allarmi.Controls.Add(Me.Dis_Tot)
        Me.Panel_Allarmi.Controls.Add(Me.Ins_Tot)
        Me.Panel_Allarmi.Controls.Add(Me.Rete220)
        Me.Panel_Allarmi.Controls.Add(Me.PictureBox_chiave_sic)
        Me.Panel_Allarmi.Controls.Add(Me.Ricevi_invia_allarmi)
        Me.Panel_Allarmi.Controls.Add(Me.Panel2)
        Me.Panel_Allarmi.Controls.Add(Me.Batteria)
        Me.Panel_Allarmi.Controls.Add(Me.Relemanomissione)
        Me.Panel_Allarmi.Controls.Add(Me.ReleAllarme)
        Me.Panel_Allarmi.Controls.Add(Me.GroupBox_area_1)
        Me.Panel_Allarmi.Controls.Add(Me.GroupBox_area_2)
        resources.ApplyResources(Me.Panel_Allarmi, "Panel_Allarmi")
        Me.Panel_Allarmi.Name = "Panel_Allarmi"
        '
        'Panel_tecnico_sic
        '
        Me.Panel_tecnico_sic.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_tecnico_sic.Controls.Add(Me.Button_invio_sms)
        Me.Panel_tecnico_sic.Controls.Add(Me.TextBox_pwb)
        Me.Panel_tecnico_sic.Controls.Add(Me.Label3)
        Me.Panel_tecnico_sic.Controls.Add(Me.ComboBox_utente_sic)
        Me.Panel_tecnico_sic.Controls.Add(Me.Button_Compila_Etichette)
        Me.Panel_tecnico_sic.Controls.Add(Me.ComboBox_Sms)
        Me.Panel_tecnico_sic.Controls.Add(Me.Label_invio_sms)
        Me.Panel_tecnico_sic.Controls.Add(Me.Label_cambio_code)
        resources.ApplyResources(Me.Panel_tecnico_sic, "Panel_tecnico_sic")
        Me.Panel_tecnico_sic.Name = "Panel_tecnico_sic"
        '
        'Button_invio_sms
        '
        Me.Button_invio_sms.BackColor = System.Drawing.Color.LightSlateGray
        Me.Button_invio_sms.BackgroundImage = My.Resources.Resources.SmsON
        resources.ApplyResources(Me.Button_invio_sms, "Button_invio_sms")
        Me.Button_invio_sms.ForeColor = System.Drawing.Color.SlateGray
        Me.Button_invio_sms.Name = "Button_invio_sms"
        Me.Button_invio_sms.UseVisualStyleBackColor = False
        '
        'TextBox_pwb
        '
        Me.TextBox_pwb.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.TextBox_pwb, "TextBox_pwb")
        Me.TextBox_pwb.Name = "TextBox_pwb"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Name = "Label3"
        '
        'ComboBox_utente_sic
        '
        Me.ComboBox_utente_sic.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ComboBox_utente_sic, "ComboBox_utente_sic")
        Me.ComboBox_utente_sic.FormattingEnabled = True
        Me.ComboBox_utente_sic.Items.AddRange(New Object() {resources.GetString("ComboBox_utente_sic.Items"), resources.GetString("ComboBox_utente_sic.Items1"), resources.GetString("ComboBox_utente_sic.Items2"), resources.GetString("ComboBox_utente_sic.Items3"), resources.GetString("ComboBox_utente_sic.Items4"), resources.GetString("ComboBox_utente_sic.Items5"), resources.GetString("ComboBox_utente_sic.Items6"), resources.GetString("ComboBox_utente_sic.Items7"), resources.GetString("ComboBox_utente_sic.Items8"), resources.GetString("ComboBox_utente_sic.Items9"), resources.GetString("ComboBox_utente_sic.Items10"), resources.GetString("ComboBox_utente_sic.Items11"), resources.GetString("ComboBox_utente_sic.Items12"), resources.GetString("ComboBox_utente_sic.Items13"), resources.GetString("ComboBox_utente_sic.Items14"), resources.GetString("ComboBox_utente_sic.Items15")})
        Me.ComboBox_utente_sic.Name = "ComboBox_utente_sic"
        '
        'Button_Compila_Etichette
        '
        Me.Button_Compila_Etichette.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.Button_Compila_Etichette, "Button_Compila_Etichette")
        Me.Button_Compila_Etichette.ForeColor = System.Drawing.Color.White
        Me.Button_Compila_Etichette.Image = My.Resources.Resources.S_SICUREZZA
        Me.Button_Compila_Etichette.Name = "Button_Compila_Etichette"
        Me.Button_Compila_Etichette.UseVisualStyleBackColor = False
        '
        'ComboBox_Sms
        '
        Me.ComboBox_Sms.BackColor = System.Drawing.Color.SlateGray
        Me.ComboBox_Sms.DropDownWidth = 60
        resources.ApplyResources(Me.ComboBox_Sms, "ComboBox_Sms")
        Me.ComboBox_Sms.FormattingEnabled = True
        Me.ComboBox_Sms.Items.AddRange(New Object() {resources.GetString("ComboBox_Sms.Items"), resources.GetString("ComboBox_Sms.Items1"), resources.GetString("ComboBox_Sms.Items2"), resources.GetString("ComboBox_Sms.Items3"), resources.GetString("ComboBox_Sms.Items4"), resources.GetString("ComboBox_Sms.Items5"), resources.GetString("ComboBox_Sms.Items6"), resources.GetString("ComboBox_Sms.Items7"), resources.GetString("ComboBox_Sms.Items8"), resources.GetString("ComboBox_Sms.Items9"), resources.GetString("ComboBox_Sms.Items10"), resources.GetString("ComboBox_Sms.Items11"), resources.GetString("ComboBox_Sms.Items12"), resources.GetString("ComboBox_Sms.Items13"), resources.GetString("ComboBox_Sms.Items14"), resources.GetString("ComboBox_Sms.Items15"), resources.GetString("ComboBox_Sms.Items16"), resources.GetString("ComboBox_Sms.Items17"), resources.GetString("ComboBox_Sms.Items18"), resources.GetString("ComboBox_Sms.Items19")})
        Me.ComboBox_Sms.Name = "ComboBox_Sms"
        '
        'Label_invio_sms
        '
        resources.ApplyResources(Me.Label_invio_sms, "Label_invio_sms")
        Me.Label_invio_sms.BackColor = System.Drawing.Color.Transparent
        Me.Label_invio_sms.ForeColor = System.Drawing.Color.DimGray
        Me.Label_invio_sms.Name = "Label_invio_sms"
        '
        'Label_cambio_code
        '
        resources.ApplyResources(Me.Label_cambio_code, "Label_cambio_code")
        Me.Label_cambio_code.ForeColor = System.Drawing.Color.DimGray
        Me.Label_cambio_code.Name = "Label_cambio_code"
        '
        'Dis_Tot
        '
        Me.Dis_Tot.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.Dis_Tot, "Dis_Tot")
        Me.Dis_Tot.Image = My.Resources.Resources.KeyAccedioff
        Me.Dis_Tot.Name = "Dis_Tot"
        Me.Dis_Tot.TabStop = False
        '
        'Ins_Tot
        '
        Me.Ins_Tot.BackColor = System.Drawing.Color.LightCoral
        resources.ApplyResources(Me.Ins_Tot, "Ins_Tot")
        Me.Ins_Tot.Image = My.Resources.Resources.KeyAccedi
        Me.Ins_Tot.Name = "Ins_Tot"
        Me.Ins_Tot.TabStop = False
        '
        'PictureBox_chiave_sic
        '
        Me.PictureBox_chiave_sic.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox_chiave_sic, "PictureBox_chiave_sic")
        Me.PictureBox_chiave_sic.Image = My.Resources.Resources.S_INGRANAGGI
        Me.PictureBox_chiave_sic.Name = "PictureBox_chiave_sic"
        Me.PictureBox_chiave_sic.TabStop = False
        '
        'Ricevi_invia_allarmi
        '
        Me.Ricevi_invia_allarmi.BackColor = System.Drawing.Color.Transparent
        Me.Ricevi_invia_allarmi.BackgroundImage = My.Resources.Resources.interroga
        resources.ApplyResources(Me.Ricevi_invia_allarmi, "Ricevi_invia_allarmi")
        Me.Ricevi_invia_allarmi.ForeColor = System.Drawing.Color.DarkGreen
        Me.Ricevi_invia_allarmi.Name = "Ricevi_invia_allarmi"
        Me.Ricevi_invia_allarmi.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gold
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label_ora_allarm)
        Me.Panel2.Controls.Add(Me.Centrale_tipo)
        Me.Panel2.Controls.Add(Me.Chiudi_pannello_sic)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Name = "Label2"
        '
        'Label_ora_allarm
        '
        resources.ApplyResources(Me.Label_ora_allarm, "Label_ora_allarm")
        Me.Label_ora_allarm.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label_ora_allarm.Name = "Label_ora_allarm"
        '
        'Centrale_tipo
        '
        resources.ApplyResources(Me.Centrale_tipo, "Centrale_tipo")
        Me.Centrale_tipo.ForeColor = System.Drawing.Color.DimGray
        Me.Centrale_tipo.Name = "Centrale_tipo"
        '
        'GroupBox_area_1
        '
        Me.GroupBox_area_1.Controls.Add(Me.Label36)
        Me.GroupBox_area_1.Controls.Add(Me.Label35)
        Me.GroupBox_area_1.Controls.Add(Me.Label34)
        Me.GroupBox_area_1.Controls.Add(Me.Label33)
        resources.ApplyResources(Me.GroupBox_area_1, "GroupBox_area_1")
        Me.GroupBox_area_1.Name = "GroupBox_area_1"
        Me.GroupBox_area_1.TabStop = False
        '
        'GroupBox_area_2
        '
        Me.GroupBox_area_2.Controls.Add(Me.Label1)
        Me.GroupBox_area_2.Controls.Add(Me.Label14)
        Me.GroupBox_area_2.Controls.Add(Me.Label31)
        Me.GroupBox_area_2.Controls.Add(Me.Label32)
        resources.ApplyResources(Me.GroupBox_area_2, "GroupBox_area_2")
        Me.GroupBox_area_2.Name = "GroupBox_area_2"
        Me.GroupBox_area_2.TabStop = False
        '
        'Picture_connect
        '
        Me.Picture_connect.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Picture_connect, "Picture_connect")
        Me.Picture_connect.Image = My.Resources.Resources.connessione
        Me.Picture_connect.Name = "Picture_connect"
        Me.Picture_connect.TabStop = False
        '
        'Panel_Periferiche1
        '
        Me.Panel_Periferiche1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel_Periferiche1.Controls.Add(Me.Ricevi_invia_periferiche)
        Me.Panel_Periferiche1.Controls.Add(Me.Label_periferica_test)
        Me.Panel_Periferiche1.Controls.Add(Me.Imag_par1)
        Me.Panel_Periferiche1.Controls.Add(Me.Label_Parametro1)
        Me.Panel_Periferiche1.Controls.Add(Me.Panel3)
        Me.Panel_Periferiche1.Controls.Add(Me.Barra_scan)
        resources.ApplyResources(Me.Panel_Periferiche1, "Panel_Periferiche1")
        Me.Panel_Periferiche1.Name = "Panel_Periferiche1"
        '
        'Ricevi_invia_periferiche
        '
        Me.Ricevi_invia_periferiche.BackColor = System.Drawing.Color.Transparent
        Me.Ricevi_invia_periferiche.BackgroundImage = My.Resources.Resources.interroga
        resources.ApplyResources(Me.Ricevi_invia_periferiche, "Ricevi_invia_periferiche")
        Me.Ricevi_invia_periferiche.ForeColor = System.Drawing.Color.DarkGreen
        Me.Ricevi_invia_periferiche.Name = "Ricevi_invia_periferiche"
        Me.Ricevi_invia_periferiche.UseVisualStyleBackColor = False
        '
        'Label_periferica_test
        '
        resources.ApplyResources(Me.Label_periferica_test, "Label_periferica_test")
        Me.Label_periferica_test.BackColor = System.Drawing.Color.Transparent
        Me.Label_periferica_test.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_periferica_test.ForeColor = System.Drawing.Color.Red
        Me.Label_periferica_test.Name = "Label_periferica_test"
        '
        'Imag_par1
        '
        resources.ApplyResources(Me.Imag_par1, "Imag_par1")
        Me.Imag_par1.Name = "Imag_par1"
        Me.Imag_par1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGreen
        Me.Panel3.Controls.Add(Me.Label_ora_periferica)
        Me.Panel3.Controls.Add(Me.Label_0_Parametro)
        Me.Panel3.Controls.Add(Me.Chiudi_pannello_periferica)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label_ora_periferica
        '
        resources.ApplyResources(Me.Label_ora_periferica, "Label_ora_periferica")
        Me.Label_ora_periferica.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label_ora_periferica.Name = "Label_ora_periferica"
        '
        'Label_0_Parametro
        '
        resources.ApplyResources(Me.Label_0_Parametro, "Label_0_Parametro")
        Me.Label_0_Parametro.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label_0_Parametro.Name = "Label_0_Parametro"
        '
        'Barra_scan
        '
        Me.Barra_scan.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.Barra_scan, "Barra_scan")
        Me.Barra_scan.Name = "Barra_scan"
        Me.Barra_scan.UseWaitCursor = True
        '
        'Mex_comando
        '
        resources.ApplyResources(Me.Mex_comando, "Mex_comando")
        Me.Mex_comando.BackColor = System.Drawing.Color.Transparent
        Me.Mex_comando.ForeColor = System.Drawing.Color.Red
        Me.Mex_comando.Name = "Mex_comando"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.seriale_setup)
        Me.Panel1.Controls.Add(Me.Button_com)
        Me.Panel1.Controls.Add(Me.Immagine_nodo)
        Me.Panel1.Controls.Add(Me.Label_ID_nodo)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label84)
        Me.Panel1.Controls.Add(Me.Button_test_master)
        Me.Panel1.Controls.Add(Me.Button_test_nodo)
        Me.Panel1.Controls.Add(Me.Immag_messaggio)
        Me.Panel1.Controls.Add(Me.Messaggio)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'seriale_setup
        '
        Me.seriale_setup.BackColor = System.Drawing.Color.LightCyan
        Me.seriale_setup.Cursor = System.Windows.Forms.Cursors.Default
        Me.seriale_setup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.seriale_setup.DropDownWidth = 200
        resources.ApplyResources(Me.seriale_setup, "seriale_setup")
        Me.seriale_setup.FormattingEnabled = True
        Me.seriale_setup.Name = "seriale_setup"
        '
        'Button_com
        '
        Me.Button_com.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_com.BackgroundImage = My.Resources.Resources.S_SCENARI
        resources.ApplyResources(Me.Button_com, "Button_com")
        Me.Button_com.Name = "Button_com"
        Me.Button_com.UseVisualStyleBackColor = False
        '
        'Immagine_nodo
        '
        resources.ApplyResources(Me.Immagine_nodo, "Immagine_nodo")
        Me.Immagine_nodo.Image = My.Resources.Resources.connessione
        Me.Immagine_nodo.Name = "Immagine_nodo"
        Me.Immagine_nodo.TabStop = False
        '
        'Label_ID_nodo
        '
        resources.ApplyResources(Me.Label_ID_nodo, "Label_ID_nodo")
        Me.Label_ID_nodo.BackColor = System.Drawing.Color.Gainsboro
        Me.Label_ID_nodo.ForeColor = System.Drawing.Color.Red
        Me.Label_ID_nodo.Name = "Label_ID_nodo"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.vimag_trasp
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label84.Name = "Label84"
        '
        'Button_test_master
        '
        Me.Button_test_master.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.Button_test_master, "Button_test_master")
        Me.Button_test_master.ForeColor = System.Drawing.Color.White
        Me.Button_test_master.Name = "Button_test_master"
        Me.Button_test_master.UseVisualStyleBackColor = False
        '
        'Button_test_nodo
        '
        Me.Button_test_nodo.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.Button_test_nodo, "Button_test_nodo")
        Me.Button_test_nodo.ForeColor = System.Drawing.Color.White
        Me.Button_test_nodo.Name = "Button_test_nodo"
        Me.Button_test_nodo.UseVisualStyleBackColor = False
        '
        'Button_inserisci_nuove
        '
        Me.Button_inserisci_nuove.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Button_inserisci_nuove, "Button_inserisci_nuove")
        Me.Button_inserisci_nuove.ForeColor = System.Drawing.SystemColors.Control
        Me.Button_inserisci_nuove.Name = "Button_inserisci_nuove"
        Me.Button_inserisci_nuove.UseVisualStyleBackColor = False
        '
        'Barra_icone
        '
        Me.Barra_icone.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.Barra_icone, "Barra_icone")
        Me.Barra_icone.Name = "Barra_icone"
        Me.Barra_icone.UseWaitCursor = True
        '
        'Button_elenco
        '
        Me.Button_elenco.BackColor = System.Drawing.Color.DarkGray
        resources.ApplyResources(Me.Button_elenco, "Button_elenco")
        Me.Button_elenco.ForeColor = System.Drawing.Color.Navy
        Me.Button_elenco.Name = "Button_elenco"
        Me.Button_elenco.UseVisualStyleBackColor = False
        '
        'Button_modifica_etichette
        '
        Me.Button_modifica_etichette.BackgroundImage = My.Resources.Resources.Modifica
        resources.ApplyResources(Me.Button_modifica_etichette, "Button_modifica_etichette")
        Me.Button_modifica_etichette.ForeColor = System.Drawing.Color.Navy
        Me.Button_modifica_etichette.Name = "Button_modifica_etichette"
        Me.Button_modifica_etichette.UseVisualStyleBackColor = True
        '
        'InserisciStripMenuItem
        '
        Me.InserisciStripMenuItem.Name = "InserisciStripMenuItem"
        resources.ApplyResources(Me.InserisciStripMenuItem, "InserisciStripMenuItem")
        '
        'EliminaStripMenuItem
        '
        Me.EliminaStripMenuItem.Name = "EliminaStripMenuItem"
        resources.ApplyResources(Me.EliminaStripMenuItem, "EliminaStripMenuItem")
        '
        'MappeStripMenuItem
        '
        Me.MappeStripMenuItem.Name = "MappeStripMenuItem"
        resources.ApplyResources(Me.MappeStripMenuItem, "MappeStripMenuItem")
        '
        'PosizioneStripMenuItem
        '
        Me.PosizioneStripMenuItem.Name = "PosizioneStripMenuItem"
        resources.ApplyResources(Me.PosizioneStripMenuItem, "PosizioneStripMenuItem")
        '
        'ImmagineStripMenuItem
        '
        Me.ImmagineStripMenuItem.Name = "ImmagineStripMenuItem"
        resources.ApplyResources(Me.ImmagineStripMenuItem, "ImmagineStripMenuItem")
        '
        'ElencoStripMenuItem
        '
        Me.ElencoStripMenuItem.Name = "ElencoStripMenuItem"
        resources.ApplyResources(Me.ElencoStripMenuItem, "ElencoStripMenuItem")
        '
        'SalvaStripMenuItem
        '
        Me.SalvaStripMenuItem.Image = My.Resources.Resources.Save
        resources.ApplyResources(Me.SalvaStripMenuItem, "SalvaStripMenuItem")
        Me.SalvaStripMenuItem.Name = "SalvaStripMenuItem"
        '
        'Label_6_Parametro
        '
        resources.ApplyResources(Me.Label_6_Parametro, "Label_6_Parametro")
        Me.Label_6_Parametro.ForeColor = System.Drawing.Color.Red
        Me.Label_6_Parametro.Name = "Label_6_Parametro"
        '
        'Label_5_Parametro
        '
        resources.ApplyResources(Me.Label_5_Parametro, "Label_5_Parametro")
        Me.Label_5_Parametro.ForeColor = System.Drawing.Color.Red
        Me.Label_5_Parametro.Name = "Label_5_Parametro"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label22.Name = "Label22"
        '
        'Label_53_Parametro
        '
        resources.ApplyResources(Me.Label_53_Parametro, "Label_53_Parametro")
        Me.Label_53_Parametro.ForeColor = System.Drawing.Color.Red
        Me.Label_53_Parametro.Name = "Label_53_Parametro"
        '
        'Label_26_Parametro
        '
        resources.ApplyResources(Me.Label_26_Parametro, "Label_26_Parametro")
        Me.Label_26_Parametro.ForeColor = System.Drawing.Color.Red
        Me.Label_26_Parametro.Name = "Label_26_Parametro"
        '
        'Label_4_Parametro
        '
        resources.ApplyResources(Me.Label_4_Parametro, "Label_4_Parametro")
        Me.Label_4_Parametro.ForeColor = System.Drawing.Color.Red
        Me.Label_4_Parametro.Name = "Label_4_Parametro"
        '
        'Label_3_Parametro
        '
        resources.ApplyResources(Me.Label_3_Parametro, "Label_3_Parametro")
        Me.Label_3_Parametro.ForeColor = System.Drawing.Color.Red
        Me.Label_3_Parametro.Name = "Label_3_Parametro"
        '
        'Label_2_Parametro
        '
        resources.ApplyResources(Me.Label_2_Parametro, "Label_2_Parametro")
        Me.Label_2_Parametro.ForeColor = System.Drawing.Color.Red
        Me.Label_2_Parametro.Name = "Label_2_Parametro"
        '
        'Label_1_Parametro
        '
        resources.ApplyResources(Me.Label_1_Parametro, "Label_1_Parametro")
        Me.Label_1_Parametro.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label_1_Parametro.Name = "Label_1_Parametro"
        '
        'Timer_periferica
        '
        Me.Timer_periferica.Interval = 1000
        '
        'Icone
        '
        Me.Icone.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovaPerifericaToolStripMenuItem, Me.PerifericaInElencoToolStripMenuItem})
        Me.Icone.Name = "Icone"
        resources.ApplyResources(Me.Icone, "Icone")
        '
        'NuovaPerifericaToolStripMenuItem
        '
        Me.NuovaPerifericaToolStripMenuItem.Name = "NuovaPerifericaToolStripMenuItem"
        resources.ApplyResources(Me.NuovaPerifericaToolStripMenuItem, "NuovaPerifericaToolStripMenuItem")
        '
        'PerifericaInElencoToolStripMenuItem
        '
        Me.PerifericaInElencoToolStripMenuItem.Name = "PerifericaInElencoToolStripMenuItem"
        resources.ApplyResources(Me.PerifericaInElencoToolStripMenuItem, "PerifericaInElencoToolStripMenuItem")
        '
        'Elimina
        '
        Me.Elimina.Name = "Elimina"
        resources.ApplyResources(Me.Elimina, "Elimina")
        '
        'Mappe
        '
        Me.Mappe.Name = "Mappe"
        resources.ApplyResources(Me.Mappe, "Mappe")
        '
        'Posizionamento
        '
        Me.Posizionamento.Name = "Posizionamento"
        resources.ApplyResources(Me.Posizionamento, "Posizionamento")
        '
        'Immagine
        '
        Me.Immagine.Name = "Immagine"
        resources.ApplyResources(Me.Immagine, "Immagine")
        '
        'Elenco
        '
        Me.Elenco.Name = "Elenco"
        resources.ApplyResources(Me.Elenco, "Elenco")
        '
        'SalvaDati
        '
        Me.SalvaDati.Image = My.Resources.Resources.Save
        resources.ApplyResources(Me.SalvaDati, "SalvaDati")
        Me.SalvaDati.Name = "SalvaDati"
        '
        'Lista_Periferiche
        '
        Me.Lista_Periferiche.AllowUserToAddRows = False
        Me.Lista_Periferiche.AllowUserToDeleteRows = False
        Me.Lista_Periferiche.AllowUserToResizeColumns = False
        Me.Lista_Periferiche.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lista_Periferiche.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Lista_Periferiche.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.Lista_Periferiche.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lista_Periferiche.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Lista_Periferiche.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_Periferiche.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Lista_Periferiche, "Lista_Periferiche")
        Me.Lista_Periferiche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Lista_Periferiche.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lista_Periferiche.DefaultCellStyle = DataGridViewCellStyle3
        Me.Lista_Periferiche.GridColor = System.Drawing.SystemColors.ButtonShadow
        Me.Lista_Periferiche.Name = "Lista_Periferiche"
        Me.Lista_Periferiche.ReadOnly = True
        Me.Lista_Periferiche.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.Lista_Periferiche.RowHeadersVisible = False
        Me.Lista_Periferiche.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Lista_Periferiche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Lista_Periferiche.ShowCellToolTips = False
        '
        'Panel_comandi
        '
        Me.Panel_comandi.BackColor = System.Drawing.Color.LightGray
        Me.Panel_comandi.Controls.Add(Me.Button1)
        Me.Panel_comandi.Controls.Add(Me.Label_tipo)
        Me.Panel_comandi.Controls.Add(Me.Panel_line1)
        Me.Panel_comandi.Controls.Add(Me.Label_periferica_menu)
        Me.Panel_comandi.Controls.Add(Me.Picture_connect)
        Me.Panel_comandi.Controls.Add(Me.Button_test)
        Me.Panel_comandi.Controls.Add(Me.Button_Elimina)
        Me.Panel_comandi.Controls.Add(Me.Button_Azioni)
        Me.Panel_comandi.Controls.Add(Me.Panel_line2)
        resources.ApplyResources(Me.Panel_comandi, "Panel_comandi")
        Me.Panel_comandi.Name = "Panel_comandi"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.ForeColor = System.Drawing.Color.Gainsboro
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label_tipo
        '
        resources.ApplyResources(Me.Label_tipo, "Label_tipo")
        Me.Label_tipo.ForeColor = System.Drawing.Color.Gray
        Me.Label_tipo.Name = "Label_tipo"
        '
        'Panel_line1
        '
        Me.Panel_line1.BackColor = System.Drawing.Color.Lime
        resources.ApplyResources(Me.Panel_line1, "Panel_line1")
        Me.Panel_line1.Name = "Panel_line1"
        '
        'Label_periferica_menu
        '
        resources.ApplyResources(Me.Label_periferica_menu, "Label_periferica_menu")
        Me.Label_periferica_menu.BackColor = System.Drawing.Color.Transparent
        Me.Label_periferica_menu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_periferica_menu.ForeColor = System.Drawing.Color.Red
        Me.Label_periferica_menu.Name = "Label_periferica_menu"
        '
        'Button_test
        '
        resources.ApplyResources(Me.Button_test, "Button_test")
        Me.Button_test.ForeColor = System.Drawing.Color.Green
        Me.Button_test.Image = My.Resources.Resources.S_INGRANAGGI
        Me.Button_test.Name = "Button_test"
        Me.Button_test.UseVisualStyleBackColor = True
        '
        'Button_Elimina
        '
        resources.ApplyResources(Me.Button_Elimina, "Button_Elimina")
        Me.Button_Elimina.ForeColor = System.Drawing.Color.Red
        Me.Button_Elimina.Image = My.Resources.Resources.Delete
        Me.Button_Elimina.Name = "Button_Elimina"
        Me.Button_Elimina.UseVisualStyleBackColor = True
        '
        'Button_Azioni
        '
        Me.Button_Azioni.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.Button_Azioni, "Button_Azioni")
        Me.Button_Azioni.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_Azioni.Image = My.Resources.Resources.Filetx
        Me.Button_Azioni.Name = "Button_Azioni"
        Me.Button_Azioni.UseVisualStyleBackColor = False
        '
        'Panel_line2
        '
        Me.Panel_line2.BackColor = System.Drawing.Color.Lime
        resources.ApplyResources(Me.Panel_line2, "Panel_line2")
        Me.Panel_line2.Name = "Panel_line2"
        '
        'GroupBox_Inserisci_Azioni
        '
        Me.GroupBox_Inserisci_Azioni.BackColor = System.Drawing.Color.LightGray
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
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Modifica_Elim_Azione)
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Panel7)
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
        Me.GroupBox_Inserisci_Azioni.Controls.Add(Me.Label42)
        resources.ApplyResources(Me.GroupBox_Inserisci_Azioni, "GroupBox_Inserisci_Azioni")
        Me.GroupBox_Inserisci_Azioni.ForeColor = System.Drawing.Color.Black
        Me.GroupBox_Inserisci_Azioni.Name = "GroupBox_Inserisci_Azioni"
        Me.GroupBox_Inserisci_Azioni.TabStop = False
        '
        'Text_dato_L_10
        '
        Me.Text_dato_L_10.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_10.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_10, "Text_dato_L_10")
        Me.Text_dato_L_10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_10.Name = "Text_dato_L_10"
        '
        'Text_dato_L_9
        '
        Me.Text_dato_L_9.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_9, "Text_dato_L_9")
        Me.Text_dato_L_9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_9.Name = "Text_dato_L_9"
        '
        'Text_dato_L_8
        '
        Me.Text_dato_L_8.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_8, "Text_dato_L_8")
        Me.Text_dato_L_8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_8.Name = "Text_dato_L_8"
        '
        'Text_dato_L_7
        '
        Me.Text_dato_L_7.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_7, "Text_dato_L_7")
        Me.Text_dato_L_7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_7.Name = "Text_dato_L_7"
        '
        'Text_dato_L_6
        '
        Me.Text_dato_L_6.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_6, "Text_dato_L_6")
        Me.Text_dato_L_6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_6.Name = "Text_dato_L_6"
        '
        'Text_dato_H_10
        '
        Me.Text_dato_H_10.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_10.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_10, "Text_dato_H_10")
        Me.Text_dato_H_10.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_10.Name = "Text_dato_H_10"
        '
        'Text_dato_H_9
        '
        Me.Text_dato_H_9.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_9, "Text_dato_H_9")
        Me.Text_dato_H_9.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_9.Name = "Text_dato_H_9"
        '
        'Text_dato_H_8
        '
        Me.Text_dato_H_8.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_8, "Text_dato_H_8")
        Me.Text_dato_H_8.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_8.Name = "Text_dato_H_8"
        '
        'Text_dato_H_7
        '
        Me.Text_dato_H_7.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_7, "Text_dato_H_7")
        Me.Text_dato_H_7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_7.Name = "Text_dato_H_7"
        '
        'Text_dato_H_6
        '
        Me.Text_dato_H_6.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_6, "Text_dato_H_6")
        Me.Text_dato_H_6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_6.Name = "Text_dato_H_6"
        '
        'Text_perif_10
        '
        Me.Text_perif_10.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_10.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_10, "Text_perif_10")
        Me.Text_perif_10.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_10.Name = "Text_perif_10"
        Me.Text_perif_10.ReadOnly = True
        Me.Text_perif_10.Tag = ""
        '
        'Text_perif_9
        '
        Me.Text_perif_9.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_9, "Text_perif_9")
        Me.Text_perif_9.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_9.Name = "Text_perif_9"
        Me.Text_perif_9.ReadOnly = True
        Me.Text_perif_9.Tag = ""
        '
        'Text_perif_8
        '
        Me.Text_perif_8.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_8, "Text_perif_8")
        Me.Text_perif_8.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_8.Name = "Text_perif_8"
        Me.Text_perif_8.ReadOnly = True
        Me.Text_perif_8.Tag = ""
        '
        'Text_perif_7
        '
        Me.Text_perif_7.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_7, "Text_perif_7")
        Me.Text_perif_7.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_7.Name = "Text_perif_7"
        Me.Text_perif_7.ReadOnly = True
        Me.Text_perif_7.Tag = ""
        '
        'Text_perif_6
        '
        Me.Text_perif_6.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_6, "Text_perif_6")
        Me.Text_perif_6.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_6.Name = "Text_perif_6"
        Me.Text_perif_6.ReadOnly = True
        Me.Text_perif_6.Tag = ""
        '
        'Text_nodo_10
        '
        Me.Text_nodo_10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_10.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_10, "Text_nodo_10")
        Me.Text_nodo_10.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_10.Name = "Text_nodo_10"
        Me.Text_nodo_10.ReadOnly = True
        '
        'Text_nodo_9
        '
        Me.Text_nodo_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_9, "Text_nodo_9")
        Me.Text_nodo_9.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_9.Name = "Text_nodo_9"
        Me.Text_nodo_9.ReadOnly = True
        '
        'Text_nodo_8
        '
        Me.Text_nodo_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_8, "Text_nodo_8")
        Me.Text_nodo_8.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_8.Name = "Text_nodo_8"
        Me.Text_nodo_8.ReadOnly = True
        '
        'Text_nodo_7
        '
        Me.Text_nodo_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_7, "Text_nodo_7")
        Me.Text_nodo_7.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_7.Name = "Text_nodo_7"
        Me.Text_nodo_7.ReadOnly = True
        '
        'Text_nodo_6
        '
        Me.Text_nodo_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_6, "Text_nodo_6")
        Me.Text_nodo_6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_6.Name = "Text_nodo_6"
        Me.Text_nodo_6.ReadOnly = True
        '
        'Button_AZ10
        '
        Me.Button_AZ10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ10, "Button_AZ10")
        Me.Button_AZ10.ForeColor = System.Drawing.Color.White
        Me.Button_AZ10.Name = "Button_AZ10"
        Me.Button_AZ10.UseVisualStyleBackColor = False
        '
        'Button_AZ9
        '
        Me.Button_AZ9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ9, "Button_AZ9")
        Me.Button_AZ9.ForeColor = System.Drawing.Color.White
        Me.Button_AZ9.Name = "Button_AZ9"
        Me.Button_AZ9.UseVisualStyleBackColor = False
        '
        'Button_AZ8
        '
        Me.Button_AZ8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ8, "Button_AZ8")
        Me.Button_AZ8.ForeColor = System.Drawing.Color.White
        Me.Button_AZ8.Name = "Button_AZ8"
        Me.Button_AZ8.UseVisualStyleBackColor = False
        '
        'Button_AZ7
        '
        Me.Button_AZ7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ7, "Button_AZ7")
        Me.Button_AZ7.ForeColor = System.Drawing.Color.White
        Me.Button_AZ7.Name = "Button_AZ7"
        Me.Button_AZ7.UseVisualStyleBackColor = False
        '
        'Button_AZ6
        '
        Me.Button_AZ6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ6, "Button_AZ6")
        Me.Button_AZ6.ForeColor = System.Drawing.Color.White
        Me.Button_AZ6.Name = "Button_AZ6"
        Me.Button_AZ6.UseVisualStyleBackColor = False
        '
        'Modifica_Elim_Azione
        '
        Me.Modifica_Elim_Azione.BackgroundImage = My.Resources.Resources.Nuovo
        resources.ApplyResources(Me.Modifica_Elim_Azione, "Modifica_Elim_Azione")
        Me.Modifica_Elim_Azione.Name = "Modifica_Elim_Azione"
        Me.Modifica_Elim_Azione.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Panel7.Controls.Add(Me.Label_tipoper_azioni)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.Label_periferica_azioni)
        Me.Panel7.Controls.Add(Me.Chiudi_azioni)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        '
        'Label_tipoper_azioni
        '
        resources.ApplyResources(Me.Label_tipoper_azioni, "Label_tipoper_azioni")
        Me.Label_tipoper_azioni.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label_tipoper_azioni.Name = "Label_tipoper_azioni"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label9.Name = "Label9"
        '
        'Label_periferica_azioni
        '
        resources.ApplyResources(Me.Label_periferica_azioni, "Label_periferica_azioni")
        Me.Label_periferica_azioni.BackColor = System.Drawing.Color.Transparent
        Me.Label_periferica_azioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_periferica_azioni.ForeColor = System.Drawing.Color.Red
        Me.Label_periferica_azioni.Name = "Label_periferica_azioni"
        '
        'Chiudi_azioni
        '
        Me.Chiudi_azioni.BackColor = System.Drawing.Color.MediumSeaGreen
        resources.ApplyResources(Me.Chiudi_azioni, "Chiudi_azioni")
        Me.Chiudi_azioni.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.Chiudi_azioni.Name = "Chiudi_azioni"
        Me.Chiudi_azioni.UseVisualStyleBackColor = False
        '
        'Sal_Elim_Azione
        '
        Me.Sal_Elim_Azione.BackgroundImage = My.Resources.Resources.Save
        resources.ApplyResources(Me.Sal_Elim_Azione, "Sal_Elim_Azione")
        Me.Sal_Elim_Azione.Name = "Sal_Elim_Azione"
        Me.Sal_Elim_Azione.UseVisualStyleBackColor = True
        '
        'Text_dato_H_5
        '
        Me.Text_dato_H_5.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_5, "Text_dato_H_5")
        Me.Text_dato_H_5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_5.Name = "Text_dato_H_5"
        '
        'Text_dato_H_4
        '
        Me.Text_dato_H_4.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_4, "Text_dato_H_4")
        Me.Text_dato_H_4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_4.Name = "Text_dato_H_4"
        '
        'Text_dato_H_3
        '
        Me.Text_dato_H_3.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_3, "Text_dato_H_3")
        Me.Text_dato_H_3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_3.Name = "Text_dato_H_3"
        '
        'Text_dato_H_2
        '
        Me.Text_dato_H_2.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_2, "Text_dato_H_2")
        Me.Text_dato_H_2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_2.Name = "Text_dato_H_2"
        '
        'Text_dato_H_1
        '
        Me.Text_dato_H_1.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_H_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_H_1, "Text_dato_H_1")
        Me.Text_dato_H_1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_1.Name = "Text_dato_H_1"
        '
        'Text_dato_L_5
        '
        Me.Text_dato_L_5.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_5, "Text_dato_L_5")
        Me.Text_dato_L_5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_5.Name = "Text_dato_L_5"
        '
        'Text_dato_L_4
        '
        Me.Text_dato_L_4.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_4, "Text_dato_L_4")
        Me.Text_dato_L_4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_4.Name = "Text_dato_L_4"
        '
        'Text_dato_L_3
        '
        Me.Text_dato_L_3.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_3, "Text_dato_L_3")
        Me.Text_dato_L_3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_3.Name = "Text_dato_L_3"
        '
        'Text_dato_L_2
        '
        Me.Text_dato_L_2.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_2, "Text_dato_L_2")
        Me.Text_dato_L_2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_2.Name = "Text_dato_L_2"
        '
        'Text_dato_L_1
        '
        Me.Text_dato_L_1.BackColor = System.Drawing.Color.Gainsboro
        Me.Text_dato_L_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_dato_L_1, "Text_dato_L_1")
        Me.Text_dato_L_1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_1.Name = "Text_dato_L_1"
        '
        'Text_perif_5
        '
        Me.Text_perif_5.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_5, "Text_perif_5")
        Me.Text_perif_5.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_5.Name = "Text_perif_5"
        Me.Text_perif_5.ReadOnly = True
        Me.Text_perif_5.Tag = ""
        '
        'Text_perif_4
        '
        Me.Text_perif_4.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_4, "Text_perif_4")
        Me.Text_perif_4.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_4.Name = "Text_perif_4"
        Me.Text_perif_4.ReadOnly = True
        Me.Text_perif_4.Tag = ""
        '
        'Text_perif_3
        '
        Me.Text_perif_3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_3, "Text_perif_3")
        Me.Text_perif_3.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_3.Name = "Text_perif_3"
        Me.Text_perif_3.ReadOnly = True
        Me.Text_perif_3.Tag = ""
        '
        'Text_perif_2
        '
        Me.Text_perif_2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_2, "Text_perif_2")
        Me.Text_perif_2.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_2.Name = "Text_perif_2"
        Me.Text_perif_2.ReadOnly = True
        Me.Text_perif_2.Tag = ""
        '
        'Text_perif_1
        '
        Me.Text_perif_1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Text_perif_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_perif_1, "Text_perif_1")
        Me.Text_perif_1.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_1.Name = "Text_perif_1"
        Me.Text_perif_1.ReadOnly = True
        Me.Text_perif_1.Tag = ""
        '
        'Text_nodo_5
        '
        Me.Text_nodo_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_5, "Text_nodo_5")
        Me.Text_nodo_5.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_5.Name = "Text_nodo_5"
        Me.Text_nodo_5.ReadOnly = True
        '
        'Text_nodo_4
        '
        Me.Text_nodo_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_4, "Text_nodo_4")
        Me.Text_nodo_4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_4.Name = "Text_nodo_4"
        Me.Text_nodo_4.ReadOnly = True
        '
        'Text_nodo_3
        '
        Me.Text_nodo_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_3, "Text_nodo_3")
        Me.Text_nodo_3.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_3.Name = "Text_nodo_3"
        Me.Text_nodo_3.ReadOnly = True
        '
        'Text_nodo_2
        '
        Me.Text_nodo_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_2, "Text_nodo_2")
        Me.Text_nodo_2.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_2.Name = "Text_nodo_2"
        Me.Text_nodo_2.ReadOnly = True
        '
        'Text_nodo_1
        '
        Me.Text_nodo_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.Text_nodo_1, "Text_nodo_1")
        Me.Text_nodo_1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_1.Name = "Text_nodo_1"
        Me.Text_nodo_1.ReadOnly = True
        '
        'Button_AZ5
        '
        Me.Button_AZ5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ5, "Button_AZ5")
        Me.Button_AZ5.ForeColor = System.Drawing.Color.White
        Me.Button_AZ5.Name = "Button_AZ5"
        Me.Button_AZ5.UseVisualStyleBackColor = False
        '
        'Button_AZ4
        '
        Me.Button_AZ4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ4, "Button_AZ4")
        Me.Button_AZ4.ForeColor = System.Drawing.Color.White
        Me.Button_AZ4.Name = "Button_AZ4"
        Me.Button_AZ4.UseVisualStyleBackColor = False
        '
        'Button_AZ3
        '
        Me.Button_AZ3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ3, "Button_AZ3")
        Me.Button_AZ3.ForeColor = System.Drawing.Color.White
        Me.Button_AZ3.Name = "Button_AZ3"
        Me.Button_AZ3.UseVisualStyleBackColor = False
        '
        'Button_AZ2
        '
        Me.Button_AZ2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ2, "Button_AZ2")
        Me.Button_AZ2.ForeColor = System.Drawing.Color.White
        Me.Button_AZ2.Name = "Button_AZ2"
        Me.Button_AZ2.UseVisualStyleBackColor = False
        '
        'Button_AZ1
        '
        Me.Button_AZ1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Button_AZ1, "Button_AZ1")
        Me.Button_AZ1.ForeColor = System.Drawing.Color.White
        Me.Button_AZ1.Name = "Button_AZ1"
        Me.Button_AZ1.UseVisualStyleBackColor = False
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.Gray
        Me.Label39.Name = "Label39"
        '
        'Periferica_Edit1
        '
        Me.Periferica_Edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit1.ArrowColor = System.Drawing.Color.Black
        Me.Periferica_Edit1.BindedControl = Nothing
        Me.Periferica_Edit1.BorderStyle = CType(0, MTGCComboBox.TipiBordi)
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
        Me.Periferica_Edit1.DropDownStyle = CType(0, MTGCComboBox.CustomDropDownStyle)
        Me.Periferica_Edit1.DropDownWidth = 400
        resources.ApplyResources(Me.Periferica_Edit1, "Periferica_Edit1")
        Me.Periferica_Edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Periferica_Edit1.GridLineHorizontal = False
        Me.Periferica_Edit1.GridLineVertical = False
        Me.Periferica_Edit1.LoadingType = CType(0, MTGCComboBox.CaricamentoCombo)
        Me.Periferica_Edit1.ManagingFastMouseMoving = True
        Me.Periferica_Edit1.ManagingFastMouseMovingInterval = 30
        Me.Periferica_Edit1.Name = "Periferica_Edit1"
        Me.Periferica_Edit1.SelectedItem = Nothing
        Me.Periferica_Edit1.SelectedValue = Nothing
        '
        'Nodo_edit1
        '
        Me.Nodo_edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodo_edit1.ArrowColor = System.Drawing.Color.DeepSkyBlue
        Me.Nodo_edit1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Nodo_edit1.BindedControl = Nothing
        Me.Nodo_edit1.BorderStyle = CType(0, MTGCComboBox.TipiBordi)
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
        Me.Nodo_edit1.DropDownStyle = CType(0, MTGCComboBox.CustomDropDownStyle)
        Me.Nodo_edit1.DropDownWidth = 295
        resources.ApplyResources(Me.Nodo_edit1, "Nodo_edit1")
        Me.Nodo_edit1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Nodo_edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Nodo_edit1.GridLineHorizontal = False
        Me.Nodo_edit1.GridLineVertical = False
        Me.Nodo_edit1.LoadingType = CType(0, MTGCComboBox.CaricamentoCombo)
        Me.Nodo_edit1.ManagingFastMouseMoving = True
        Me.Nodo_edit1.ManagingFastMouseMovingInterval = 30
        Me.Nodo_edit1.Name = "Nodo_edit1"
        Me.Nodo_edit1.SelectedItem = Nothing
        Me.Nodo_edit1.SelectedValue = Nothing
        '
        'Dato_H_Edit1
        '
        Me.Dato_H_Edit1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.Dato_H_Edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit1.ArrowColor = System.Drawing.Color.Black
        Me.Dato_H_Edit1.BindedControl = Nothing
        Me.Dato_H_Edit1.BorderStyle = CType(0, MTGCComboBox.TipiBordi)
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
        Me.Dato_H_Edit1.DropDownStyle = CType(0, MTGCComboBox.CustomDropDownStyle)
        Me.Dato_H_Edit1.DropDownWidth = 350
        resources.ApplyResources(Me.Dato_H_Edit1, "Dato_H_Edit1")
        Me.Dato_H_Edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Dato_H_Edit1.GridLineHorizontal = False
        Me.Dato_H_Edit1.GridLineVertical = False
        Me.Dato_H_Edit1.LoadingType = CType(0, MTGCComboBox.CaricamentoCombo)
        Me.Dato_H_Edit1.ManagingFastMouseMoving = True
        Me.Dato_H_Edit1.ManagingFastMouseMovingInterval = 30
        Me.Dato_H_Edit1.Name = "Dato_H_Edit1"
        Me.Dato_H_Edit1.SelectedItem = Nothing
        Me.Dato_H_Edit1.SelectedValue = Nothing
        '
        'Dato_L_Edit1
        '
        Me.Dato_L_Edit1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.Dato_L_Edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit1.ArrowColor = System.Drawing.Color.Black
        Me.Dato_L_Edit1.BindedControl = Nothing
        Me.Dato_L_Edit1.BorderStyle = CType(0, MTGCComboBox.TipiBordi)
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
        Me.Dato_L_Edit1.DropDownStyle = CType(0, MTGCComboBox.CustomDropDownStyle)
        Me.Dato_L_Edit1.DropDownWidth = 210
        resources.ApplyResources(Me.Dato_L_Edit1, "Dato_L_Edit1")
        Me.Dato_L_Edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Dato_L_Edit1.GridLineHorizontal = False
        Me.Dato_L_Edit1.GridLineVertical = False
        Me.Dato_L_Edit1.LoadingType = CType(0, MTGCComboBox.CaricamentoCombo)
        Me.Dato_L_Edit1.ManagingFastMouseMoving = True
        Me.Dato_L_Edit1.ManagingFastMouseMovingInterval = 30
        Me.Dato_L_Edit1.Name = "Dato_L_Edit1"
        Me.Dato_L_Edit1.SelectedItem = Nothing
        Me.Dato_L_Edit1.SelectedValue = Nothing
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.Gray
        Me.Label40.Name = "Label40"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.Gray
        Me.Label41.Name = "Label41"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.Gray
        Me.Label42.Name = "Label42"
        '
        'LineaOR
        '
        Me.LineaOR.BackColor = System.Drawing.Color.Lime
        resources.ApplyResources(Me.LineaOR, "LineaOR")
        Me.LineaOR.Name = "LineaOR"
        '
        'LineaVER
        '
        Me.LineaVER.BackColor = System.Drawing.Color.Lime
        resources.ApplyResources(Me.LineaVER, "LineaVER")
        Me.LineaVER.Name = "LineaVER"
        '
        'GroupBox_periferiche_elenco
        '
        Me.GroupBox_periferiche_elenco.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox_periferiche_elenco.Controls.Add(Me.Button_modifica_etichette)
        Me.GroupBox_periferiche_elenco.Controls.Add(Me.Button_salva_etichette)
        Me.GroupBox_periferiche_elenco.Controls.Add(Me.Lista_Periferiche)
        Me.GroupBox_periferiche_elenco.Controls.Add(Me.Chiudi_elenco_perif)
        Me.GroupBox_periferiche_elenco.Controls.Add(Me.Lista_Comandi)
        resources.ApplyResources(Me.GroupBox_periferiche_elenco, "GroupBox_periferiche_elenco")
        Me.GroupBox_periferiche_elenco.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.GroupBox_periferiche_elenco.Name = "GroupBox_periferiche_elenco"
        Me.GroupBox_periferiche_elenco.TabStop = False
        '
        'Button_salva_etichette
        '
        Me.Button_salva_etichette.BackgroundImage = My.Resources.Resources.Save
        resources.ApplyResources(Me.Button_salva_etichette, "Button_salva_etichette")
        Me.Button_salva_etichette.Name = "Button_salva_etichette"
        Me.Button_salva_etichette.UseVisualStyleBackColor = True
        '
        'Chiudi_elenco_perif
        '
        Me.Chiudi_elenco_perif.BackColor = System.Drawing.Color.Gainsboro
        Me.Chiudi_elenco_perif.BackgroundImage = My.Resources.Resources.EsciN
        resources.ApplyResources(Me.Chiudi_elenco_perif, "Chiudi_elenco_perif")
        Me.Chiudi_elenco_perif.ForeColor = System.Drawing.Color.Gainsboro
        Me.Chiudi_elenco_perif.Name = "Chiudi_elenco_perif"
        Me.Chiudi_elenco_perif.UseVisualStyleBackColor = False
        '
        'Panel_Periferiche7
        '
        Me.Panel_Periferiche7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel_Periferiche7.Controls.Add(Me.Label4)
        Me.Panel_Periferiche7.Controls.Add(Me.Label_Parametro7A)
        Me.Panel_Periferiche7.Controls.Add(Me.Group_comand)
        Me.Panel_Periferiche7.Controls.Add(Me.Sostituisci_ID)
        Me.Panel_Periferiche7.Controls.Add(Me.Cambia_ID_elenco)
        Me.Panel_Periferiche7.Controls.Add(Me.Label43)
        Me.Panel_Periferiche7.Controls.Add(Me.Label44)
        Me.Panel_Periferiche7.Controls.Add(Me.Label45)
        Me.Panel_Periferiche7.Controls.Add(Me.Label46)
        Me.Panel_Periferiche7.Controls.Add(Me.Label_1_invio_avanz)
        Me.Panel_Periferiche7.Controls.Add(Me.Stop_scansione)
        Me.Panel_Periferiche7.Controls.Add(Me.Reset_ID_Periferica)
        Me.Panel_Periferiche7.Controls.Add(Me.Cambia_ID_Periferica)
        Me.Panel_Periferiche7.Controls.Add(Me.Rileva_Periferiche)
        Me.Panel_Periferiche7.Controls.Add(Me.Label_Parametro6A)
        Me.Panel_Periferiche7.Controls.Add(Me.Label_Parametro4A)
        Me.Panel_Periferiche7.Controls.Add(Me.Label_Parametro5A)
        Me.Panel_Periferiche7.Controls.Add(Me.Label_Parametro3A)
        Me.Panel_Periferiche7.Controls.Add(Me.Label_Parametro2A)
        Me.Panel_Periferiche7.Controls.Add(Me.Rileva_Periferiche_tipo)
        resources.ApplyResources(Me.Panel_Periferiche7, "Panel_Periferiche7")
        Me.Panel_Periferiche7.Name = "Panel_Periferiche7"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Name = "Label4"
        '
        'Label_Parametro7A
        '
        resources.ApplyResources(Me.Label_Parametro7A, "Label_Parametro7A")
        Me.Label_Parametro7A.ForeColor = System.Drawing.Color.Black
        Me.Label_Parametro7A.Name = "Label_Parametro7A"
        '
        'Group_comand
        '
        Me.Group_comand.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Group_comand.Controls.Add(Me.Mex_comando)
        Me.Group_comand.Controls.Add(Me.Dato_H_Edit_Test)
        Me.Group_comand.Controls.Add(Me.Dato_L_Edit_Test)
        resources.ApplyResources(Me.Group_comand, "Group_comand")
        Me.Group_comand.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Group_comand.Name = "Group_comand"
        Me.Group_comand.TabStop = False
        '
        'Dato_H_Edit_Test
        '
        Me.Dato_H_Edit_Test.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.Dato_H_Edit_Test.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit_Test.ArrowColor = System.Drawing.Color.Black
        Me.Dato_H_Edit_Test.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Dato_H_Edit_Test.BindedControl = Nothing
        Me.Dato_H_Edit_Test.BorderStyle = CType(0, MTGCComboBox.TipiBordi)
        Me.Dato_H_Edit_Test.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Dato_H_Edit_Test.ColumnNum = 3
        Me.Dato_H_Edit_Test.ColumnWidth = "100; 30; 250"
        Me.Dato_H_Edit_Test.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit_Test.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Dato_H_Edit_Test.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit_Test.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Dato_H_Edit_Test.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Dato_H_Edit_Test.DisplayMember = "Text"
        Me.Dato_H_Edit_Test.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Dato_H_Edit_Test.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Dato_H_Edit_Test.DropDownForeColor = System.Drawing.Color.Black
        Me.Dato_H_Edit_Test.DropDownStyle = CType(1, MTGCComboBox.CustomDropDownStyle)
        Me.Dato_H_Edit_Test.DropDownWidth = 400
        resources.ApplyResources(Me.Dato_H_Edit_Test, "Dato_H_Edit_Test")
        Me.Dato_H_Edit_Test.GridLineColor = System.Drawing.Color.LightGray
        Me.Dato_H_Edit_Test.GridLineHorizontal = False
        Me.Dato_H_Edit_Test.GridLineVertical = False
        Me.Dato_H_Edit_Test.LoadingType = CType(0, MTGCComboBox.CaricamentoCombo)
        Me.Dato_H_Edit_Test.ManagingFastMouseMoving = True
        Me.Dato_H_Edit_Test.ManagingFastMouseMovingInterval = 30
        Me.Dato_H_Edit_Test.Name = "Dato_H_Edit_Test"
        Me.Dato_H_Edit_Test.SelectedItem = Nothing
        Me.Dato_H_Edit_Test.SelectedValue = Nothing
        '
        'Dato_L_Edit_Test
        '
        Me.Dato_L_Edit_Test.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit_Test.ArrowColor = System.Drawing.Color.Black
        Me.Dato_L_Edit_Test.BindedControl = Nothing
        Me.Dato_L_Edit_Test.BorderStyle = CType(0, MTGCComboBox.TipiBordi)
        Me.Dato_L_Edit_Test.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Dato_L_Edit_Test.ColumnNum = 2
        Me.Dato_L_Edit_Test.ColumnWidth = "100; 180"
        Me.Dato_L_Edit_Test.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit_Test.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Dato_L_Edit_Test.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit_Test.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Dato_L_Edit_Test.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Dato_L_Edit_Test.DisplayMember = "Text"
        Me.Dato_L_Edit_Test.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Dato_L_Edit_Test.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Dato_L_Edit_Test.DropDownForeColor = System.Drawing.Color.Black
        Me.Dato_L_Edit_Test.DropDownStyle = CType(1, MTGCComboBox.CustomDropDownStyle)
        Me.Dato_L_Edit_Test.DropDownWidth = 300
        resources.ApplyResources(Me.Dato_L_Edit_Test, "Dato_L_Edit_Test")
        Me.Dato_L_Edit_Test.GridLineColor = System.Drawing.Color.LightGray
        Me.Dato_L_Edit_Test.GridLineHorizontal = False
        Me.Dato_L_Edit_Test.GridLineVertical = False
        Me.Dato_L_Edit_Test.LoadingType = CType(0, MTGCComboBox.CaricamentoCombo)
        Me.Dato_L_Edit_Test.ManagingFastMouseMoving = True
        Me.Dato_L_Edit_Test.ManagingFastMouseMovingInterval = 30
        Me.Dato_L_Edit_Test.Name = "Dato_L_Edit_Test"
        Me.Dato_L_Edit_Test.SelectedItem = Nothing
        Me.Dato_L_Edit_Test.SelectedValue = Nothing
        '
        'Sostituisci_ID
        '
        Me.Sostituisci_ID.BackColor = System.Drawing.Color.LimeGreen
        resources.ApplyResources(Me.Sostituisci_ID, "Sostituisci_ID")
        Me.Sostituisci_ID.ForeColor = System.Drawing.Color.White
        Me.Sostituisci_ID.Name = "Sostituisci_ID"
        Me.Sostituisci_ID.UseVisualStyleBackColor = False
        '
        'Cambia_ID_elenco
        '
        Me.Cambia_ID_elenco.BackColor = System.Drawing.Color.SpringGreen
        resources.ApplyResources(Me.Cambia_ID_elenco, "Cambia_ID_elenco")
        Me.Cambia_ID_elenco.ForeColor = System.Drawing.Color.DimGray
        Me.Cambia_ID_elenco.Name = "Cambia_ID_elenco"
        Me.Cambia_ID_elenco.UseVisualStyleBackColor = False
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label43.Name = "Label43"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label44.Name = "Label44"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label45.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label45.Name = "Label45"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label46.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label46.Name = "Label46"
        '
        'Label_1_invio_avanz
        '
        resources.ApplyResources(Me.Label_1_invio_avanz, "Label_1_invio_avanz")
        Me.Label_1_invio_avanz.BackColor = System.Drawing.Color.Silver
        Me.Label_1_invio_avanz.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_1_invio_avanz.Name = "Label_1_invio_avanz"
        '
        'Stop_scansione
        '
        Me.Stop_scansione.BackColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Stop_scansione, "Stop_scansione")
        Me.Stop_scansione.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Stop_scansione.Name = "Stop_scansione"
        Me.Stop_scansione.UseVisualStyleBackColor = False
        '
        'Reset_ID_Periferica
        '
        Me.Reset_ID_Periferica.BackColor = System.Drawing.Color.DarkOrange
        resources.ApplyResources(Me.Reset_ID_Periferica, "Reset_ID_Periferica")
        Me.Reset_ID_Periferica.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Reset_ID_Periferica.Name = "Reset_ID_Periferica"
        Me.Reset_ID_Periferica.UseVisualStyleBackColor = False
        '
        'Cambia_ID_Periferica
        '
        Me.Cambia_ID_Periferica.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.Cambia_ID_Periferica, "Cambia_ID_Periferica")
        Me.Cambia_ID_Periferica.ForeColor = System.Drawing.Color.ForestGreen
        Me.Cambia_ID_Periferica.Name = "Cambia_ID_Periferica"
        Me.Cambia_ID_Periferica.UseVisualStyleBackColor = False
        '
        'Rileva_Periferiche
        '
        Me.Rileva_Periferiche.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Rileva_Periferiche, "Rileva_Periferiche")
        Me.Rileva_Periferiche.ForeColor = System.Drawing.Color.DarkGreen
        Me.Rileva_Periferiche.Name = "Rileva_Periferiche"
        Me.Rileva_Periferiche.UseVisualStyleBackColor = False
        '
        'Label_Parametro6A
        '
        resources.ApplyResources(Me.Label_Parametro6A, "Label_Parametro6A")
        Me.Label_Parametro6A.ForeColor = System.Drawing.Color.Black
        Me.Label_Parametro6A.Name = "Label_Parametro6A"
        '
        'Label_Parametro4A
        '
        resources.ApplyResources(Me.Label_Parametro4A, "Label_Parametro4A")
        Me.Label_Parametro4A.ForeColor = System.Drawing.Color.Black
        Me.Label_Parametro4A.Name = "Label_Parametro4A"
        '
        'Label_Parametro5A
        '
        resources.ApplyResources(Me.Label_Parametro5A, "Label_Parametro5A")
        Me.Label_Parametro5A.ForeColor = System.Drawing.Color.Black
        Me.Label_Parametro5A.Name = "Label_Parametro5A"
        '
        'Label_Parametro3A
        '
        resources.ApplyResources(Me.Label_Parametro3A, "Label_Parametro3A")
        Me.Label_Parametro3A.ForeColor = System.Drawing.Color.Black
        Me.Label_Parametro3A.Name = "Label_Parametro3A"
        '
        'Label_Parametro2A
        '
        resources.ApplyResources(Me.Label_Parametro2A, "Label_Parametro2A")
        Me.Label_Parametro2A.ForeColor = System.Drawing.Color.Black
        Me.Label_Parametro2A.Name = "Label_Parametro2A"
        '
        'Rileva_Periferiche_tipo
        '
        Me.Rileva_Periferiche_tipo.BackColor = System.Drawing.Color.GreenYellow
        resources.ApplyResources(Me.Rileva_Periferiche_tipo, "Rileva_Periferiche_tipo")
        Me.Rileva_Periferiche_tipo.ForeColor = System.Drawing.Color.DarkGreen
        Me.Rileva_Periferiche_tipo.Name = "Rileva_Periferiche_tipo"
        Me.Rileva_Periferiche_tipo.UseVisualStyleBackColor = False
        '
        'Timer_Assegna_ID_Periferiche
        '
        Me.Timer_Assegna_ID_Periferiche.Interval = 5000
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Controls.Add(Me.Label48)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Name = "Label48"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightGray
        Me.Panel6.Controls.Add(Me.Button_riduci)
        Me.Panel6.Controls.Add(Me.ParametriSW)
        Me.Panel6.Controls.Add(Me.Button_inserisci_nuove)
        Me.Panel6.Controls.Add(Me.Barra_icone)
        Me.Panel6.Controls.Add(Me.Button_elenco)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'Button_riduci
        '
        Me.Button_riduci.BackColor = System.Drawing.Color.Gainsboro
        Me.Button_riduci.BackgroundImage = My.Resources.Resources.RiduciSchermo
        resources.ApplyResources(Me.Button_riduci, "Button_riduci")
        Me.Button_riduci.ForeColor = System.Drawing.Color.Gainsboro
        Me.Button_riduci.Name = "Button_riduci"
        Me.Button_riduci.UseVisualStyleBackColor = False
        '
        'ParametriSW
        '
        Me.ParametriSW.BackColor = System.Drawing.Color.Gainsboro
        Me.ParametriSW.BackgroundImage = My.Resources.Resources.S_INGRANAGGI
        resources.ApplyResources(Me.ParametriSW, "ParametriSW")
        Me.ParametriSW.ForeColor = System.Drawing.Color.Gainsboro
        Me.ParametriSW.Name = "ParametriSW"
        Me.ParametriSW.UseVisualStyleBackColor = False
        '
        'Timer_pulsante_comando
        '
        '
        'DatiDataSet
        '
        Me.DatiDataSet.DataSetName = "DatiDataSet"
        Me.DatiDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PerifericheTableAdapter
        '
        Me.PerifericheTableAdapter.ClearBeforeFill = True
        '
        'Periferiche_BindingSource
        '
        Me.Periferiche_BindingSource.DataMember = "Periferiche"
        Me.Periferiche_BindingSource.DataSource = Me.DatiDataSet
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
        'Ingressi_ALL_BindingSource
        '
        Me.Ingressi_ALL_BindingSource.DataMember = "Sicurezza_Ingressi"
        Me.Ingressi_ALL_BindingSource.DataSource = Me.DatiDataSet
        '
        'Sicurezza_IngressiTableAdapter
        '
        Me.Sicurezza_IngressiTableAdapter.ClearBeforeFill = True
        '
        'Settori_ALL_BindingSource
        '
        Me.Settori_ALL_BindingSource.DataMember = "Sicurezza_Settori"
        Me.Settori_ALL_BindingSource.DataSource = Me.DatiDataSet
        '
        'Sicurezza_SettoriTableAdapter
        '
        Me.Sicurezza_SettoriTableAdapter.ClearBeforeFill = True
        '
        'Azioni_BindingSource
        '
        Me.Azioni_BindingSource.DataMember = "Azione"
        Me.Azioni_BindingSource.DataSource = Me.DatiDataSet
        '
        'AzioneTableAdapter
        '
        Me.AzioneTableAdapter.ClearBeforeFill = True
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
        'Form_Mappe
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BackgroundImage = My.Resources.Resources.TecnicoMenu
        Me.Controls.Add(Me.Panel_Allarmi)
        Me.Controls.Add(Me.GroupBox_Inserisci_Azioni)
        Me.Controls.Add(Me.Panel_Periferiche7)
        Me.Controls.Add(Me.Panel_comandi)
        Me.Controls.Add(Me.Esci)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.GroupBox_periferiche_elenco)
        Me.Controls.Add(Me.LineaVER)
        Me.Controls.Add(Me.Panel_Periferiche1)
        Me.Controls.Add(Me.LineaOR)
        Me.Controls.Add(Me.Classe_periferica)
        Me.Controls.Add(Me.Periferica_Edit_Test)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel6)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Mappe"
        CType(Me.Lista_Comandi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Immag_messaggio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Batteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rete220, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Relemanomissione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReleAllarme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Allarmi.ResumeLayout(False)
        Me.Panel_tecnico_sic.ResumeLayout(False)
        Me.Panel_tecnico_sic.PerformLayout()
        CType(Me.Dis_Tot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ins_Tot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_chiave_sic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox_area_1.ResumeLayout(False)
        Me.GroupBox_area_1.PerformLayout()
        Me.GroupBox_area_2.ResumeLayout(False)
        Me.GroupBox_area_2.PerformLayout()
        CType(Me.Picture_connect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Periferiche1.ResumeLayout(False)
        Me.Panel_Periferiche1.PerformLayout()
        CType(Me.Imag_par1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Immagine_nodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lista_Periferiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_comandi.ResumeLayout(False)
        Me.Panel_comandi.PerformLayout()
        Me.GroupBox_Inserisci_Azioni.ResumeLayout(False)
        Me.GroupBox_Inserisci_Azioni.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox_periferiche_elenco.ResumeLayout(False)
        Me.Panel_Periferiche7.ResumeLayout(False)
        Me.Panel_Periferiche7.PerformLayout()
        Me.Group_comand.ResumeLayout(False)
        Me.Group_comand.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.DatiDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Periferiche_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nodo_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ingressi_ALL_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Settori_ALL_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Azioni_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sedi_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
