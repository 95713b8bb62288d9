Partial Class Form_Gsm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Impostazioni"
        Me.TabPage3.AutoScroll = True
        Me.PictureBox35 = New System.Windows.Forms.PictureBox()
        Me.PictureBox35.Location = New Point(6, 6)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New Size(32, 32)
        Me.PictureBox35.TabIndex = 0
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.Panel35.Location = New Point(44, 6)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New Size(316, 26)
        Me.Panel35.TabIndex = 1
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label116.Location = New Point(3, 3)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New Size(58, 20)
        Me.Label116.TabIndex = 0
        Me.Label116.Text = "Admin 1"
        Me.Textnomeam1 = New System.Windows.Forms.TextBox()
        Me.Textnomeam1.Location = New Point(67, 3)
        Me.Textnomeam1.Name = "Textnomeam1"
        Me.Textnomeam1.Size = New Size(120, 20)
        Me.Textnomeam1.TabIndex = 1
        Me.Texttelam1 = New System.Windows.Forms.TextBox()
        Me.Texttelam1.Location = New Point(193, 3)
        Me.Texttelam1.Name = "Texttelam1"
        Me.Texttelam1.Size = New Size(120, 20)
        Me.Texttelam1.TabIndex = 2
        Me.Panel35.Controls.Add(Me.Label116)
        Me.Panel35.Controls.Add(Me.Textnomeam1)
        Me.Panel35.Controls.Add(Me.Texttelam1)
        Me.PictureBox36 = New System.Windows.Forms.PictureBox()
        Me.PictureBox36.Location = New Point(6, 44)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New Size(32, 32)
        Me.PictureBox36.TabIndex = 2
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Panel36.Location = New Point(44, 44)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New Size(316, 26)
        Me.Panel36.TabIndex = 3
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label117.Location = New Point(3, 3)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New Size(58, 20)
        Me.Label117.TabIndex = 0
        Me.Label117.Text = "Admin 2"
        Me.Textnomeam2 = New System.Windows.Forms.TextBox()
        Me.Textnomeam2.Location = New Point(67, 3)
        Me.Textnomeam2.Name = "Textnomeam2"
        Me.Textnomeam2.Size = New Size(120, 20)
        Me.Textnomeam2.TabIndex = 1
        Me.Texttelam2 = New System.Windows.Forms.TextBox()
        Me.Texttelam2.Location = New Point(193, 3)
        Me.Texttelam2.Name = "Texttelam2"
        Me.Texttelam2.Size = New Size(120, 20)
        Me.Texttelam2.TabIndex = 2
        Me.Panel36.Controls.Add(Me.Label117)
        Me.Panel36.Controls.Add(Me.Textnomeam2)
        Me.Panel36.Controls.Add(Me.Texttelam2)
        Me.PictureBox38 = New System.Windows.Forms.PictureBox()
        Me.PictureBox38.Location = New Point(6, 82)
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.Size = New Size(32, 32)
        Me.PictureBox38.TabIndex = 4
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.Panel38.Location = New Point(44, 82)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New Size(316, 26)
        Me.Panel38.TabIndex = 5
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label119.Location = New Point(3, 3)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New Size(58, 20)
        Me.Label119.TabIndex = 0
        Me.Label119.Text = "Admin 3"
        Me.Textnomeam3 = New System.Windows.Forms.TextBox()
        Me.Textnomeam3.Location = New Point(67, 3)
        Me.Textnomeam3.Name = "Textnomeam3"
        Me.Textnomeam3.Size = New Size(120, 20)
        Me.Textnomeam3.TabIndex = 1
        Me.Texttelam3 = New System.Windows.Forms.TextBox()
        Me.Texttelam3.Location = New Point(193, 3)
        Me.Texttelam3.Name = "Texttelam3"
        Me.Texttelam3.Size = New Size(120, 20)
        Me.Texttelam3.TabIndex = 2
        Me.Panel38.Controls.Add(Me.Label119)
        Me.Panel38.Controls.Add(Me.Textnomeam3)
        Me.Panel38.Controls.Add(Me.Texttelam3)
        Me.PictureBox37 = New System.Windows.Forms.PictureBox()
        Me.PictureBox37.Location = New Point(6, 120)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New Size(32, 32)
        Me.PictureBox37.TabIndex = 6
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.Panel37.Location = New Point(44, 120)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New Size(316, 26)
        Me.Panel37.TabIndex = 7
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label118.Location = New Point(3, 3)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New Size(58, 20)
        Me.Label118.TabIndex = 0
        Me.Label118.Text = "Admin 4"
        Me.Textnomeam4 = New System.Windows.Forms.TextBox()
        Me.Textnomeam4.Location = New Point(67, 3)
        Me.Textnomeam4.Name = "Textnomeam4"
        Me.Textnomeam4.Size = New Size(120, 20)
        Me.Textnomeam4.TabIndex = 1
        Me.Texttelam4 = New System.Windows.Forms.TextBox()
        Me.Texttelam4.Location = New Point(193, 3)
        Me.Texttelam4.Name = "Texttelam4"
        Me.Texttelam4.Size = New Size(120, 20)
        Me.Texttelam4.TabIndex = 2
        Me.Panel37.Controls.Add(Me.Label118)
        Me.Panel37.Controls.Add(Me.Textnomeam4)
        Me.Panel37.Controls.Add(Me.Texttelam4)
        Me.PictureBox40 = New System.Windows.Forms.PictureBox()
        Me.PictureBox40.Location = New Point(6, 158)
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.Size = New Size(32, 32)
        Me.PictureBox40.TabIndex = 8
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.Panel40.Location = New Point(44, 158)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New Size(316, 26)
        Me.Panel40.TabIndex = 9
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label121.Location = New Point(3, 3)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New Size(58, 20)
        Me.Label121.TabIndex = 0
        Me.Label121.Text = "Admin 5"
        Me.Textnomeam5 = New System.Windows.Forms.TextBox()
        Me.Textnomeam5.Location = New Point(67, 3)
        Me.Textnomeam5.Name = "Textnomeam5"
        Me.Textnomeam5.Size = New Size(120, 20)
        Me.Textnomeam5.TabIndex = 1
        Me.Texttelam5 = New System.Windows.Forms.TextBox()
        Me.Texttelam5.Location = New Point(193, 3)
        Me.Texttelam5.Name = "Texttelam5"
        Me.Texttelam5.Size = New Size(120, 20)
        Me.Texttelam5.TabIndex = 2
        Me.Panel40.Controls.Add(Me.Label121)
        Me.Panel40.Controls.Add(Me.Textnomeam5)
        Me.Panel40.Controls.Add(Me.Texttelam5)
        Me.PictureBox39 = New System.Windows.Forms.PictureBox()
        Me.PictureBox39.Location = New Point(6, 196)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New Size(32, 32)
        Me.PictureBox39.TabIndex = 10
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.Panel39.Location = New Point(44, 196)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New Size(316, 26)
        Me.Panel39.TabIndex = 11
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label120.Location = New Point(3, 3)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New Size(58, 20)
        Me.Label120.TabIndex = 0
        Me.Label120.Text = "Admin 6"
        Me.Textnomeam6 = New System.Windows.Forms.TextBox()
        Me.Textnomeam6.Location = New Point(67, 3)
        Me.Textnomeam6.Name = "Textnomeam6"
        Me.Textnomeam6.Size = New Size(120, 20)
        Me.Textnomeam6.TabIndex = 1
        Me.Texttelam6 = New System.Windows.Forms.TextBox()
        Me.Texttelam6.Location = New Point(193, 3)
        Me.Texttelam6.Name = "Texttelam6"
        Me.Texttelam6.Size = New Size(120, 20)
        Me.Texttelam6.TabIndex = 2
        Me.Panel39.Controls.Add(Me.Label120)
        Me.Panel39.Controls.Add(Me.Textnomeam6)
        Me.Panel39.Controls.Add(Me.Texttelam6)
        Me.PictureBox42 = New System.Windows.Forms.PictureBox()
        Me.PictureBox42.Location = New Point(6, 234)
        Me.PictureBox42.Name = "PictureBox42"
        Me.PictureBox42.Size = New Size(32, 32)
        Me.PictureBox42.TabIndex = 12
        Me.Panel42 = New System.Windows.Forms.Panel()
        Me.Panel42.Location = New Point(44, 234)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New Size(316, 26)
        Me.Panel42.TabIndex = 13
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label123.Location = New Point(3, 3)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New Size(58, 20)
        Me.Label123.TabIndex = 0
        Me.Label123.Text = "Admin 7"
        Me.Textnomeam7 = New System.Windows.Forms.TextBox()
        Me.Textnomeam7.Location = New Point(67, 3)
        Me.Textnomeam7.Name = "Textnomeam7"
        Me.Textnomeam7.Size = New Size(120, 20)
        Me.Textnomeam7.TabIndex = 1
        Me.Texttelam7 = New System.Windows.Forms.TextBox()
        Me.Texttelam7.Location = New Point(193, 3)
        Me.Texttelam7.Name = "Texttelam7"
        Me.Texttelam7.Size = New Size(120, 20)
        Me.Texttelam7.TabIndex = 2
        Me.Panel42.Controls.Add(Me.Label123)
        Me.Panel42.Controls.Add(Me.Textnomeam7)
        Me.Panel42.Controls.Add(Me.Texttelam7)
        Me.PictureBox41 = New System.Windows.Forms.PictureBox()
        Me.PictureBox41.Location = New Point(6, 272)
        Me.PictureBox41.Name = "PictureBox41"
        Me.PictureBox41.Size = New Size(32, 32)
        Me.PictureBox41.TabIndex = 14
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.Panel41.Location = New Point(44, 272)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New Size(316, 26)
        Me.Panel41.TabIndex = 15
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label122.Location = New Point(3, 3)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New Size(58, 20)
        Me.Label122.TabIndex = 0
        Me.Label122.Text = "Admin 8"
        Me.Textnomeam8 = New System.Windows.Forms.TextBox()
        Me.Textnomeam8.Location = New Point(67, 3)
        Me.Textnomeam8.Name = "Textnomeam8"
        Me.Textnomeam8.Size = New Size(120, 20)
        Me.Textnomeam8.TabIndex = 1
        Me.Texttelam8 = New System.Windows.Forms.TextBox()
        Me.Texttelam8.Location = New Point(193, 3)
        Me.Texttelam8.Name = "Texttelam8"
        Me.Texttelam8.Size = New Size(120, 20)
        Me.Texttelam8.TabIndex = 2
        Me.Panel41.Controls.Add(Me.Label122)
        Me.Panel41.Controls.Add(Me.Textnomeam8)
        Me.Panel41.Controls.Add(Me.Texttelam8)
        Me.GroupBox_gestori = New System.Windows.Forms.GroupBox()
        Me.GroupBox_gestori.Location = New Point(366, 6)
        Me.GroupBox_gestori.Name = "GroupBox_gestori"
        Me.GroupBox_gestori.Size = New Size(452, 311)
        Me.GroupBox_gestori.TabIndex = 16
        Me.GroupBox_gestori.Text = "Gestori"
        Me.Label376 = New System.Windows.Forms.Label()
        Me.Label376.Location = New Point(6, 18)
        Me.Label376.Name = "Label376"
        Me.Label376.Size = New Size(58, 20)
        Me.Label376.TabIndex = 0
        Me.Label376.Text = "Gestore"
        Me.Ricerca_Gestore = New MTGCComboBox()
        Me.Ricerca_Gestore.ColumnNum = 2
        Me.Ricerca_Gestore.ColumnWidth = "120; 40"
        Me.Ricerca_Gestore.Location = New Point(70, 18)
        Me.Ricerca_Gestore.Name = "Ricerca_Gestore"
        Me.Ricerca_Gestore.Size = New Size(180, 21)
        Me.Ricerca_Gestore.TabIndex = 1
        Me.Gestore = New System.Windows.Forms.TextBox()
        Me.Gestore.Location = New Point(256, 18)
        Me.Gestore.Name = "Gestore"
        Me.Gestore.Size = New Size(120, 20)
        Me.Gestore.TabIndex = 2
        Me.Label377 = New System.Windows.Forms.Label()
        Me.Label377.Location = New Point(6, 45)
        Me.Label377.Name = "Label377"
        Me.Label377.Size = New Size(58, 20)
        Me.Label377.TabIndex = 3
        Me.Label377.Text = "APN"
        Me.Text_Apn = New System.Windows.Forms.TextBox()
        Me.Text_Apn.Location = New Point(70, 45)
        Me.Text_Apn.Name = "Text_Apn"
        Me.Text_Apn.Size = New Size(120, 20)
        Me.Text_Apn.TabIndex = 4
        Me.Label378 = New System.Windows.Forms.Label()
        Me.Label378.Location = New Point(6, 71)
        Me.Label378.Name = "Label378"
        Me.Label378.Size = New Size(58, 20)
        Me.Label378.TabIndex = 5
        Me.Label378.Text = "User APN"
        Me.Text_Apn_user = New System.Windows.Forms.TextBox()
        Me.Text_Apn_user.Location = New Point(70, 71)
        Me.Text_Apn_user.Name = "Text_Apn_user"
        Me.Text_Apn_user.Size = New Size(120, 20)
        Me.Text_Apn_user.TabIndex = 6
        Me.Label379 = New System.Windows.Forms.Label()
        Me.Label379.Location = New Point(6, 97)
        Me.Label379.Name = "Label379"
        Me.Label379.Size = New Size(58, 20)
        Me.Label379.TabIndex = 7
        Me.Label379.Text = "Pass APN"
        Me.Text_Apn_pass = New System.Windows.Forms.TextBox()
        Me.Text_Apn_pass.Location = New Point(70, 97)
        Me.Text_Apn_pass.Name = "Text_Apn_pass"
        Me.Text_Apn_pass.Size = New Size(120, 20)
        Me.Text_Apn_pass.TabIndex = 8
        Me.Label380 = New System.Windows.Forms.Label()
        Me.Label380.Location = New Point(6, 123)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New Size(58, 20)
        Me.Label380.TabIndex = 9
        Me.Label380.Text = "Credito"
        Me.Text_Numerocredi = New System.Windows.Forms.TextBox()
        Me.Text_Numerocredi.Location = New Point(70, 123)
        Me.Text_Numerocredi.Name = "Text_Numerocredi"
        Me.Text_Numerocredi.Size = New Size(120, 20)
        Me.Text_Numerocredi.TabIndex = 10
        Me.Label381 = New System.Windows.Forms.Label()
        Me.Label381.Location = New Point(6, 149)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New Size(58, 20)
        Me.Label381.TabIndex = 11
        Me.Label381.Text = "Sms cred."
        Me.Text_mex_cred = New System.Windows.Forms.TextBox()
        Me.Text_mex_cred.Location = New Point(70, 149)
        Me.Text_mex_cred.Name = "Text_mex_cred"
        Me.Text_mex_cred.Size = New Size(120, 20)
        Me.Text_mex_cred.TabIndex = 12
        Me.Label382 = New System.Windows.Forms.Label()
        Me.Label382.Location = New Point(6, 175)
        Me.Label382.Name = "Label382"
        Me.Label382.Size = New Size(58, 20)
        Me.Label382.TabIndex = 13
        Me.Label382.Text = "Msg 1"
        Me.Text_mex_gest1 = New System.Windows.Forms.TextBox()
        Me.Text_mex_gest1.Location = New Point(70, 175)
        Me.Text_mex_gest1.Name = "Text_mex_gest1"
        Me.Text_mex_gest1.Size = New Size(120, 20)
        Me.Text_mex_gest1.TabIndex = 14
        Me.Label383 = New System.Windows.Forms.Label()
        Me.Label383.Location = New Point(6, 201)
        Me.Label383.Name = "Label383"
        Me.Label383.Size = New Size(58, 20)
        Me.Label383.TabIndex = 15
        Me.Label383.Text = "Msg 2"
        Me.Text_mex_gest2 = New System.Windows.Forms.TextBox()
        Me.Text_mex_gest2.Location = New Point(70, 201)
        Me.Text_mex_gest2.Name = "Text_mex_gest2"
        Me.Text_mex_gest2.Size = New Size(120, 20)
        Me.Text_mex_gest2.TabIndex = 16
        Me.Label384 = New System.Windows.Forms.Label()
        Me.Label384.Location = New Point(6, 227)
        Me.Label384.Name = "Label384"
        Me.Label384.Size = New Size(58, 20)
        Me.Label384.TabIndex = 17
        Me.Label384.Text = "Msg 3"
        Me.Text_mex_gest3 = New System.Windows.Forms.TextBox()
        Me.Text_mex_gest3.Location = New Point(70, 227)
        Me.Text_mex_gest3.Name = "Text_mex_gest3"
        Me.Text_mex_gest3.Size = New Size(120, 20)
        Me.Text_mex_gest3.TabIndex = 18
        Me.Label385 = New System.Windows.Forms.Label()
        Me.Label385.Location = New Point(6, 253)
        Me.Label385.Name = "Label385"
        Me.Label385.Size = New Size(58, 20)
        Me.Label385.TabIndex = 19
        Me.Label385.Text = "Admin"
        Me.Ricerca_Numero = New MTGCComboBox()
        Me.Ricerca_Numero.ColumnNum = 3
        Me.Ricerca_Numero.ColumnWidth = "100; 110; 40"
        Me.Ricerca_Numero.Location = New Point(70, 253)
        Me.Ricerca_Numero.Name = "Ricerca_Numero"
        Me.Ricerca_Numero.Size = New Size(250, 21)
        Me.Ricerca_Numero.TabIndex = 20
        Me.Numero_admin = New System.Windows.Forms.TextBox()
        Me.Numero_admin.Location = New Point(326, 253)
        Me.Numero_admin.Name = "Numero_admin"
        Me.Numero_admin.Size = New Size(120, 20)
        Me.Numero_admin.TabIndex = 21
        Me.Gestore_attivo = New System.Windows.Forms.Button()
        Me.Gestore_attivo.Location = New Point(6, 280)
        Me.Gestore_attivo.Name = "Gestore_attivo"
        Me.Gestore_attivo.Size = New Size(105, 25)
        Me.Gestore_attivo.TabIndex = 22
        Me.Gestore_attivo.Text = "Gestore attivo"
        Me.Ora_Interroga = New System.Windows.Forms.Button()
        Me.Ora_Interroga.Location = New Point(117, 280)
        Me.Ora_Interroga.Name = "Ora_Interroga"
        Me.Ora_Interroga.Size = New Size(99, 25)
        Me.Ora_Interroga.TabIndex = 23
        Me.Ora_Interroga.Text = "Interroga"
        Me.GroupBox_gestori.Controls.Add(Me.Label376)
        Me.GroupBox_gestori.Controls.Add(Me.Ricerca_Gestore)
        Me.GroupBox_gestori.Controls.Add(Me.Gestore)
        Me.GroupBox_gestori.Controls.Add(Me.Label377)
        Me.GroupBox_gestori.Controls.Add(Me.Text_Apn)
        Me.GroupBox_gestori.Controls.Add(Me.Label378)
        Me.GroupBox_gestori.Controls.Add(Me.Text_Apn_user)
        Me.GroupBox_gestori.Controls.Add(Me.Label379)
        Me.GroupBox_gestori.Controls.Add(Me.Text_Apn_pass)
        Me.GroupBox_gestori.Controls.Add(Me.Label380)
        Me.GroupBox_gestori.Controls.Add(Me.Text_Numerocredi)
        Me.GroupBox_gestori.Controls.Add(Me.Label381)
        Me.GroupBox_gestori.Controls.Add(Me.Text_mex_cred)
        Me.GroupBox_gestori.Controls.Add(Me.Label382)
        Me.GroupBox_gestori.Controls.Add(Me.Text_mex_gest1)
        Me.GroupBox_gestori.Controls.Add(Me.Label383)
        Me.GroupBox_gestori.Controls.Add(Me.Text_mex_gest2)
        Me.GroupBox_gestori.Controls.Add(Me.Label384)
        Me.GroupBox_gestori.Controls.Add(Me.Text_mex_gest3)
        Me.GroupBox_gestori.Controls.Add(Me.Label385)
        Me.GroupBox_gestori.Controls.Add(Me.Ricerca_Numero)
        Me.GroupBox_gestori.Controls.Add(Me.Numero_admin)
        Me.GroupBox_gestori.Controls.Add(Me.Gestore_attivo)
        Me.GroupBox_gestori.Controls.Add(Me.Ora_Interroga)
        Me.GroupBox_terminale = New System.Windows.Forms.GroupBox()
        Me.GroupBox_terminale.Location = New Point(824, 6)
        Me.GroupBox_terminale.Name = "GroupBox_terminale"
        Me.GroupBox_terminale.Size = New Size(432, 336)
        Me.GroupBox_terminale.TabIndex = 17
        Me.GroupBox_terminale.Text = "Modulo GSM"
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label8.Location = New Point(6, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New Size(45, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "PIN"
        Me.Pin = New System.Windows.Forms.TextBox()
        Me.Pin.Location = New Point(57, 18)
        Me.Pin.Name = "Pin"
        Me.Pin.Size = New Size(120, 20)
        Me.Pin.TabIndex = 1
        Me.ButtonPIN = New System.Windows.Forms.Button()
        Me.ButtonPIN.Location = New Point(183, 18)
        Me.ButtonPIN.Name = "ButtonPIN"
        Me.ButtonPIN.Size = New Size(75, 25)
        Me.ButtonPIN.TabIndex = 2
        Me.ButtonPIN.Text = "Togli PIN"
        Me.Verifica_pin = New System.Windows.Forms.Button()
        Me.Verifica_pin.Location = New Point(264, 18)
        Me.Verifica_pin.Name = "Verifica_pin"
        Me.Verifica_pin.Size = New Size(92, 25)
        Me.Verifica_pin.TabIndex = 3
        Me.Verifica_pin.Text = "Verifica PIN"
        Me.Button_sblocca_sim = New System.Windows.Forms.Button()
        Me.Button_sblocca_sim.Location = New Point(6, 49)
        Me.Button_sblocca_sim.Name = "Button_sblocca_sim"
        Me.Button_sblocca_sim.Size = New Size(131, 25)
        Me.Button_sblocca_sim.TabIndex = 4
        Me.Button_sblocca_sim.Text = "Sblocca SIM"
        Me.Lista_Operatori = New System.Windows.Forms.Button()
        Me.Lista_Operatori.Location = New Point(6, 80)
        Me.Lista_Operatori.Name = "Lista_Operatori"
        Me.Lista_Operatori.Size = New Size(112, 25)
        Me.Lista_Operatori.TabIndex = 5
        Me.Lista_Operatori.Text = "Operatori"
        Me.Operatore_usato = New System.Windows.Forms.Button()
        Me.Operatore_usato.Location = New Point(124, 80)
        Me.Operatore_usato.Name = "Operatore_usato"
        Me.Operatore_usato.Size = New Size(112, 25)
        Me.Operatore_usato.TabIndex = 6
        Me.Operatore_usato.Text = "Operatore"
        Me.Livello = New System.Windows.Forms.Button()
        Me.Livello.Location = New Point(242, 80)
        Me.Livello.Name = "Livello"
        Me.Livello.Size = New Size(75, 25)
        Me.Livello.TabIndex = 7
        Me.Livello.Text = "Segnale"
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel4.Location = New Point(323, 80)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New Size(70, 37)
        Me.Panel4.TabIndex = 8
        Me.Tacca_1 = New System.Windows.Forms.Panel()
        Me.Tacca_1.Location = New Point(3, 3)
        Me.Tacca_1.Name = "Tacca_1"
        Me.Tacca_1.Size = New Size(8, 11)
        Me.Tacca_1.TabIndex = 0
        Me.Tacca_2 = New System.Windows.Forms.Panel()
        Me.Tacca_2.Location = New Point(17, 3)
        Me.Tacca_2.Name = "Tacca_2"
        Me.Tacca_2.Size = New Size(8, 16)
        Me.Tacca_2.TabIndex = 1
        Me.Tacca_3 = New System.Windows.Forms.Panel()
        Me.Tacca_3.Location = New Point(31, 3)
        Me.Tacca_3.Name = "Tacca_3"
        Me.Tacca_3.Size = New Size(8, 21)
        Me.Tacca_3.TabIndex = 2
        Me.Tacca_4 = New System.Windows.Forms.Panel()
        Me.Tacca_4.Location = New Point(45, 3)
        Me.Tacca_4.Name = "Tacca_4"
        Me.Tacca_4.Size = New Size(8, 26)
        Me.Tacca_4.TabIndex = 3
        Me.Tacca_5 = New System.Windows.Forms.Panel()
        Me.Tacca_5.Location = New Point(59, 3)
        Me.Tacca_5.Name = "Tacca_5"
        Me.Tacca_5.Size = New Size(8, 31)
        Me.Tacca_5.TabIndex = 4
        Me.Panel4.Controls.Add(Me.Tacca_1)
        Me.Panel4.Controls.Add(Me.Tacca_2)
        Me.Panel4.Controls.Add(Me.Tacca_3)
        Me.Panel4.Controls.Add(Me.Tacca_4)
        Me.Panel4.Controls.Add(Me.Tacca_5)
        Me.Button_mex_pred = New System.Windows.Forms.Button()
        Me.Button_mex_pred.Location = New Point(6, 123)
        Me.Button_mex_pred.Name = "Button_mex_pred"
        Me.Button_mex_pred.Size = New Size(112, 25)
        Me.Button_mex_pred.TabIndex = 9
        Me.Button_mex_pred.Text = "Sms di cortesia"
        Me.Button_RS232 = New System.Windows.Forms.Button()
        Me.Button_RS232.Location = New Point(124, 123)
        Me.Button_RS232.Name = "Button_RS232"
        Me.Button_RS232.Size = New Size(92, 25)
        Me.Button_RS232.TabIndex = 10
        Me.Button_RS232.Text = "Terminale"
        Me.Terminale = New System.Windows.Forms.TextBox()
        Me.Terminale.Location = New Point(6, 154)
        Me.Terminale.Name = "Terminale"
        Me.Terminale.Size = New Size(420, 150)
        Me.Terminale.TabIndex = 11
        Me.Terminale.Multiline = True
        Me.Terminale.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label24.Location = New Point(6, 310)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New Size(52, 20)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = ""
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label57.Location = New Point(64, 310)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New Size(52, 20)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = ""
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label61.Location = New Point(122, 310)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New Size(52, 20)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = ""
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label68.Location = New Point(180, 310)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New Size(52, 20)
        Me.Label68.TabIndex = 15
        Me.Label68.Text = ""
        Me.GroupBox_terminale.Controls.Add(Me.Label8)
        Me.GroupBox_terminale.Controls.Add(Me.Pin)
        Me.GroupBox_terminale.Controls.Add(Me.ButtonPIN)
        Me.GroupBox_terminale.Controls.Add(Me.Verifica_pin)
        Me.GroupBox_terminale.Controls.Add(Me.Button_sblocca_sim)
        Me.GroupBox_terminale.Controls.Add(Me.Lista_Operatori)
        Me.GroupBox_terminale.Controls.Add(Me.Operatore_usato)
        Me.GroupBox_terminale.Controls.Add(Me.Livello)
        Me.GroupBox_terminale.Controls.Add(Me.Panel4)
        Me.GroupBox_terminale.Controls.Add(Me.Button_mex_pred)
        Me.GroupBox_terminale.Controls.Add(Me.Button_RS232)
        Me.GroupBox_terminale.Controls.Add(Me.Terminale)
        Me.GroupBox_terminale.Controls.Add(Me.Label24)
        Me.GroupBox_terminale.Controls.Add(Me.Label57)
        Me.GroupBox_terminale.Controls.Add(Me.Label61)
        Me.GroupBox_terminale.Controls.Add(Me.Label68)
        Me.GroupBox_ID = New System.Windows.Forms.GroupBox()
        Me.GroupBox_ID.Location = New Point(6, 348)
        Me.GroupBox_ID.Name = "GroupBox_ID"
        Me.GroupBox_ID.Size = New Size(399, 163)
        Me.GroupBox_ID.TabIndex = 18
        Me.GroupBox_ID.Text = "ID e numero di serie"
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label56.Location = New Point(6, 18)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New Size(52, 20)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "ID"
        Me.TextBox_ID_App = New System.Windows.Forms.TextBox()
        Me.TextBox_ID_App.Location = New Point(64, 18)
        Me.TextBox_ID_App.Name = "TextBox_ID_App"
        Me.TextBox_ID_App.Size = New Size(120, 20)
        Me.TextBox_ID_App.TabIndex = 1
        Me.Button_scrivi_ID = New System.Windows.Forms.Button()
        Me.Button_scrivi_ID.Location = New Point(190, 18)
        Me.Button_scrivi_ID.Name = "Button_scrivi_ID"
        Me.Button_scrivi_ID.Size = New Size(118, 25)
        Me.Button_scrivi_ID.TabIndex = 2
        Me.Button_scrivi_ID.Text = "Scrivi ID"
        Me.PictureBox_Gsm_Leggi = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Gsm_Leggi.Location = New Point(314, 18)
        Me.PictureBox_Gsm_Leggi.Name = "PictureBox_Gsm_Leggi"
        Me.PictureBox_Gsm_Leggi.Size = New Size(32, 32)
        Me.PictureBox_Gsm_Leggi.TabIndex = 3
        Me.TextBox_ID_APP_2 = New System.Windows.Forms.TextBox()
        Me.TextBox_ID_APP_2.Location = New Point(6, 56)
        Me.TextBox_ID_APP_2.Name = "TextBox_ID_APP_2"
        Me.TextBox_ID_APP_2.Size = New Size(120, 20)
        Me.TextBox_ID_APP_2.TabIndex = 4
        Me.Button_Leggi_ID = New System.Windows.Forms.Button()
        Me.Button_Leggi_ID.Location = New Point(132, 56)
        Me.Button_Leggi_ID.Name = "Button_Leggi_ID"
        Me.Button_Leggi_ID.Size = New Size(112, 25)
        Me.Button_Leggi_ID.TabIndex = 5
        Me.Button_Leggi_ID.Text = "Leggi ID"
        Me.PictureBoxGsm_leggi_1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGsm_leggi_1.Location = New Point(250, 56)
        Me.PictureBoxGsm_leggi_1.Name = "PictureBoxGsm_leggi_1"
        Me.PictureBoxGsm_leggi_1.Size = New Size(32, 32)
        Me.PictureBoxGsm_leggi_1.TabIndex = 6
        Me.Label_serial_card = New System.Windows.Forms.Label()
        Me.Label_serial_card.Location = New Point(6, 94)
        Me.Label_serial_card.Name = "Label_serial_card"
        Me.Label_serial_card.Size = New Size(117, 20)
        Me.Label_serial_card.TabIndex = 7
        Me.Label_serial_card.Text = "Numero di serie"
        Me.TextBox_serial = New System.Windows.Forms.TextBox()
        Me.TextBox_serial.Location = New Point(129, 94)
        Me.TextBox_serial.Name = "TextBox_serial"
        Me.TextBox_serial.Size = New Size(120, 20)
        Me.TextBox_serial.TabIndex = 8
        Me.Button_Leggi_Serial = New System.Windows.Forms.Button()
        Me.Button_Leggi_Serial.Location = New Point(255, 94)
        Me.Button_Leggi_Serial.Name = "Button_Leggi_Serial"
        Me.Button_Leggi_Serial.Size = New Size(138, 25)
        Me.Button_Leggi_Serial.TabIndex = 9
        Me.Button_Leggi_Serial.Text = "Leggi"
        Me.Button_Scrivi_serial = New System.Windows.Forms.Button()
        Me.Button_Scrivi_serial.Location = New Point(6, 125)
        Me.Button_Scrivi_serial.Name = "Button_Scrivi_serial"
        Me.Button_Scrivi_serial.Size = New Size(144, 25)
        Me.Button_Scrivi_serial.TabIndex = 10
        Me.Button_Scrivi_serial.Text = "Scrivi"
        Me.PictureBox_Leggi_Serial = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Leggi_Serial.Location = New Point(156, 125)
        Me.PictureBox_Leggi_Serial.Name = "PictureBox_Leggi_Serial"
        Me.PictureBox_Leggi_Serial.Size = New Size(32, 32)
        Me.PictureBox_Leggi_Serial.TabIndex = 11
        Me.GroupBox_ID.Controls.Add(Me.Label56)
        Me.GroupBox_ID.Controls.Add(Me.TextBox_ID_App)
        Me.GroupBox_ID.Controls.Add(Me.Button_scrivi_ID)
        Me.GroupBox_ID.Controls.Add(Me.PictureBox_Gsm_Leggi)
        Me.GroupBox_ID.Controls.Add(Me.TextBox_ID_APP_2)
        Me.GroupBox_ID.Controls.Add(Me.Button_Leggi_ID)
        Me.GroupBox_ID.Controls.Add(Me.PictureBoxGsm_leggi_1)
        Me.GroupBox_ID.Controls.Add(Me.Label_serial_card)
        Me.GroupBox_ID.Controls.Add(Me.TextBox_serial)
        Me.GroupBox_ID.Controls.Add(Me.Button_Leggi_Serial)
        Me.GroupBox_ID.Controls.Add(Me.Button_Scrivi_serial)
        Me.GroupBox_ID.Controls.Add(Me.PictureBox_Leggi_Serial)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel5.Location = New Point(411, 348)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New Size(236, 109)
        Me.Panel5.TabIndex = 19
        Me.Label373 = New System.Windows.Forms.Label()
        Me.Label373.Location = New Point(3, 3)
        Me.Label373.Name = "Label373"
        Me.Label373.Size = New Size(58, 20)
        Me.Label373.TabIndex = 0
        Me.Label373.Text = "IP LAN"
        Me.IP_Local = New System.Windows.Forms.TextBox()
        Me.IP_Local.Location = New Point(67, 3)
        Me.IP_Local.Name = "IP_Local"
        Me.IP_Local.Size = New Size(120, 20)
        Me.IP_Local.TabIndex = 1
        Me.Label374 = New System.Windows.Forms.Label()
        Me.Label374.Location = New Point(3, 29)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New Size(58, 20)
        Me.Label374.TabIndex = 2
        Me.Label374.Text = "IP WAN"
        Me.IP_Public = New System.Windows.Forms.TextBox()
        Me.IP_Public.Location = New Point(67, 29)
        Me.IP_Public.Name = "IP_Public"
        Me.IP_Public.Size = New Size(120, 20)
        Me.IP_Public.TabIndex = 3
        Me.Label375 = New System.Windows.Forms.Label()
        Me.Label375.Location = New Point(3, 55)
        Me.Label375.Name = "Label375"
        Me.Label375.Size = New Size(58, 20)
        Me.Label375.TabIndex = 4
        Me.Label375.Text = "Porta"
        Me.IP_Port = New System.Windows.Forms.TextBox()
        Me.IP_Port.Location = New Point(67, 55)
        Me.IP_Port.Name = "IP_Port"
        Me.IP_Port.Size = New Size(120, 20)
        Me.IP_Port.TabIndex = 5
        Me.Button_Server = New System.Windows.Forms.Button()
        Me.Button_Server.Location = New Point(3, 81)
        Me.Button_Server.Name = "Button_Server"
        Me.Button_Server.Size = New Size(99, 25)
        Me.Button_Server.TabIndex = 6
        Me.Button_Server.Text = "Server"
        Me.Button_salva_rete = New System.Windows.Forms.Button()
        Me.Button_salva_rete.Location = New Point(108, 81)
        Me.Button_salva_rete.Name = "Button_salva_rete"
        Me.Button_salva_rete.Size = New Size(125, 25)
        Me.Button_salva_rete.TabIndex = 7
        Me.Button_salva_rete.Text = "Salva"
        Me.Panel5.Controls.Add(Me.Label373)
        Me.Panel5.Controls.Add(Me.IP_Local)
        Me.Panel5.Controls.Add(Me.Label374)
        Me.Panel5.Controls.Add(Me.IP_Public)
        Me.Panel5.Controls.Add(Me.Label375)
        Me.Panel5.Controls.Add(Me.IP_Port)
        Me.Panel5.Controls.Add(Me.Button_Server)
        Me.Panel5.Controls.Add(Me.Button_salva_rete)
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel8.Location = New Point(653, 348)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New Size(340, 110)
        Me.Panel8.TabIndex = 20
        Me.Label326 = New System.Windows.Forms.Label()
        Me.Label326.Location = New Point(3, 3)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New Size(58, 20)
        Me.Label326.TabIndex = 0
        Me.Label326.Text = "Ora"
        Me.Ora_gsm = New System.Windows.Forms.MaskedTextBox()
        Me.Ora_gsm.Location = New Point(67, 3)
        Me.Ora_gsm.Name = "Ora_gsm"
        Me.Ora_gsm.Size = New Size(50, 20)
        Me.Ora_gsm.TabIndex = 1
        Me.Label327 = New System.Windows.Forms.Label()
        Me.Label327.Location = New Point(123, 3)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New Size(58, 20)
        Me.Label327.TabIndex = 2
        Me.Label327.Text = "Data"
        Me.Data_gsm = New System.Windows.Forms.MaskedTextBox()
        Me.Data_gsm.Location = New Point(187, 3)
        Me.Data_gsm.Name = "Data_gsm"
        Me.Data_gsm.Size = New Size(50, 20)
        Me.Data_gsm.TabIndex = 3
        Me.Label328 = New System.Windows.Forms.Label()
        Me.Label328.Location = New Point(3, 29)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New Size(58, 20)
        Me.Label328.TabIndex = 4
        Me.Label328.Text = "Giorno"
        Me.Settimana = New System.Windows.Forms.TextBox()
        Me.Settimana.Location = New Point(67, 29)
        Me.Settimana.Name = "Settimana"
        Me.Settimana.Size = New Size(120, 20)
        Me.Settimana.TabIndex = 5
        Me.Scegli_settimana = New System.Windows.Forms.ComboBox()
        Me.Scegli_settimana.Items.AddRange(New Object() {"Lunedi", "Martedi", "Mercoledi", "Giovedi", "Venerdi", "Sabato", "Domenica"})
        Me.Scegli_settimana.Location = New Point(193, 29)
        Me.Scegli_settimana.Name = "Scegli_settimana"
        Me.Scegli_settimana.Size = New Size(120, 21)
        Me.Scegli_settimana.TabIndex = 6
        Me.Orario_gsm = New System.Windows.Forms.Button()
        Me.Orario_gsm.Location = New Point(3, 56)
        Me.Orario_gsm.Name = "Orario_gsm"
        Me.Orario_gsm.Size = New Size(79, 25)
        Me.Orario_gsm.TabIndex = 7
        Me.Orario_gsm.Text = "Leggi"
        Me.Orario_gsm_modifica = New System.Windows.Forms.Button()
        Me.Orario_gsm_modifica.Location = New Point(88, 56)
        Me.Orario_gsm_modifica.Name = "Orario_gsm_modifica"
        Me.Orario_gsm_modifica.Size = New Size(138, 25)
        Me.Orario_gsm_modifica.TabIndex = 8
        Me.Orario_gsm_modifica.Text = "Scrivi"
        Me.Button_ora_day = New System.Windows.Forms.Button()
        Me.Button_ora_day.Location = New Point(232, 56)
        Me.Button_ora_day.Name = "Button_ora_day"
        Me.Button_ora_day.Size = New Size(105, 25)
        Me.Button_ora_day.TabIndex = 9
        Me.Button_ora_day.Text = "Ora del PC"
        Me.Label330 = New System.Windows.Forms.Label()
        Me.Label330.Location = New Point(3, 87)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New Size(58, 20)
        Me.Label330.TabIndex = 10
        Me.Label330.Text = ""
        Me.Label331 = New System.Windows.Forms.Label()
        Me.Label331.Location = New Point(67, 87)
        Me.Label331.Name = "Label331"
        Me.Label331.Size = New Size(58, 20)
        Me.Label331.TabIndex = 11
        Me.Label331.Text = ""
        Me.Label332 = New System.Windows.Forms.Label()
        Me.Label332.Location = New Point(131, 87)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New Size(58, 20)
        Me.Label332.TabIndex = 12
        Me.Label332.Text = ""
        Me.Label341 = New System.Windows.Forms.Label()
        Me.Label341.Location = New Point(195, 87)
        Me.Label341.Name = "Label341"
        Me.Label341.Size = New Size(58, 20)
        Me.Label341.TabIndex = 13
        Me.Label341.Text = ""
        Me.Panel8.Controls.Add(Me.Label326)
        Me.Panel8.Controls.Add(Me.Ora_gsm)
        Me.Panel8.Controls.Add(Me.Label327)
        Me.Panel8.Controls.Add(Me.Data_gsm)
        Me.Panel8.Controls.Add(Me.Label328)
        Me.Panel8.Controls.Add(Me.Settimana)
        Me.Panel8.Controls.Add(Me.Scegli_settimana)
        Me.Panel8.Controls.Add(Me.Orario_gsm)
        Me.Panel8.Controls.Add(Me.Orario_gsm_modifica)
        Me.Panel8.Controls.Add(Me.Button_ora_day)
        Me.Panel8.Controls.Add(Me.Label330)
        Me.Panel8.Controls.Add(Me.Label331)
        Me.Panel8.Controls.Add(Me.Label332)
        Me.Panel8.Controls.Add(Me.Label341)
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel12.Location = New Point(999, 348)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New Size(281, 153)
        Me.Panel12.TabIndex = 21
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label60.Location = New Point(3, 3)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New Size(52, 20)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Nome BT"
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label289.Location = New Point(61, 3)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New Size(58, 20)
        Me.Label289.TabIndex = 1
        Me.Label289.Text = ""
        Me.Pin_blutooth = New System.Windows.Forms.TextBox()
        Me.Pin_blutooth.Location = New Point(3, 29)
        Me.Pin_blutooth.Name = "Pin_blutooth"
        Me.Pin_blutooth.Size = New Size(120, 20)
        Me.Pin_blutooth.TabIndex = 2
        Me.Button_verifica_blu = New System.Windows.Forms.Button()
        Me.Button_verifica_blu.Location = New Point(3, 55)
        Me.Button_verifica_blu.Name = "Button_verifica_blu"
        Me.Button_verifica_blu.Size = New Size(138, 25)
        Me.Button_verifica_blu.TabIndex = 3
        Me.Button_verifica_blu.Text = "Verifica nome"
        Me.Button_associa_blu = New System.Windows.Forms.Button()
        Me.Button_associa_blu.Location = New Point(147, 55)
        Me.Button_associa_blu.Name = "Button_associa_blu"
        Me.Button_associa_blu.Size = New Size(131, 25)
        Me.Button_associa_blu.TabIndex = 4
        Me.Button_associa_blu.Text = "Associa nome"
        Me.Panel_PW_Bluthout = New System.Windows.Forms.Panel()
        Me.Panel_PW_Bluthout.Location = New Point(3, 86)
        Me.Panel_PW_Bluthout.Name = "Panel_PW_Bluthout"
        Me.Panel_PW_Bluthout.Size = New Size(226, 64)
        Me.Panel_PW_Bluthout.TabIndex = 5
        Me.Label342 = New System.Windows.Forms.Label()
        Me.Label342.Location = New Point(3, 3)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New Size(58, 20)
        Me.Label342.TabIndex = 0
        Me.Label342.Text = "Password"
        Me.Password_3_BT = New System.Windows.Forms.TextBox()
        Me.Password_3_BT.Location = New Point(67, 3)
        Me.Password_3_BT.Name = "Password_3_BT"
        Me.Password_3_BT.Size = New Size(120, 20)
        Me.Password_3_BT.TabIndex = 1
        Me.Button_PW3_delete_BT = New System.Windows.Forms.Button()
        Me.Button_PW3_delete_BT.Location = New Point(3, 29)
        Me.Button_PW3_delete_BT.Name = "Button_PW3_delete_BT"
        Me.Button_PW3_delete_BT.Size = New Size(144, 25)
        Me.Button_PW3_delete_BT.TabIndex = 2
        Me.Button_PW3_delete_BT.Text = "Cancella"
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4.Location = New Point(153, 29)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New Size(32, 32)
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18.Location = New Point(191, 29)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New Size(32, 32)
        Me.PictureBox18.TabIndex = 4
        Me.Panel_PW_Bluthout.Controls.Add(Me.Label342)
        Me.Panel_PW_Bluthout.Controls.Add(Me.Password_3_BT)
        Me.Panel_PW_Bluthout.Controls.Add(Me.Button_PW3_delete_BT)
        Me.Panel_PW_Bluthout.Controls.Add(Me.PictureBox4)
        Me.Panel_PW_Bluthout.Controls.Add(Me.PictureBox18)
        Me.Panel12.Controls.Add(Me.Label60)
        Me.Panel12.Controls.Add(Me.Label289)
        Me.Panel12.Controls.Add(Me.Pin_blutooth)
        Me.Panel12.Controls.Add(Me.Button_verifica_blu)
        Me.Panel12.Controls.Add(Me.Button_associa_blu)
        Me.Panel12.Controls.Add(Me.Panel_PW_Bluthout)
        Me.TabPage3.Controls.Add(Me.PictureBox35)
        Me.TabPage3.Controls.Add(Me.Panel35)
        Me.TabPage3.Controls.Add(Me.PictureBox36)
        Me.TabPage3.Controls.Add(Me.Panel36)
        Me.TabPage3.Controls.Add(Me.PictureBox38)
        Me.TabPage3.Controls.Add(Me.Panel38)
        Me.TabPage3.Controls.Add(Me.PictureBox37)
        Me.TabPage3.Controls.Add(Me.Panel37)
        Me.TabPage3.Controls.Add(Me.PictureBox40)
        Me.TabPage3.Controls.Add(Me.Panel40)
        Me.TabPage3.Controls.Add(Me.PictureBox39)
        Me.TabPage3.Controls.Add(Me.Panel39)
        Me.TabPage3.Controls.Add(Me.PictureBox42)
        Me.TabPage3.Controls.Add(Me.Panel42)
        Me.TabPage3.Controls.Add(Me.PictureBox41)
        Me.TabPage3.Controls.Add(Me.Panel41)
        Me.TabPage3.Controls.Add(Me.GroupBox_gestori)
        Me.TabPage3.Controls.Add(Me.GroupBox_terminale)
        Me.TabPage3.Controls.Add(Me.GroupBox_ID)
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.Controls.Add(Me.Panel8)
        Me.TabPage3.Controls.Add(Me.Panel12)
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Test"
        Me.TabPage5.AutoScroll = True
        Me.Button_ricevi_archivio = New System.Windows.Forms.Button()
        Me.Button_ricevi_archivio.Location = New Point(6, 16)
        Me.Button_ricevi_archivio.Name = "Button_ricevi_archivio"
        Me.Button_ricevi_archivio.Size = New Size(157, 25)
        Me.Button_ricevi_archivio.TabIndex = 0
        Me.Button_ricevi_archivio.Text = "Leggi archivio"
        Me.Barra_Archivio = New System.Windows.Forms.ProgressBar()
        Me.Barra_Archivio.Location = New Point(180, 18)
        Me.Barra_Archivio.Name = "Barra_Archivio"
        Me.Barra_Archivio.Size = New Size(150, 20)
        Me.Barra_Archivio.TabIndex = 1
        Me.ButtonStop_Archivio = New System.Windows.Forms.Button()
        Me.ButtonStop_Archivio.Location = New Point(1210, 16)
        Me.ButtonStop_Archivio.Name = "ButtonStop_Archivio"
        Me.ButtonStop_Archivio.Size = New Size(130, 25)
        Me.ButtonStop_Archivio.TabIndex = 2
        Me.ButtonStop_Archivio.Text = "Stop"
        Me.Lista_Storico_Gsm = New System.Windows.Forms.DataGridView()
        Me.Lista_Storico_Gsm.Location = New Point(6, 47)
        Me.Lista_Storico_Gsm.Name = "Lista_Storico_Gsm"
        Me.Lista_Storico_Gsm.Size = New Size(1320, 290)
        Me.Lista_Storico_Gsm.TabIndex = 3
        Me.Avvia_Stop_Test_Ingressi = New System.Windows.Forms.Button()
        Me.Avvia_Stop_Test_Ingressi.Location = New Point(6, 343)
        Me.Avvia_Stop_Test_Ingressi.Name = "Avvia_Stop_Test_Ingressi"
        Me.Avvia_Stop_Test_Ingressi.Size = New Size(75, 25)
        Me.Avvia_Stop_Test_Ingressi.TabIndex = 4
        Me.Avvia_Stop_Test_Ingressi.Text = "Test"
        Me.Button_Verifica_settori = New System.Windows.Forms.Button()
        Me.Button_Verifica_settori.Location = New Point(87, 343)
        Me.Button_Verifica_settori.Name = "Button_Verifica_settori"
        Me.Button_Verifica_settori.Size = New Size(164, 25)
        Me.Button_Verifica_settori.TabIndex = 5
        Me.Button_Verifica_settori.Text = "Verifica settori"
        Me.Button_settore_Tutti = New System.Windows.Forms.Button()
        Me.Button_settore_Tutti.Location = New Point(257, 343)
        Me.Button_settore_Tutti.Name = "Button_settore_Tutti"
        Me.Button_settore_Tutti.Size = New Size(144, 25)
        Me.Button_settore_Tutti.TabIndex = 6
        Me.Button_settore_Tutti.Text = "Invia settori"
        Me.PictureBox_stato = New System.Windows.Forms.PictureBox()
        Me.PictureBox_stato.Location = New Point(407, 343)
        Me.PictureBox_stato.Name = "PictureBox_stato"
        Me.PictureBox_stato.Size = New Size(32, 32)
        Me.PictureBox_stato.TabIndex = 7
        Me.Label_Batteria = New System.Windows.Forms.Label()
        Me.Label_Batteria.Location = New Point(445, 343)
        Me.Label_Batteria.Name = "Label_Batteria"
        Me.Label_Batteria.Size = New Size(100, 20)
        Me.Label_Batteria.TabIndex = 8
        Me.Label_Batteria.Text = "----"
        Me.PictureBatteria = New System.Windows.Forms.PictureBox()
        Me.PictureBatteria.Location = New Point(551, 343)
        Me.PictureBatteria.Name = "PictureBatteria"
        Me.PictureBatteria.Size = New Size(32, 32)
        Me.PictureBatteria.TabIndex = 9
        Me.Label_Presenza_Rete = New System.Windows.Forms.Label()
        Me.Label_Presenza_Rete.Location = New Point(589, 343)
        Me.Label_Presenza_Rete.Name = "Label_Presenza_Rete"
        Me.Label_Presenza_Rete.Size = New Size(100, 20)
        Me.Label_Presenza_Rete.TabIndex = 10
        Me.Label_Presenza_Rete.Text = "----"
        Me.Picture_presa = New System.Windows.Forms.PictureBox()
        Me.Picture_presa.Location = New Point(695, 343)
        Me.Picture_presa.Name = "Picture_presa"
        Me.Picture_presa.Size = New Size(32, 32)
        Me.Picture_presa.TabIndex = 11
        Me.GroupBox_ingressi = New System.Windows.Forms.GroupBox()
        Me.GroupBox_ingressi.Location = New Point(6, 381)
        Me.GroupBox_ingressi.Name = "GroupBox_ingressi"
        Me.GroupBox_ingressi.Size = New Size(737, 304)
        Me.GroupBox_ingressi.TabIndex = 12
        Me.GroupBox_ingressi.Text = "Ingressi"
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14.Location = New Point(6, 18)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New Size(32, 32)
        Me.PictureBox14.TabIndex = 0
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox19.Location = New Point(44, 18)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New Size(32, 32)
        Me.PictureBox19.TabIndex = 1
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label19.Location = New Point(6, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New Size(52, 20)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "In 1"
        Me.Test_I1 = New System.Windows.Forms.Label()
        Me.Test_I1.Location = New Point(64, 56)
        Me.Test_I1.Name = "Test_I1"
        Me.Test_I1.Size = New Size(120, 20)
        Me.Test_I1.TabIndex = 3
        Me.Test_I1.Text = "Test_I1"
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label49.Location = New Point(190, 56)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New Size(52, 20)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "Tipo"
        Me.Text_tipo_1 = New System.Windows.Forms.TextBox()
        Me.Text_tipo_1.Location = New Point(248, 56)
        Me.Text_tipo_1.Name = "Text_tipo_1"
        Me.Text_tipo_1.Size = New Size(80, 20)
        Me.Text_tipo_1.TabIndex = 5
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label47.Location = New Point(334, 56)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New Size(52, 20)
        Me.Label47.TabIndex = 6
        Me.Label47.Text = "Valore"
        Me.Text_valore_1 = New System.Windows.Forms.TextBox()
        Me.Text_valore_1.Location = New Point(392, 56)
        Me.Text_valore_1.Name = "Text_valore_1"
        Me.Text_valore_1.Size = New Size(60, 20)
        Me.Text_valore_1.TabIndex = 7
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label74.Location = New Point(458, 56)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New Size(52, 20)
        Me.Label74.TabIndex = 8
        Me.Label74.Text = "Analog."
        Me.Spia_1_on = New System.Windows.Forms.Button()
        Me.Spia_1_on.Location = New Point(516, 56)
        Me.Spia_1_on.Name = "Spia_1_on"
        Me.Spia_1_on.Size = New Size(75, 25)
        Me.Spia_1_on.TabIndex = 9
        Me.Spia_1_on.Text = "Spia_1_on"
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label75.Location = New Point(597, 56)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New Size(52, 20)
        Me.Label75.TabIndex = 10
        Me.Label75.Text = ""
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label76.Location = New Point(655, 56)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New Size(52, 20)
        Me.Label76.TabIndex = 11
        Me.Label76.Text = ""
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label77.Location = New Point(6, 87)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New Size(52, 20)
        Me.Label77.TabIndex = 12
        Me.Label77.Text = "In 2"
        Me.Test_I2 = New System.Windows.Forms.Label()
        Me.Test_I2.Location = New Point(64, 87)
        Me.Test_I2.Name = "Test_I2"
        Me.Test_I2.Size = New Size(120, 20)
        Me.Test_I2.TabIndex = 13
        Me.Test_I2.Text = "Test_I2"
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label72.Location = New Point(190, 87)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New Size(52, 20)
        Me.Label72.TabIndex = 14
        Me.Label72.Text = "Tipo"
        Me.Text_tipo_2 = New System.Windows.Forms.TextBox()
        Me.Text_tipo_2.Location = New Point(248, 87)
        Me.Text_tipo_2.Name = "Text_tipo_2"
        Me.Text_tipo_2.Size = New Size(80, 20)
        Me.Text_tipo_2.TabIndex = 15
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label73.Location = New Point(334, 87)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New Size(52, 20)
        Me.Label73.TabIndex = 16
        Me.Label73.Text = "Valore"
        Me.Text_valore_2 = New System.Windows.Forms.TextBox()
        Me.Text_valore_2.Location = New Point(392, 87)
        Me.Text_valore_2.Name = "Text_valore_2"
        Me.Text_valore_2.Size = New Size(60, 20)
        Me.Text_valore_2.TabIndex = 17
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label54.Location = New Point(458, 87)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New Size(52, 20)
        Me.Label54.TabIndex = 18
        Me.Label54.Text = "Analog."
        Me.Spia_2_on = New System.Windows.Forms.Button()
        Me.Spia_2_on.Location = New Point(516, 87)
        Me.Spia_2_on.Name = "Spia_2_on"
        Me.Spia_2_on.Size = New Size(75, 25)
        Me.Spia_2_on.TabIndex = 19
        Me.Spia_2_on.Text = "Spia_2_on"
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label55.Location = New Point(597, 87)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New Size(52, 20)
        Me.Label55.TabIndex = 20
        Me.Label55.Text = ""
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label52.Location = New Point(655, 87)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New Size(52, 20)
        Me.Label52.TabIndex = 21
        Me.Label52.Text = ""
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label53.Location = New Point(6, 118)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New Size(52, 20)
        Me.Label53.TabIndex = 22
        Me.Label53.Text = "In 3"
        Me.Test_I3 = New System.Windows.Forms.Label()
        Me.Test_I3.Location = New Point(64, 118)
        Me.Test_I3.Name = "Test_I3"
        Me.Test_I3.Size = New Size(120, 20)
        Me.Test_I3.TabIndex = 23
        Me.Test_I3.Text = "Test_I3"
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label51.Location = New Point(190, 118)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New Size(52, 20)
        Me.Label51.TabIndex = 24
        Me.Label51.Text = "Tipo"
        Me.Text_tipo_3 = New System.Windows.Forms.TextBox()
        Me.Text_tipo_3.Location = New Point(248, 118)
        Me.Text_tipo_3.Name = "Text_tipo_3"
        Me.Text_tipo_3.Size = New Size(80, 20)
        Me.Text_tipo_3.TabIndex = 25
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label50.Location = New Point(334, 118)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New Size(52, 20)
        Me.Label50.TabIndex = 26
        Me.Label50.Text = "Valore"
        Me.Text_valore_3 = New System.Windows.Forms.TextBox()
        Me.Text_valore_3.Location = New Point(392, 118)
        Me.Text_valore_3.Name = "Text_valore_3"
        Me.Text_valore_3.Size = New Size(60, 20)
        Me.Text_valore_3.TabIndex = 27
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label90.Location = New Point(458, 118)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New Size(52, 20)
        Me.Label90.TabIndex = 28
        Me.Label90.Text = "Analog."
        Me.Spia_3_on = New System.Windows.Forms.Button()
        Me.Spia_3_on.Location = New Point(516, 118)
        Me.Spia_3_on.Name = "Spia_3_on"
        Me.Spia_3_on.Size = New Size(75, 25)
        Me.Spia_3_on.TabIndex = 29
        Me.Spia_3_on.Text = "Spia_3_on"
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label91.Location = New Point(597, 118)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New Size(52, 20)
        Me.Label91.TabIndex = 30
        Me.Label91.Text = ""
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label92.Location = New Point(655, 118)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New Size(52, 20)
        Me.Label92.TabIndex = 31
        Me.Label92.Text = ""
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label93.Location = New Point(6, 149)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New Size(52, 20)
        Me.Label93.TabIndex = 32
        Me.Label93.Text = "In 4"
        Me.Test_I4 = New System.Windows.Forms.Label()
        Me.Test_I4.Location = New Point(64, 149)
        Me.Test_I4.Name = "Test_I4"
        Me.Test_I4.Size = New Size(120, 20)
        Me.Test_I4.TabIndex = 33
        Me.Test_I4.Text = "Test_I4"
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label86.Location = New Point(190, 149)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New Size(52, 20)
        Me.Label86.TabIndex = 34
        Me.Label86.Text = "Tipo"
        Me.Text_tipo_4 = New System.Windows.Forms.TextBox()
        Me.Text_tipo_4.Location = New Point(248, 149)
        Me.Text_tipo_4.Name = "Text_tipo_4"
        Me.Text_tipo_4.Size = New Size(80, 20)
        Me.Text_tipo_4.TabIndex = 35
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label87.Location = New Point(334, 149)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New Size(52, 20)
        Me.Label87.TabIndex = 36
        Me.Label87.Text = "Valore"
        Me.Text_valore_4 = New System.Windows.Forms.TextBox()
        Me.Text_valore_4.Location = New Point(392, 149)
        Me.Text_valore_4.Name = "Text_valore_4"
        Me.Text_valore_4.Size = New Size(60, 20)
        Me.Text_valore_4.TabIndex = 37
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label88.Location = New Point(458, 149)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New Size(52, 20)
        Me.Label88.TabIndex = 38
        Me.Label88.Text = "Analog."
        Me.Spia_4_on = New System.Windows.Forms.Button()
        Me.Spia_4_on.Location = New Point(516, 149)
        Me.Spia_4_on.Name = "Spia_4_on"
        Me.Spia_4_on.Size = New Size(75, 25)
        Me.Spia_4_on.TabIndex = 39
        Me.Spia_4_on.Text = "Spia_4_on"
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label89.Location = New Point(597, 149)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New Size(52, 20)
        Me.Label89.TabIndex = 40
        Me.Label89.Text = ""
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label82.Location = New Point(655, 149)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New Size(52, 20)
        Me.Label82.TabIndex = 41
        Me.Label82.Text = ""
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label83.Location = New Point(6, 180)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New Size(52, 20)
        Me.Label83.TabIndex = 42
        Me.Label83.Text = "In 5"
        Me.Test_I5 = New System.Windows.Forms.Label()
        Me.Test_I5.Location = New Point(64, 180)
        Me.Test_I5.Name = "Test_I5"
        Me.Test_I5.Size = New Size(120, 20)
        Me.Test_I5.TabIndex = 43
        Me.Test_I5.Text = "Test_I5"
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label84.Location = New Point(190, 180)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New Size(52, 20)
        Me.Label84.TabIndex = 44
        Me.Label84.Text = "Tipo"
        Me.Text_tipo_5 = New System.Windows.Forms.TextBox()
        Me.Text_tipo_5.Location = New Point(248, 180)
        Me.Text_tipo_5.Name = "Text_tipo_5"
        Me.Text_tipo_5.Size = New Size(80, 20)
        Me.Text_tipo_5.TabIndex = 45
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label85.Location = New Point(334, 180)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New Size(52, 20)
        Me.Label85.TabIndex = 46
        Me.Label85.Text = "Valore"
        Me.Text_valore_5 = New System.Windows.Forms.TextBox()
        Me.Text_valore_5.Location = New Point(392, 180)
        Me.Text_valore_5.Name = "Text_valore_5"
        Me.Text_valore_5.Size = New Size(60, 20)
        Me.Text_valore_5.TabIndex = 47
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label78.Location = New Point(458, 180)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New Size(52, 20)
        Me.Label78.TabIndex = 48
        Me.Label78.Text = "Analog."
        Me.Spia_5_on = New System.Windows.Forms.Button()
        Me.Spia_5_on.Location = New Point(516, 180)
        Me.Spia_5_on.Name = "Spia_5_on"
        Me.Spia_5_on.Size = New Size(75, 25)
        Me.Spia_5_on.TabIndex = 49
        Me.Spia_5_on.Text = "Spia_5_on"
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label79.Location = New Point(597, 180)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New Size(52, 20)
        Me.Label79.TabIndex = 50
        Me.Label79.Text = ""
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label80.Location = New Point(655, 180)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New Size(52, 20)
        Me.Label80.TabIndex = 51
        Me.Label80.Text = ""
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label81.Location = New Point(6, 211)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New Size(52, 20)
        Me.Label81.TabIndex = 52
        Me.Label81.Text = "In 6"
        Me.Test_I6 = New System.Windows.Forms.Label()
        Me.Test_I6.Location = New Point(64, 211)
        Me.Test_I6.Name = "Test_I6"
        Me.Test_I6.Size = New Size(120, 20)
        Me.Test_I6.TabIndex = 53
        Me.Test_I6.Text = "Test_I6"
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label101.Location = New Point(190, 211)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New Size(58, 20)
        Me.Label101.TabIndex = 54
        Me.Label101.Text = "Tipo"
        Me.Text_tipo_6 = New System.Windows.Forms.TextBox()
        Me.Text_tipo_6.Location = New Point(254, 211)
        Me.Text_tipo_6.Name = "Text_tipo_6"
        Me.Text_tipo_6.Size = New Size(80, 20)
        Me.Text_tipo_6.TabIndex = 55
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label100.Location = New Point(340, 211)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New Size(58, 20)
        Me.Label100.TabIndex = 56
        Me.Label100.Text = "Valore"
        Me.Text_valore_6 = New System.Windows.Forms.TextBox()
        Me.Text_valore_6.Location = New Point(404, 211)
        Me.Text_valore_6.Name = "Text_valore_6"
        Me.Text_valore_6.Size = New Size(60, 20)
        Me.Text_valore_6.TabIndex = 57
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label99.Location = New Point(470, 211)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New Size(52, 20)
        Me.Label99.TabIndex = 58
        Me.Label99.Text = "Analog."
        Me.Spia_6_on = New System.Windows.Forms.Button()
        Me.Spia_6_on.Location = New Point(528, 211)
        Me.Spia_6_on.Name = "Spia_6_on"
        Me.Spia_6_on.Size = New Size(75, 25)
        Me.Spia_6_on.TabIndex = 59
        Me.Spia_6_on.Text = "Spia_6_on"
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label98.Location = New Point(609, 211)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New Size(52, 20)
        Me.Label98.TabIndex = 60
        Me.Label98.Text = ""
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label97.Location = New Point(667, 211)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New Size(52, 20)
        Me.Label97.TabIndex = 61
        Me.Label97.Text = ""
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label96.Location = New Point(6, 242)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New Size(52, 20)
        Me.Label96.TabIndex = 62
        Me.Label96.Text = "In 7"
        Me.Test_I7 = New System.Windows.Forms.Label()
        Me.Test_I7.Location = New Point(64, 242)
        Me.Test_I7.Name = "Test_I7"
        Me.Test_I7.Size = New Size(120, 20)
        Me.Test_I7.TabIndex = 63
        Me.Test_I7.Text = "Test_I7"
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label95.Location = New Point(190, 242)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New Size(52, 20)
        Me.Label95.TabIndex = 64
        Me.Label95.Text = "Tipo"
        Me.Text_tipo_7 = New System.Windows.Forms.TextBox()
        Me.Text_tipo_7.Location = New Point(248, 242)
        Me.Text_tipo_7.Name = "Text_tipo_7"
        Me.Text_tipo_7.Size = New Size(80, 20)
        Me.Text_tipo_7.TabIndex = 65
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label94.Location = New Point(334, 242)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New Size(52, 20)
        Me.Label94.TabIndex = 66
        Me.Label94.Text = "Valore"
        Me.Text_valore_7 = New System.Windows.Forms.TextBox()
        Me.Text_valore_7.Location = New Point(392, 242)
        Me.Text_valore_7.Name = "Text_valore_7"
        Me.Text_valore_7.Size = New Size(60, 20)
        Me.Text_valore_7.TabIndex = 67
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label293.Location = New Point(458, 242)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New Size(58, 20)
        Me.Label293.TabIndex = 68
        Me.Label293.Text = "Analog."
        Me.Spia_7_on = New System.Windows.Forms.Button()
        Me.Spia_7_on.Location = New Point(522, 242)
        Me.Spia_7_on.Name = "Spia_7_on"
        Me.Spia_7_on.Size = New Size(75, 25)
        Me.Spia_7_on.TabIndex = 69
        Me.Spia_7_on.Text = "Spia_7_on"
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Label294.Location = New Point(603, 242)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New Size(58, 20)
        Me.Label294.TabIndex = 70
        Me.Label294.Text = ""
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label295.Location = New Point(667, 242)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New Size(58, 20)
        Me.Label295.TabIndex = 71
        Me.Label295.Text = ""
        Me.Label296 = New System.Windows.Forms.Label()
        Me.Label296.Location = New Point(6, 273)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New Size(58, 20)
        Me.Label296.TabIndex = 72
        Me.Label296.Text = "In 8"
        Me.Test_I8 = New System.Windows.Forms.Label()
        Me.Test_I8.Location = New Point(70, 273)
        Me.Test_I8.Name = "Test_I8"
        Me.Test_I8.Size = New Size(120, 20)
        Me.Test_I8.TabIndex = 73
        Me.Test_I8.Text = "Test_I8"
        Me.Label297 = New System.Windows.Forms.Label()
        Me.Label297.Location = New Point(196, 273)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New Size(58, 20)
        Me.Label297.TabIndex = 74
        Me.Label297.Text = "Tipo"
        Me.Text_tipo_8 = New System.Windows.Forms.TextBox()
        Me.Text_tipo_8.Location = New Point(260, 273)
        Me.Text_tipo_8.Name = "Text_tipo_8"
        Me.Text_tipo_8.Size = New Size(80, 20)
        Me.Text_tipo_8.TabIndex = 75
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label298.Location = New Point(346, 273)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New Size(58, 20)
        Me.Label298.TabIndex = 76
        Me.Label298.Text = "Valore"
        Me.Text_valore_8 = New System.Windows.Forms.TextBox()
        Me.Text_valore_8.Location = New Point(410, 273)
        Me.Text_valore_8.Name = "Text_valore_8"
        Me.Text_valore_8.Size = New Size(60, 20)
        Me.Text_valore_8.TabIndex = 77
        Me.Label299 = New System.Windows.Forms.Label()
        Me.Label299.Location = New Point(476, 273)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New Size(58, 20)
        Me.Label299.TabIndex = 78
        Me.Label299.Text = "Analog."
        Me.Spia_8_on = New System.Windows.Forms.Button()
        Me.Spia_8_on.Location = New Point(540, 273)
        Me.Spia_8_on.Name = "Spia_8_on"
        Me.Spia_8_on.Size = New Size(75, 25)
        Me.Spia_8_on.TabIndex = 79
        Me.Spia_8_on.Text = "Spia_8_on"
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label58.Location = New Point(621, 273)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New Size(52, 20)
        Me.Label58.TabIndex = 80
        Me.Label58.Text = ""
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label59.Location = New Point(679, 273)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New Size(52, 20)
        Me.Label59.TabIndex = 81
        Me.Label59.Text = ""
        Me.GroupBox_ingressi.Controls.Add(Me.PictureBox14)
        Me.GroupBox_ingressi.Controls.Add(Me.PictureBox19)
        Me.GroupBox_ingressi.Controls.Add(Me.Label19)
        Me.GroupBox_ingressi.Controls.Add(Me.Test_I1)
        Me.GroupBox_ingressi.Controls.Add(Me.Label49)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_tipo_1)
        Me.GroupBox_ingressi.Controls.Add(Me.Label47)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_valore_1)
        Me.GroupBox_ingressi.Controls.Add(Me.Label74)
        Me.GroupBox_ingressi.Controls.Add(Me.Spia_1_on)
        Me.GroupBox_ingressi.Controls.Add(Me.Label75)
        Me.GroupBox_ingressi.Controls.Add(Me.Label76)
        Me.GroupBox_ingressi.Controls.Add(Me.Label77)
        Me.GroupBox_ingressi.Controls.Add(Me.Test_I2)
        Me.GroupBox_ingressi.Controls.Add(Me.Label72)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_tipo_2)
        Me.GroupBox_ingressi.Controls.Add(Me.Label73)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_valore_2)
        Me.GroupBox_ingressi.Controls.Add(Me.Label54)
        Me.GroupBox_ingressi.Controls.Add(Me.Spia_2_on)
        Me.GroupBox_ingressi.Controls.Add(Me.Label55)
        Me.GroupBox_ingressi.Controls.Add(Me.Label52)
        Me.GroupBox_ingressi.Controls.Add(Me.Label53)
        Me.GroupBox_ingressi.Controls.Add(Me.Test_I3)
        Me.GroupBox_ingressi.Controls.Add(Me.Label51)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_tipo_3)
        Me.GroupBox_ingressi.Controls.Add(Me.Label50)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_valore_3)
        Me.GroupBox_ingressi.Controls.Add(Me.Label90)
        Me.GroupBox_ingressi.Controls.Add(Me.Spia_3_on)
        Me.GroupBox_ingressi.Controls.Add(Me.Label91)
        Me.GroupBox_ingressi.Controls.Add(Me.Label92)
        Me.GroupBox_ingressi.Controls.Add(Me.Label93)
        Me.GroupBox_ingressi.Controls.Add(Me.Test_I4)
        Me.GroupBox_ingressi.Controls.Add(Me.Label86)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_tipo_4)
        Me.GroupBox_ingressi.Controls.Add(Me.Label87)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_valore_4)
        Me.GroupBox_ingressi.Controls.Add(Me.Label88)
        Me.GroupBox_ingressi.Controls.Add(Me.Spia_4_on)
        Me.GroupBox_ingressi.Controls.Add(Me.Label89)
        Me.GroupBox_ingressi.Controls.Add(Me.Label82)
        Me.GroupBox_ingressi.Controls.Add(Me.Label83)
        Me.GroupBox_ingressi.Controls.Add(Me.Test_I5)
        Me.GroupBox_ingressi.Controls.Add(Me.Label84)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_tipo_5)
        Me.GroupBox_ingressi.Controls.Add(Me.Label85)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_valore_5)
        Me.GroupBox_ingressi.Controls.Add(Me.Label78)
        Me.GroupBox_ingressi.Controls.Add(Me.Spia_5_on)
        Me.GroupBox_ingressi.Controls.Add(Me.Label79)
        Me.GroupBox_ingressi.Controls.Add(Me.Label80)
        Me.GroupBox_ingressi.Controls.Add(Me.Label81)
        Me.GroupBox_ingressi.Controls.Add(Me.Test_I6)
        Me.GroupBox_ingressi.Controls.Add(Me.Label101)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_tipo_6)
        Me.GroupBox_ingressi.Controls.Add(Me.Label100)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_valore_6)
        Me.GroupBox_ingressi.Controls.Add(Me.Label99)
        Me.GroupBox_ingressi.Controls.Add(Me.Spia_6_on)
        Me.GroupBox_ingressi.Controls.Add(Me.Label98)
        Me.GroupBox_ingressi.Controls.Add(Me.Label97)
        Me.GroupBox_ingressi.Controls.Add(Me.Label96)
        Me.GroupBox_ingressi.Controls.Add(Me.Test_I7)
        Me.GroupBox_ingressi.Controls.Add(Me.Label95)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_tipo_7)
        Me.GroupBox_ingressi.Controls.Add(Me.Label94)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_valore_7)
        Me.GroupBox_ingressi.Controls.Add(Me.Label293)
        Me.GroupBox_ingressi.Controls.Add(Me.Spia_7_on)
        Me.GroupBox_ingressi.Controls.Add(Me.Label294)
        Me.GroupBox_ingressi.Controls.Add(Me.Label295)
        Me.GroupBox_ingressi.Controls.Add(Me.Label296)
        Me.GroupBox_ingressi.Controls.Add(Me.Test_I8)
        Me.GroupBox_ingressi.Controls.Add(Me.Label297)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_tipo_8)
        Me.GroupBox_ingressi.Controls.Add(Me.Label298)
        Me.GroupBox_ingressi.Controls.Add(Me.Text_valore_8)
        Me.GroupBox_ingressi.Controls.Add(Me.Label299)
        Me.GroupBox_ingressi.Controls.Add(Me.Spia_8_on)
        Me.GroupBox_ingressi.Controls.Add(Me.Label58)
        Me.GroupBox_ingressi.Controls.Add(Me.Label59)
        Me.GroupBox_uscite = New System.Windows.Forms.GroupBox()
        Me.GroupBox_uscite.Location = New Point(749, 381)
        Me.GroupBox_uscite.Name = "GroupBox_uscite"
        Me.GroupBox_uscite.Size = New Size(250, 106)
        Me.GroupBox_uscite.TabIndex = 13
        Me.GroupBox_uscite.Text = "Uscite"
        Me.Attiva_Uscita_1 = New System.Windows.Forms.Button()
        Me.Attiva_Uscita_1.Location = New Point(6, 18)
        Me.Attiva_Uscita_1.Name = "Attiva_Uscita_1"
        Me.Attiva_Uscita_1.Size = New Size(112, 25)
        Me.Attiva_Uscita_1.TabIndex = 0
        Me.Attiva_Uscita_1.Text = "Uscita 1"
        Me.Test_OUT1 = New System.Windows.Forms.Label()
        Me.Test_OUT1.Location = New Point(124, 18)
        Me.Test_OUT1.Name = "Test_OUT1"
        Me.Test_OUT1.Size = New Size(120, 20)
        Me.Test_OUT1.TabIndex = 1
        Me.Test_OUT1.Text = "Test_OUT1"
        Me.Attiva_Uscita_2 = New System.Windows.Forms.Button()
        Me.Attiva_Uscita_2.Location = New Point(6, 49)
        Me.Attiva_Uscita_2.Name = "Attiva_Uscita_2"
        Me.Attiva_Uscita_2.Size = New Size(112, 25)
        Me.Attiva_Uscita_2.TabIndex = 2
        Me.Attiva_Uscita_2.Text = "Uscita 2"
        Me.Test_OUT2 = New System.Windows.Forms.Label()
        Me.Test_OUT2.Location = New Point(124, 49)
        Me.Test_OUT2.Name = "Test_OUT2"
        Me.Test_OUT2.Size = New Size(120, 20)
        Me.Test_OUT2.TabIndex = 3
        Me.Test_OUT2.Text = "Test_OUT2"
        Me.Label_stato_out2 = New System.Windows.Forms.Label()
        Me.Label_stato_out2.Location = New Point(6, 80)
        Me.Label_stato_out2.Name = "Label_stato_out2"
        Me.Label_stato_out2.Size = New Size(110, 20)
        Me.Label_stato_out2.TabIndex = 4
        Me.Label_stato_out2.Text = "Out 2 su settori"
        Me.GroupBox_uscite.Controls.Add(Me.Attiva_Uscita_1)
        Me.GroupBox_uscite.Controls.Add(Me.Test_OUT1)
        Me.GroupBox_uscite.Controls.Add(Me.Attiva_Uscita_2)
        Me.GroupBox_uscite.Controls.Add(Me.Test_OUT2)
        Me.GroupBox_uscite.Controls.Add(Me.Label_stato_out2)
        Me.GroupBox_memorie = New System.Windows.Forms.GroupBox()
        Me.GroupBox_memorie.Location = New Point(6, 691)
        Me.GroupBox_memorie.Name = "GroupBox_memorie"
        Me.GroupBox_memorie.Size = New Size(518, 234)
        Me.GroupBox_memorie.TabIndex = 14
        Me.GroupBox_memorie.Text = "Memorie allarme"
        Me.Label409 = New System.Windows.Forms.Label()
        Me.Label409.Location = New Point(6, 18)
        Me.Label409.Name = "Label409"
        Me.Label409.Size = New Size(58, 20)
        Me.Label409.TabIndex = 0
        Me.Label409.Text = "In 1"
        Me.Label410 = New System.Windows.Forms.Label()
        Me.Label410.Location = New Point(70, 18)
        Me.Label410.Name = "Label410"
        Me.Label410.Size = New Size(58, 20)
        Me.Label410.TabIndex = 1
        Me.Label410.Text = "In 2"
        Me.Label411 = New System.Windows.Forms.Label()
        Me.Label411.Location = New Point(134, 18)
        Me.Label411.Name = "Label411"
        Me.Label411.Size = New Size(58, 20)
        Me.Label411.TabIndex = 2
        Me.Label411.Text = "In 3"
        Me.Label412 = New System.Windows.Forms.Label()
        Me.Label412.Location = New Point(198, 18)
        Me.Label412.Name = "Label412"
        Me.Label412.Size = New Size(58, 20)
        Me.Label412.TabIndex = 3
        Me.Label412.Text = "In 4"
        Me.Label413 = New System.Windows.Forms.Label()
        Me.Label413.Location = New Point(262, 18)
        Me.Label413.Name = "Label413"
        Me.Label413.Size = New Size(58, 20)
        Me.Label413.TabIndex = 4
        Me.Label413.Text = "In 5"
        Me.Label414 = New System.Windows.Forms.Label()
        Me.Label414.Location = New Point(326, 18)
        Me.Label414.Name = "Label414"
        Me.Label414.Size = New Size(58, 20)
        Me.Label414.TabIndex = 5
        Me.Label414.Text = "In 6"
        Me.Label415 = New System.Windows.Forms.Label()
        Me.Label415.Location = New Point(390, 18)
        Me.Label415.Name = "Label415"
        Me.Label415.Size = New Size(58, 20)
        Me.Label415.TabIndex = 6
        Me.Label415.Text = "In 7"
        Me.Label366 = New System.Windows.Forms.Label()
        Me.Label366.Location = New Point(454, 18)
        Me.Label366.Name = "Label366"
        Me.Label366.Size = New Size(58, 20)
        Me.Label366.TabIndex = 7
        Me.Label366.Text = "In 8"
        Me.PictureMeming1 = New System.Windows.Forms.PictureBox()
        Me.PictureMeming1.Location = New Point(6, 44)
        Me.PictureMeming1.Name = "PictureMeming1"
        Me.PictureMeming1.Size = New Size(32, 32)
        Me.PictureMeming1.TabIndex = 8
        Me.PictureMeming2 = New System.Windows.Forms.PictureBox()
        Me.PictureMeming2.Location = New Point(44, 44)
        Me.PictureMeming2.Name = "PictureMeming2"
        Me.PictureMeming2.Size = New Size(32, 32)
        Me.PictureMeming2.TabIndex = 9
        Me.PictureMeming3 = New System.Windows.Forms.PictureBox()
        Me.PictureMeming3.Location = New Point(82, 44)
        Me.PictureMeming3.Name = "PictureMeming3"
        Me.PictureMeming3.Size = New Size(32, 32)
        Me.PictureMeming3.TabIndex = 10
        Me.PictureMeming4 = New System.Windows.Forms.PictureBox()
        Me.PictureMeming4.Location = New Point(120, 44)
        Me.PictureMeming4.Name = "PictureMeming4"
        Me.PictureMeming4.Size = New Size(32, 32)
        Me.PictureMeming4.TabIndex = 11
        Me.PictureMeming5 = New System.Windows.Forms.PictureBox()
        Me.PictureMeming5.Location = New Point(158, 44)
        Me.PictureMeming5.Name = "PictureMeming5"
        Me.PictureMeming5.Size = New Size(32, 32)
        Me.PictureMeming5.TabIndex = 12
        Me.PictureMeming6 = New System.Windows.Forms.PictureBox()
        Me.PictureMeming6.Location = New Point(196, 44)
        Me.PictureMeming6.Name = "PictureMeming6"
        Me.PictureMeming6.Size = New Size(32, 32)
        Me.PictureMeming6.TabIndex = 13
        Me.PictureMeming7 = New System.Windows.Forms.PictureBox()
        Me.PictureMeming7.Location = New Point(234, 44)
        Me.PictureMeming7.Name = "PictureMeming7"
        Me.PictureMeming7.Size = New Size(32, 32)
        Me.PictureMeming7.TabIndex = 14
        Me.PictureMeming8 = New System.Windows.Forms.PictureBox()
        Me.PictureMeming8.Location = New Point(272, 44)
        Me.PictureMeming8.Name = "PictureMeming8"
        Me.PictureMeming8.Size = New Size(32, 32)
        Me.PictureMeming8.TabIndex = 15
        Me.PictureMemout1_1 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout1_1.Location = New Point(6, 82)
        Me.PictureMemout1_1.Name = "PictureMemout1_1"
        Me.PictureMemout1_1.Size = New Size(32, 32)
        Me.PictureMemout1_1.TabIndex = 16
        Me.PictureMemout1_2 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout1_2.Location = New Point(44, 82)
        Me.PictureMemout1_2.Name = "PictureMemout1_2"
        Me.PictureMemout1_2.Size = New Size(32, 32)
        Me.PictureMemout1_2.TabIndex = 17
        Me.PictureMemout1_3 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout1_3.Location = New Point(82, 82)
        Me.PictureMemout1_3.Name = "PictureMemout1_3"
        Me.PictureMemout1_3.Size = New Size(32, 32)
        Me.PictureMemout1_3.TabIndex = 18
        Me.PictureMemout1_4 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout1_4.Location = New Point(120, 82)
        Me.PictureMemout1_4.Name = "PictureMemout1_4"
        Me.PictureMemout1_4.Size = New Size(32, 32)
        Me.PictureMemout1_4.TabIndex = 19
        Me.PictureMemout2_1 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout2_1.Location = New Point(6, 120)
        Me.PictureMemout2_1.Name = "PictureMemout2_1"
        Me.PictureMemout2_1.Size = New Size(32, 32)
        Me.PictureMemout2_1.TabIndex = 20
        Me.PictureMemout2_2 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout2_2.Location = New Point(44, 120)
        Me.PictureMemout2_2.Name = "PictureMemout2_2"
        Me.PictureMemout2_2.Size = New Size(32, 32)
        Me.PictureMemout2_2.TabIndex = 21
        Me.PictureMemout2_3 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout2_3.Location = New Point(82, 120)
        Me.PictureMemout2_3.Name = "PictureMemout2_3"
        Me.PictureMemout2_3.Size = New Size(32, 32)
        Me.PictureMemout2_3.TabIndex = 22
        Me.PictureMemout2_4 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout2_4.Location = New Point(120, 120)
        Me.PictureMemout2_4.Name = "PictureMemout2_4"
        Me.PictureMemout2_4.Size = New Size(32, 32)
        Me.PictureMemout2_4.TabIndex = 23
        Me.PictureMemout3_1 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout3_1.Location = New Point(6, 158)
        Me.PictureMemout3_1.Name = "PictureMemout3_1"
        Me.PictureMemout3_1.Size = New Size(32, 32)
        Me.PictureMemout3_1.TabIndex = 24
        Me.PictureMemout3_2 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout3_2.Location = New Point(44, 158)
        Me.PictureMemout3_2.Name = "PictureMemout3_2"
        Me.PictureMemout3_2.Size = New Size(32, 32)
        Me.PictureMemout3_2.TabIndex = 25
        Me.PictureMemout3_3 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout3_3.Location = New Point(82, 158)
        Me.PictureMemout3_3.Name = "PictureMemout3_3"
        Me.PictureMemout3_3.Size = New Size(32, 32)
        Me.PictureMemout3_3.TabIndex = 26
        Me.PictureMemout3_4 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout3_4.Location = New Point(120, 158)
        Me.PictureMemout3_4.Name = "PictureMemout3_4"
        Me.PictureMemout3_4.Size = New Size(32, 32)
        Me.PictureMemout3_4.TabIndex = 27
        Me.PictureMemout4_1 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout4_1.Location = New Point(6, 196)
        Me.PictureMemout4_1.Name = "PictureMemout4_1"
        Me.PictureMemout4_1.Size = New Size(32, 32)
        Me.PictureMemout4_1.TabIndex = 28
        Me.PictureMemout4_2 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout4_2.Location = New Point(44, 196)
        Me.PictureMemout4_2.Name = "PictureMemout4_2"
        Me.PictureMemout4_2.Size = New Size(32, 32)
        Me.PictureMemout4_2.TabIndex = 29
        Me.PictureMemout4_3 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout4_3.Location = New Point(82, 196)
        Me.PictureMemout4_3.Name = "PictureMemout4_3"
        Me.PictureMemout4_3.Size = New Size(32, 32)
        Me.PictureMemout4_3.TabIndex = 30
        Me.PictureMemout4_4 = New System.Windows.Forms.PictureBox()
        Me.PictureMemout4_4.Location = New Point(120, 196)
        Me.PictureMemout4_4.Name = "PictureMemout4_4"
        Me.PictureMemout4_4.Size = New Size(32, 32)
        Me.PictureMemout4_4.TabIndex = 31
        Me.GroupBox_memorie.Controls.Add(Me.Label409)
        Me.GroupBox_memorie.Controls.Add(Me.Label410)
        Me.GroupBox_memorie.Controls.Add(Me.Label411)
        Me.GroupBox_memorie.Controls.Add(Me.Label412)
        Me.GroupBox_memorie.Controls.Add(Me.Label413)
        Me.GroupBox_memorie.Controls.Add(Me.Label414)
        Me.GroupBox_memorie.Controls.Add(Me.Label415)
        Me.GroupBox_memorie.Controls.Add(Me.Label366)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMeming1)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMeming2)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMeming3)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMeming4)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMeming5)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMeming6)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMeming7)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMeming8)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout1_1)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout1_2)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout1_3)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout1_4)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout2_1)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout2_2)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout2_3)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout2_4)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout3_1)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout3_2)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout3_3)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout3_4)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout4_1)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout4_2)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout4_3)
        Me.GroupBox_memorie.Controls.Add(Me.PictureMemout4_4)
        Me.GroupBox_settori = New System.Windows.Forms.GroupBox()
        Me.GroupBox_settori.Location = New Point(530, 691)
        Me.GroupBox_settori.Name = "GroupBox_settori"
        Me.GroupBox_settori.Size = New Size(502, 101)
        Me.GroupBox_settori.TabIndex = 15
        Me.GroupBox_settori.Text = "Settori"
        Me.Label389 = New System.Windows.Forms.Label()
        Me.Label389.Location = New Point(6, 18)
        Me.Label389.Name = "Label389"
        Me.Label389.Size = New Size(58, 20)
        Me.Label389.TabIndex = 0
        Me.Label389.Text = ""
        Me.Label420 = New System.Windows.Forms.Label()
        Me.Label420.Location = New Point(70, 18)
        Me.Label420.Name = "Label420"
        Me.Label420.Size = New Size(58, 20)
        Me.Label420.TabIndex = 1
        Me.Label420.Text = ""
        Me.Label421 = New System.Windows.Forms.Label()
        Me.Label421.Location = New Point(134, 18)
        Me.Label421.Name = "Label421"
        Me.Label421.Size = New Size(58, 20)
        Me.Label421.TabIndex = 2
        Me.Label421.Text = ""
        Me.Label422 = New System.Windows.Forms.Label()
        Me.Label422.Location = New Point(198, 18)
        Me.Label422.Name = "Label422"
        Me.Label422.Size = New Size(58, 20)
        Me.Label422.TabIndex = 3
        Me.Label422.Text = ""
        Me.Button_settore_1 = New System.Windows.Forms.Button()
        Me.Button_settore_1.Location = New Point(6, 44)
        Me.Button_settore_1.Name = "Button_settore_1"
        Me.Button_settore_1.Size = New Size(118, 25)
        Me.Button_settore_1.TabIndex = 4
        Me.Button_settore_1.Text = "Settore 1"
        Me.Button_settore_2 = New System.Windows.Forms.Button()
        Me.Button_settore_2.Location = New Point(130, 44)
        Me.Button_settore_2.Name = "Button_settore_2"
        Me.Button_settore_2.Size = New Size(118, 25)
        Me.Button_settore_2.TabIndex = 5
        Me.Button_settore_2.Text = "Settore 2"
        Me.Button_settore_3 = New System.Windows.Forms.Button()
        Me.Button_settore_3.Location = New Point(254, 44)
        Me.Button_settore_3.Name = "Button_settore_3"
        Me.Button_settore_3.Size = New Size(118, 25)
        Me.Button_settore_3.TabIndex = 6
        Me.Button_settore_3.Text = "Settore 3"
        Me.Button_settore_4 = New System.Windows.Forms.Button()
        Me.Button_settore_4.Location = New Point(378, 44)
        Me.Button_settore_4.Name = "Button_settore_4"
        Me.Button_settore_4.Size = New Size(118, 25)
        Me.Button_settore_4.TabIndex = 7
        Me.Button_settore_4.Text = "Settore 4"
        Me.Test_S1 = New System.Windows.Forms.Label()
        Me.Test_S1.Location = New Point(6, 75)
        Me.Test_S1.Name = "Test_S1"
        Me.Test_S1.Size = New Size(90, 20)
        Me.Test_S1.TabIndex = 8
        Me.Test_S1.Text = "Test_S1"
        Me.Test_S2 = New System.Windows.Forms.Label()
        Me.Test_S2.Location = New Point(102, 75)
        Me.Test_S2.Name = "Test_S2"
        Me.Test_S2.Size = New Size(90, 20)
        Me.Test_S2.TabIndex = 9
        Me.Test_S2.Text = "Test_S2"
        Me.Test_S3 = New System.Windows.Forms.Label()
        Me.Test_S3.Location = New Point(198, 75)
        Me.Test_S3.Name = "Test_S3"
        Me.Test_S3.Size = New Size(90, 20)
        Me.Test_S3.TabIndex = 10
        Me.Test_S3.Text = "Test_S3"
        Me.Test_S4 = New System.Windows.Forms.Label()
        Me.Test_S4.Location = New Point(294, 75)
        Me.Test_S4.Name = "Test_S4"
        Me.Test_S4.Size = New Size(90, 20)
        Me.Test_S4.TabIndex = 11
        Me.Test_S4.Text = "Test_S4"
        Me.GroupBox_settori.Controls.Add(Me.Label389)
        Me.GroupBox_settori.Controls.Add(Me.Label420)
        Me.GroupBox_settori.Controls.Add(Me.Label421)
        Me.GroupBox_settori.Controls.Add(Me.Label422)
        Me.GroupBox_settori.Controls.Add(Me.Button_settore_1)
        Me.GroupBox_settori.Controls.Add(Me.Button_settore_2)
        Me.GroupBox_settori.Controls.Add(Me.Button_settore_3)
        Me.GroupBox_settori.Controls.Add(Me.Button_settore_4)
        Me.GroupBox_settori.Controls.Add(Me.Test_S1)
        Me.GroupBox_settori.Controls.Add(Me.Test_S2)
        Me.GroupBox_settori.Controls.Add(Me.Test_S3)
        Me.GroupBox_settori.Controls.Add(Me.Test_S4)
        Me.TabPage5.Controls.Add(Me.Button_ricevi_archivio)
        Me.TabPage5.Controls.Add(Me.Barra_Archivio)
        Me.TabPage5.Controls.Add(Me.ButtonStop_Archivio)
        Me.TabPage5.Controls.Add(Me.Lista_Storico_Gsm)
        Me.TabPage5.Controls.Add(Me.Avvia_Stop_Test_Ingressi)
        Me.TabPage5.Controls.Add(Me.Button_Verifica_settori)
        Me.TabPage5.Controls.Add(Me.Button_settore_Tutti)
        Me.TabPage5.Controls.Add(Me.PictureBox_stato)
        Me.TabPage5.Controls.Add(Me.Label_Batteria)
        Me.TabPage5.Controls.Add(Me.PictureBatteria)
        Me.TabPage5.Controls.Add(Me.Label_Presenza_Rete)
        Me.TabPage5.Controls.Add(Me.Picture_presa)
        Me.TabPage5.Controls.Add(Me.GroupBox_ingressi)
        Me.TabPage5.Controls.Add(Me.GroupBox_uscite)
        Me.TabPage5.Controls.Add(Me.GroupBox_memorie)
        Me.TabPage5.Controls.Add(Me.GroupBox_settori)
    End Sub

End Class
